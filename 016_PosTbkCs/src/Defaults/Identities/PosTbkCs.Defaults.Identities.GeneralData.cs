/*
 * Holds the general fields of one POS response as strings, with one property for each key of
 * Dictionaries.GetDicGeneralData and in the same order. Values stay as raw text, so amounts, dates
 * and counts must be parsed by whoever reads them.
 */
namespace PosTbkCs.Defaults.Identities
{
    /// <summary>
    /// Permite detectar los datos del response de pos y poder mapearlos a una clase segura.
    /// </summary>
    public class GeneralData
    {
        public GeneralData()
        {
        }
        public string Comando { get; set; }
        public string CodigoRespuesta { get; set; }
        public string Codigodecomercio { get; set; }
        public string TerminalID { get; set; }
        /// <summary>
        /// Pairs with the dictionary key "NumeroTicket/Boleta"; a slash cannot appear in a C#
        /// identifier, so the two names differ.
        /// </summary>
        public string NumeroTicketBoleta { get; set; }
        public string CodigoAutorizacion { get; set; }
        public string Monto { get; set; }
        public string NumerodeCuotas { get; set; }
        public string MontoCuota { get; set; }
        public string Ult4Digitos { get; set; }
        public string NumeroOperacion { get; set; }
        public string TipoTarjeta { get; set; }
        public string FechaContable { get; set; }
        public string NumerodeCuenta { get; set; }
        public string AbreTarjeta { get; set; }
        public string FechaTransaccion { get; set; }
        public string HoraTransaccion { get; set; }
        public string Empleado { get; set; }
        public string Propina { get; set; }
    }
}
