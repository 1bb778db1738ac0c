/*
 * Extension methods turn a product or an order, alone or in a list, into JSON text through
 * Newtonsoft.Json.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace ExternalClass.Ecommerce
{
    public static class Serialize
    {
        /// <summary>
        /// All four methods pass the same Converter.Settings, so changing that one object changes
        /// the JSON they produce.
        /// </summary>
        public static string ProductsToJson(this List<Products> self) => JsonConvert.SerializeObject(self, Converter.Settings);
        public static string ProductToJson(this Products self) => JsonConvert.SerializeObject(self, Converter.Settings);
        public static string OrderToJson(this Orders self) => JsonConvert.SerializeObject(self, Converter.Settings);
        public static string OrdersToJson(this List<Orders> self) => JsonConvert.SerializeObject(self, Converter.Settings);
    }
}
