/*
 * Models WooCommerce REST resources and wraps their endpoints. Each instance method builds a new
 * ConsumeMethods with the endpoint path, consumer key, consumer secret and domain, sends one
 * request, and deserializes the returned string with the namespace's Converter.Settings. No state
 * is kept between calls, so the credentials and domain must be passed every time. Product calls
 * parse their responses as Products, which maps only an id, images and a nested Product.
 */
using System;
using System.Collections.Generic;
using RestSharp;
using Newtonsoft.Json;
using RestSharp.Authenticators;
namespace ExternalClass.Woocommerce
{
    public class Orders : Order
    {
        /// <summary>
        /// Expects a JSON array at the top level; OrderFromJson is the variant for a single order
        /// object.
        /// </summary>
        public static List<Orders> FromJson(string json) => JsonConvert.DeserializeObject<List<Orders>>(json, ExternalClass.Woocommerce.Converter.Settings);
        public static Orders OrderFromJson(string json) => JsonConvert.DeserializeObject<Orders>(json, ExternalClass.Woocommerce.Converter.Settings);

        /// <summary>
        /// The query "&amp;per_page=1&amp;page=N" asks for one order per page, so page picks which
        /// order comes back; page 3 returns a list holding at most the third order in the API's
        /// default sort.
        /// </summary>
        public List<Orders> GetOrders(string consumerKey, string consumerSecret, string dominio, int page)
        {
            ConsumeMethods consumer = new ConsumeMethods("orders", consumerKey, consumerSecret, dominio);

            var jsonStr = consumer.Get("&per_page=1&page=" + page);
            return Orders.FromJson(jsonStr);
        }
    }

    /// <summary>
    /// Inherits every Product field and adds the order line-item fields; the money fields here stay
    /// strings exactly as received.
    /// </summary>
    public class ProductOrders : Product
    {
        [Newtonsoft.Json.JsonProperty("product_id")]
        public int ProductId { get; set; }

        [Newtonsoft.Json.JsonProperty("variation_id")]
        public int VariantionId { get; set; }

        [Newtonsoft.Json.JsonProperty("quantity")]
        public int Quantity { get; set; }

        [Newtonsoft.Json.JsonProperty("tax_class")]
        public string TaxClass { get; set; }

        [Newtonsoft.Json.JsonProperty("subtotal")]
        public string SubTotal { get; set; }

        [Newtonsoft.Json.JsonProperty("subtotal_tax")]
        public string SubTotalTax { get; set; }

        [Newtonsoft.Json.JsonProperty("total")]
        public string Total { get; set; }

        [Newtonsoft.Json.JsonProperty("total_tax")]
        public string TotalTax { get; set; }
    }

    /// <summary>
    /// The parameterless constructor lets the deserializer create an empty instance and fill it
    /// through the setters.
    /// </summary>
    public class Order_Metadata
    {
        public Order_Metadata() { }

        public Order_Metadata(int id, string key, string value)
        {
            Id = id;
            Key = key;
            Value = value;
        }

        [Newtonsoft.Json.JsonProperty("id")]
        public int Id { get; set; }

        [Newtonsoft.Json.JsonProperty("key")]
        public string Key { get; set; }

        [Newtonsoft.Json.JsonProperty("value")]
        public string Value { get; set; }
    }

    public class Product
    {
        public static Product FromJson(string json) => JsonConvert.DeserializeObject<Product>(json, ExternalClass.Woocommerce.Converter.Settings);

        /// <summary>
        /// The json argument is sent unchanged as the request body; the response is parsed as
        /// Products, so only its id, images and nested product are filled.
        /// </summary>
        public Products PostProduct(string consumerKey, string consumerSecret, string json, string dominio)
        {
            ConsumeMethods consumer = new ConsumeMethods("products", consumerKey, consumerSecret, dominio);

            var jsonStr = consumer.Post(json);
            return Products.ProductFromJson(jsonStr);
        }
        /// <summary>
        /// The product id becomes part of the path, for example idProduct 42 gives "products/42",
        /// and the body carries only the fields to change.
        /// </summary>
        public Products PutProduct(string consumerKey, string consumerSecret, string json, int idProduct, string dominio)
        {
            ConsumeMethods consumer = new ConsumeMethods("products/" + idProduct, consumerKey, consumerSecret, dominio);

            var jsonStr = consumer.Put(json);
            return Products.ProductFromJson(jsonStr);
        }

        /// <summary>
        /// An empty query string means the request goes to the bare "products/{id}" path.
        /// </summary>
        public Products GetProduct(string consumerKey, string consumerSecret, int idProduct, string dominio)
        {
            ConsumeMethods consumer = new ConsumeMethods("products/" + idProduct, consumerKey, consumerSecret, dominio);

            var jsonStr = consumer.Get("");
            return Products.ProductFromJson(jsonStr);
        }

        /// <summary>
        /// The json string is passed to Delete as a body, and the response is parsed the same way
        /// as for the other calls.
        /// </summary>
        public Products DeleteProduct(string consumerKey, string consumerSecret, string json, int idProduct, string dominio)
        {
            ConsumeMethods consumer = new ConsumeMethods("products/" + idProduct, consumerKey, consumerSecret, dominio);

            var jsonStr = consumer.Delete(json);
            return Products.ProductFromJson(jsonStr);
        }

