using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using RestSharp;

namespace ExternalClass.Ecommerce
{
    /// <summary>
    /// One element of the shop's order list, which wraps each order under an "order" key.
    /// </summary>
    public class Orders
    {
        [JsonProperty("order")]
        public Order Order { get; set; }

        public static List<Orders> FromJson(string json) => JsonConvert.DeserializeObject<List<Orders>>(json, Converter.Settings);

        /// <summary>
        /// Number of orders the shop holds.
        /// </summary>
        public CountOrder GetCountOrders(string login, string auth)
        {
            return JsonConvert.DeserializeObject<CountOrder>(Get("orders/count.json", login, auth, ""), Converter.Settings);
        }

        /// <summary>
        /// One page of orders, newest first as the shop lists them; an empty list past the last page.
        /// </summary>
        public List<Orders> GetOrders(string login, string auth, int page)
        {
            return FromJson(Get("orders.json", login, auth, "&page=" + page));
        }

        private static string Get(string resource, string login, string auth, string query)
        {
            var client = new RestClient(Config.Url);
            var request = new RestRequest(resource + "?login=" + Uri.EscapeDataString(login) + "&authtoken=" + Uri.EscapeDataString(auth) + query, Method.GET);
            return client.Execute(request).Content;
        }
    }

    public class Order
    {
        [JsonProperty("id")]
        public long Id { get; set; }

        [JsonProperty("status")]
        public Status Status { get; set; }

        [JsonProperty("completed_at")]
        public string CompletedAt { get; set; }

        [JsonProperty("shipping_address")]
        public ShippingAddress ShippingAddress { get; set; }

        [JsonProperty("discount")]
        public decimal Discount { get; set; }

        [JsonProperty("total")]
        public decimal Total { get; set; }

        [JsonProperty("products")]
        public List<ProductOrders> Products { get; set; }
    }

    public class ShippingAddress
    {
        [JsonProperty("address")]
        public string Address { get; set; }

        [JsonProperty("municipality")]
        public string Municipality { get; set; }

        [JsonProperty("city")]
        public string City { get; set; }
    }

    /// <summary>
    /// A product line of an order: the shop's product id, unit price with tax and quantity.
    /// </summary>
    public class ProductOrders
    {
        [JsonProperty("id")]
        public long Id { get; set; }

        [JsonProperty("price")]
        public decimal Price { get; set; }

        [JsonProperty("qty")]
        public int Qty { get; set; }
    }

    public class Products
    {
        [JsonProperty("id")]
        public long Id { get; set; }
    }

    public class CountOrder
    {
        [JsonProperty("count")]
        public int Count { get; set; }
    }

    /// <summary>
    /// The shop login and token kept in the sales parameters. The API address is the setting
    /// JUMPSELLER_API_URL of the environment, the shop's public API when it is not set.
    /// </summary>
    public class Config
    {
        public static string Url = Environment.GetEnvironmentVariable("JUMPSELLER_API_URL") ?? "https://api.jumpseller.com/v1/";

        public string _login;
        public string _auth;

        public Config(string login, string auth)
        {
            _login = login;
            _auth = auth;
        }
    }

    public static class Converter
    {
        public static readonly JsonSerializerSettings Settings = new JsonSerializerSettings
        {
            MetadataPropertyHandling = MetadataPropertyHandling.Ignore,
            DateParseHandling = DateParseHandling.None,
            Converters = { new ExternalClass.EnumTextConverter() },
        };
    }
}
