/*
 * Names the eight WooCommerce order states, a set separate from Ecommerce Status.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace ExternalClass.Woocommerce
{
    public enum Status { Pending, Processing, OnHold, Completed, Cancelled, Refunded, Failed, Trash };
}
