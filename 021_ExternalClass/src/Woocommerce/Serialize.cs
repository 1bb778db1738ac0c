/*
 * Extension methods that write Products lists, a Product or a Category back to JSON with the same
 * Converter.Settings used for reading.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace ExternalClass.Woocommerce
{
    public static class Serialize
    {
        public static string ProductsToJson(this List<Products> self) => JsonConvert.SerializeObject(self, ExternalClass.Woocommerce.Converter.Settings);
        public static string ProductToJson(this Product self) => JsonConvert.SerializeObject(self, ExternalClass.Woocommerce.Converter.Settings);
        public static string CategoryToJson(this Category self) => JsonConvert.SerializeObject(self, ExternalClass.Woocommerce.Converter.Settings);
    }

}
