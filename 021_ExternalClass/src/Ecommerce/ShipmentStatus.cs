/*
 * Names the six shipment states an ecommerce order can be in.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace ExternalClass.Ecommerce
{
    public enum ShipmentStatus { EnTránsito, Entregado, NoAplicable, NoProcesado, Procesado, RetiroDisponible };
}
