namespace PosTbkCs.Defaults
{
    /// <summary>
    /// Codigos dentro de las respuestas de los equipos Transbank.
    /// </summary>
    // ReSharper disable once ClassNeverInstantiated.Global
    public static class Enums
    {
        /// <summary>
        /// Señales que recibe el Pos Transbank en el protocolo de dos pasos.
        /// </summary>
        internal enum TwoStepProtocol
        {
            Timeout = 0x00,
            StartOfText = 0x02,
            EndOfText = 0x03,
            EndOfTransmission = 0x04,
            Enquiry = 0x05,
            Acknowledge = 0x06,
            NegativeAcknowledge = 0x15
        }

        /// <summary>
        /// Tipo de request que se envía al Pos Transbank.
        /// </summary>
        internal enum SendRequest
        {
            Venta = 1,
            UltimaVenta = 2,
            Anulacion = 3,
            Cierre = 4,
            VDetalle = 5,
            Totales = 6,
            CargaLLaves = 7,
            Pooling = 8,
            CambioModo = 9
        }
        
        /// <summary>
        /// Tipo de pos, ya que cada uno tiene sus propios atributos en las configuraciónes.
        /// </summary>
        public enum TipoEquipoTbk
        {
            PosIntegrado = 1,
            PosAutoServicio = 2,
            // Other names the self-service screens use for the self-service terminal.
            AutoServicio = PosAutoServicio,
            Verifone = PosAutoServicio
        }
        
        /// <summary>
        /// Tipo de baudaje para configurar el puerto serial, ya que cada uno es diferente según el equipo utilizado.
        /// </summary>
        public enum BaudRate
        {
            PosIntegrado = 115200,
            PosAutoServicio = 19200
        }
    }
}
