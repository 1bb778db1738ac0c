/*
 * Country type separate from the Ecommerce one, so no implicit conversion exists.
 */
namespace ExternalClass.Woocommerce
{
    public enum Country { Chile };
}