        [Newtonsoft.Json.JsonProperty("id")]
        public long Id { get; set; }

        [Newtonsoft.Json.JsonProperty("name")]
        public string Name { get; set; }

        [Newtonsoft.Json.JsonProperty("date_created")]
        public string DateCreated { get; set; }

        [Newtonsoft.Json.JsonProperty("date_modified")]
        public string DateModified { get; set; }

        [Newtonsoft.Json.JsonProperty("description")]
        public string Description { get; set; }

        [Newtonsoft.Json.JsonProperty("short_description")]
        public string ShortDescription { get; set; }

        /// <summary>
        /// Typed as object so that any JSON value, string or number, is accepted unchanged.
        /// </summary>
        [Newtonsoft.Json.JsonProperty("sku")]
        public object Sku { get; set; }

        /// <summary>
        /// Price is a decimal, so a numeric string such as "12.50" is converted on read, while
        /// RegularPrice keeps the raw string.
        /// </summary>
        [Newtonsoft.Json.JsonProperty("price")]
        public decimal Price { get; set; }

        [Newtonsoft.Json.JsonProperty("regular_price")]
        public string RegularPrice { get; set; }

        [Newtonsoft.Json.JsonProperty("weight")]
        public string Weight { get; set; }

        /// <summary>
        /// A JSON null here is skipped, so the non-nullable decimal keeps its default of zero.
        /// </summary>
        [Newtonsoft.Json.JsonProperty("stock_quantity", NullValueHandling = NullValueHandling.Ignore)]
        public decimal StockQuantity { get; set; }

        [Newtonsoft.Json.JsonProperty("categories")]
        public List<Product_Categories> Categories { get; set; }

        [Newtonsoft.Json.JsonProperty("images")]
        public List<Product_Images> Images { get; set; }

    }

    /// <summary>
    /// Reads a payload that nests the product under a "product" key; being internal, it is only
    /// reachable inside this assembly.
    /// </summary>
    internal class NewProduct : Product
    {
        [Newtonsoft.Json.JsonProperty("product")]
        public Product Product { get; set; }

        public static NewProduct FromJsonNew(string json) => JsonConvert.DeserializeObject<NewProduct>(json, ExternalClass.Woocommerce.Converter.Settings);
    }

    /// <summary>
    /// No parameterless constructor exists, so Newtonsoft builds instances through this constructor
    /// and fills the parameters from the JSON values.
    /// </summary>
    public class Product_Categories
    {
        public Product_Categories(int id, string name, string slug)
        {
            Id = id;
            Name = name;
            Slug = slug;
        }

        [Newtonsoft.Json.JsonProperty("id")]
        public int Id { get; set; }

        [Newtonsoft.Json.JsonProperty("name")]
        public string Name { get; set; }

        [Newtonsoft.Json.JsonProperty("slug")]
        public string Slug { get; set; }
    }


    /// <summary>
    /// As with categories, deserialization goes through this constructor; the date values arrive as
    /// DateTime, not as the strings Product uses.
    /// </summary>
    public class Product_Images
    {
        public Product_Images(int id, DateTime dateCreated, DateTime dateModified, string src, string name)
        {
            Id = id;
            DateCreated = dateCreated;
            DateModified = dateModified;
            SRC = src;
            Name = name;
        }

        [Newtonsoft.Json.JsonProperty("id")]
        public int Id { get; set; }

        [Newtonsoft.Json.JsonProperty("date_created")]
        public DateTime DateCreated { get; set; }

        [Newtonsoft.Json.JsonProperty("date_modified")]
        public DateTime DateModified { get; set; }

        [Newtonsoft.Json.JsonProperty("src")]
        public string SRC { get; set; }

        [Newtonsoft.Json.JsonProperty("name")]
        public string Name { get; set; }
    }

    /// <summary>
    /// Response shape for product calls. Product has no JsonProperty attribute, so it binds by the
    /// member name itself.
    /// </summary>
    public class Products
    {
        [Newtonsoft.Json.JsonProperty(PropertyName = "id")]
        public long Id { get; set; }

        public static List<Products> FromJson(string json) => JsonConvert.DeserializeObject<List<Products>>(json, ExternalClass.Woocommerce.Converter.Settings);

        public static Products ProductFromJson(string json) => JsonConvert.DeserializeObject<Products>(json, ExternalClass.Woocommerce.Converter.Settings);

        public Product Product { get; set; }

        [Newtonsoft.Json.JsonProperty("images")]
        public List<Product_Images> Images { get; set; }


        /// <summary>
        /// Sends GET to "products" with no query, so the result holds whatever single page the API
        /// returns by default.
        /// </summary>
        public List<Products> GetProducts(string consumerKey, string consumerSecret, string dominio)
        {
            ConsumeMethods consumer = new ConsumeMethods("products", consumerKey, consumerSecret, dominio);

            var jsonStr = consumer.Get("");
            return Products.FromJson(jsonStr);
        }
    }


}
