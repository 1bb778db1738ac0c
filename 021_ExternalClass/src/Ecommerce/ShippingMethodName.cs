/*
 * Names the four shipping methods an ecommerce order can use.
 */
namespace ExternalClass.Ecommerce
{
    public enum ShippingMethodName { RegionesStarkenDomicilioPorPagar, RegionesStarkenOficinaPorPagar, RetiroEnTienda, CorreoOrdinario };
}
