/*
 * Shared constants and lookup tables for talking to the POS over the serial port. PosTbk uses
 * TimeOut as its default read timeout, sends and checks Ack, and keeps reading while a reply's
 * code is in IntermediateMsg. TbkResponseEventArgs turns the numeric response code into text
 * through GetDicTbkResponses: codes 0 and 90 count as success, 94 is used when the code field
 * cannot be parsed, and 103 and 104 are the codes Sale sets itself before and after the ACK.
 * Numbers with no entry, such as 23 or 30, make GetFirstOrDefault return its fallback message.
 */
using System.Collections.Generic;

namespace PosTbkCs.Defaults
{
    /// <summary>
    /// Container of all the constants in the application.
    /// </summary>
    public static class Consts
    {
        /// <summary>
        /// This is the default for PosTbk's constructor, which assigns it to
        /// SerialPort.ReadTimeout, a value in milliseconds, so a blocking read waits 150 seconds.
        /// ReadAck and ReadMessage spin on BytesToRead before reading, and that wait does not use
        /// this value; only the cancellation token ends it.
        /// </summary>
        public const int TimeOut = 150000;
        /// <summary>
        /// This byte has the same value as Enums.TwoStepProtocol.Acknowledge. CheckACK and ReadAck
        /// compare the first byte of a reply with it, and ReadMessage writes the matching control
        /// character after each framed message it reads.
        /// </summary>
        public static readonly byte Ack = 0x06;        

        // Es ordenado ó no es ordenado, si es ordenado no tiene código para responder cuando ocurre algo en el servidor TBK.
        // Se tienen que ingnorar estas respuestas por lo que sabemos que están en un radio intermedio.
        // https://www.transbankdevelopers.cl/plugin/apirestv1/documentacion#documentacion_apirestv1_unordered2
        internal static readonly List<string> IntermediateMsg = new List<string>
        {
                "78",
                "79",
                "80",
                "81",
                "82",
                "83",
                "84",
                "85",
                "86",
                "87",
                "88",
                "89"
        };
    }

    /// <summary>
    /// Diccionario de respuestas de tipo de tarjeta, código de rptas, pooling, etc.
    /// </summary>
    // ReSharper disable once ClassNeverInstantiated.Global
    public static class Dictionaries
    {
        /// <summary>
        /// Diccionario de respuestas del Pos Transbank.
        /// </summary>
        public static readonly Dictionary<int, string> GetDicTbkResponses = new Dictionary<int, string>
       {
        {0,"Aprobado."},
        {1,"Rechazado."},
        {2,"Host no responde."},
        {3,"Conexión falló."},
        {4,"Transacción ya fue anulada."},
        {5,"No existe transacción para anular."},
        {6,"Tarjeta no soportada."},
        {7,"Transacción cancelada desde el POS."},
        {8,"No puede anular transacción débito."},
        {9,"Error lectura tarjeta."},
        {10,"Monto menor al mínimo permitido."},
        {11,"No existe venta."},
        {12,"Transacción no soportada."},
        {13,"Debe ejecutar cierre."},
        {14,"No hay tono."},
        {15,"Archivo BITMAP.DAT no encontrado. favor cargue."},
        {16,"Error formato respuesta del host."},
        {17,"Error en los 4 últimos dígitos."},
        {18,"Menú invalido."},
        {19,"ERROR_TARJ_DIST."},
        {20,"Tarjeta inválida."},
        {21,"Anulación no permitida."},
        {22,"TimeOut."},
        {24,"Impresora sin papel."},
        {25,"Fecha inválida."},
        {26,"Debe cargar llaves."},
        {27,"Debe actualizar."},
        {54,"Rechazado."},
        {60,"Error en número de cuotas."},
        {61,"Error en armado de solicitud."},
        {62,"Problema con el pinpad interno."},
        {65,"Error al procesar la respuesta del host."},
        {67,"Superó número máximo de ventas, debe ejecutar cierre."},
        {68,"Error genérico, falla al ingresar montos."},
        {70,"Error de formato campo de boleta MAX 6."},
        {71,"Error de largo campo de impresión."},
        {72,"Error de monto venta, debe ser mayor que 0."},
        {73,"Terminal ID no configurado."},
        {74,"Debe ejecutar cierre."},
        {75,"Comercio no tiene tarjetas configuradas."},
        {76,"Superó número máximo de ventas, debe ejecutar cierre."},
        {77,"Debe ejecutar cierre."},
        {78,"Esperando leer tarjeta."},
        {79,"Confirmar monto."},
        {80,"Seleccione cuotas."},
        {81,"Ingrese clave secreta."},
        {82,"Realizando transacción."},
        {83,"Selección menú crédito/redcompra."},
        {84,"Opere tarjeta."},
        {85,"Selección de cuotas."},
        {86,"Ingrese cuotas."},
        {87,"Confirme cuotas."},
        {88,"Error cantidad cuotas."},
        {89,"Opción mes de gracia."},
        {90,"Inicialización Exitosa."},
        {91,"Inicialización Fallida."},
        {92,"Lector no Conectado."},
        {93,"Declinada."},
        {94,"Error al procesar respuesta."},
        {95,"Error al imprimir TASA."},
        {100,"Prixus. Imposible conectar."},
        {101,"Prixus. Cancelado por el usuario."},
        {102,"Prixus. Problema al conectar, re-intente."},
        {103,"Enviando datos de venta al dispositivo Transbank."},
        {104,"Use equipo Transbank (Seleccione forma de pago)."}
       };
        /// <summary>
        /// Diccionario de datos generales del response del pos, agregar datos en caso de nuevas necesidades.
        /// </summary>
        public static readonly Dictionary<string, string> GetDicGeneralData = new Dictionary<string, string>
        {
            {"Comando", "" },
            {"CodigoRespuesta", "" },
            {"Codigodecomercio", "" },
            {"TerminalID", "" },
            {"NumeroTicket/Boleta", "" },
            {"CodigoAutorizacion", "" },
            {"Monto", "" },
            {"NumerodeCuotas", "" },
            {"MontoCuota", "" },
            {"Ult4Digitos", "" },
            {"NumeroOperacion", "" },
            {"TipoTarjeta", "" },
            {"FechaContable", "" },
            {"NumerodeCuenta", "" },
            {"AbreTarjeta", "" },
            {"FechaTransaccion", "" },
            {"HoraTransaccion", "" },
            {"Empleado", "" },
            {"Propina", "" }
        };
        /// <summary>
        /// Maps field names to zero-based positions in a response split on '|'. ExtractPrintField
        /// looks up "PrintingField" here, which gives 15, so a raw response needs at least 16
        /// fields; that is the length ExtractPrintField checks before indexing. Any change to a
        /// position here also needs a change to that length check.
        /// </summary>
        internal static readonly Dictionary<string, int> ResponseParameterMap = new Dictionary<string, int>
        {
            {"Ticket", 4},
            {"AuthorizationCode", 5},
            {"Amount", 6},
            {"Last4Digits", 7},
            {"OperationNumber", 8},
            {"CardType", 9},
            {"AccountingDate", 10},
            {"AccountNumber", 11},
            {"CardBrand", 12},
            {"RealDate", 13},
            {"RealTime", 14},
            {"PrintingField", 15},
            {"SharesType", 16},
            {"SharesNumber", 17},
            {"SharesAmount", 18},
            {"SharesTypeGloss", 19}
        };
    }
}
