/*
 * Numbers payment entities in groups: cash as 1, commercial houses from 19 to 30, debit and credit
 * brands from 31 to 37, prepaid as 40, and 99 for unknown. Values between these groups are not
 * assigned.
 */
namespace ZalvoFen.Modelos.Enumeraciones
{
    public enum PaymentEntities
    {
        // Efectivo
        Efectivo = 1,
        
        // Casas Comerciales (CC)
        ABC = 19,
        AlmacenesParis = 20,
        Corona = 21,
        Creditel = 22,
        Din = 23,
        Falabella = 24,
        Hites = 25,
        Johnsons = 26,
        Lampiluz = 27,
        LaPolar = 28,
        Ripley = 29,
        Tricot = 30,
        
        // Débito/Crédito (DC/CR)
        Visa = 31,
        MasterCard = 32,
        Magna = 33,
        AmericanExpress = 34,
        DinnerClubInternational = 35,
        UnionPay = 36,
        Maestro = 37,

        // Prepago (PP)
        CajaLosAndes = 40,

        // Desconocido
        Desconocido = 99
    }
}
