namespace ZalvoFen.Modelos.Enumeraciones
{
    /// <summary>
    /// Numbering is independent of PaymentEntities: Hites is 3 here, 25 there.
    /// </summary>
    public enum PaymentMethods
    {

        /// <summary>
        /// Tarjetas Bancarias (Débito o Crédito)
        /// </summary>
        BankCard = 1,
        
        /// <summary>
        /// Efectivo
        /// </summary>
        Cash = 2,

        Hites = 3,

        CajaLosAndes = 4
    }
}
