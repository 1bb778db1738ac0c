using System.Collections.Generic;
using Newtonsoft.Json;

namespace ExternalClass.Woocommerce
{
    /// <summary>
    /// An order as the WooCommerce REST API returns it; money amounts arrive as quoted decimals and
    /// the creation date stays as its raw text.
    /// </summary>
    public class Order
    {
        [JsonProperty("id")]
        public long Id { get; set; }

        [JsonProperty("status")]
        public Status Status { get; set; }

        [JsonProperty("date_created")]
        public string DateCreated { get; set; }

        [JsonProperty("discount_total")]
        public decimal DiscountTotal { get; set; }

        [JsonProperty("total")]
        public decimal Total { get; set; }

        [JsonProperty("meta_data")]
        public List<Order_Metadata> MetaData { get; set; }

        [JsonProperty("shipping")]
        public Shipping Shipping { get; set; }

        [JsonProperty("line_items")]
        public List<ProductOrders> LineItems { get; set; }
    }

    public class Shipping
    {
        [JsonProperty("address_1")]
        public string Address1 { get; set; }

        [JsonProperty("city")]
        public string City { get; set; }
    }

    public class Category
    {
        [JsonProperty("id")]
        public int Id { get; set; }

        [JsonProperty("name")]
        public string Name { get; set; }

        [JsonProperty("slug")]
        public string Slug { get; set; }
    }

    /// <summary>
    /// The shop's credentials and address as the sales program keeps them in its parameters.
    /// </summary>
    public class Config
    {
        public string _consumerKey;
        public string _consumerSecret;
        public string _dominio;

        public Config(string consumerKey, string consumerSecret, string dominio)
        {
            _consumerKey = consumerKey;
            _consumerSecret = consumerSecret;
            _dominio = dominio;
        }
    }

    public static class Converter
    {
        /// <summary>
        /// Same reading rules as the Haulmer settings, plus the shop's enum texts ("on-hold").
        /// </summary>
        public static readonly JsonSerializerSettings Settings = new JsonSerializerSettings
        {
            MetadataPropertyHandling = MetadataPropertyHandling.Ignore,
            DateParseHandling = DateParseHandling.None,
            Converters =
            {
                new ExternalClass.EnumTextConverter(),
                new Newtonsoft.Json.Converters.IsoDateTimeConverter { DateTimeStyles = System.Globalization.DateTimeStyles.AssumeUniversal }
            },
        };
    }
}
