/*
 * Names the currency for ecommerce data; Clp is its only value.
 */
namespace ExternalClass.Ecommerce
{
    public enum Currency { Clp };
}
