/*
 * Names the four payment states of an ecommerce order.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace ExternalClass.Ecommerce
{
    public enum Status { Abandoned, Canceled, Paid, PendingPayment };
}
