/*
 * Names the country for ecommerce data; Chile is its only value.
 */
namespace ExternalClass.Ecommerce
{
    public enum Country { Chile };
}
