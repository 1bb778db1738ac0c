/*
 * Numbers payment categories from 1 to 7, with 99 reserved for an unknown category.
 */
namespace ZalvoFen.Modelos.Enumeraciones
{
    public enum PaymentCategories
    {
        Efectivo = 1,
        Debito = 2,
        CasasComerciales = 3,
        Credito = 4,
        Prepago = 5,
        CajasCompensacion = 6,
        BilletrasDigitales = 7,
        Desconocido = 99
    }
}
