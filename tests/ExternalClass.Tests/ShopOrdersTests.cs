using System.IO;
using Tests.Shared;
using ExternalClass;
using Newtonsoft.Json;
using Xunit;

namespace ExternalClass.Tests {
  /// <summary>Runs the shop stand-in (stubs/ShopApi) on 127.0.0.1 over an orders file of the test's own.</summary>
  public sealed class ShopStandIn : StandIn {
    /// <summary>
    /// Static, so every test in the process shares this one file path.
    /// </summary>
    public static readonly string Orders = Path.GetTempFileName();
    public ShopStandIn() : base("stubs/ShopApi/bin/Debug/ShopApi.dll", "{0} \"" + Orders + "\"") { }
    public string File => Orders;
    public string Url => "http://127.0.0.1:" + Port;
  }

  public class ShopOrdersTests : IClassFixture<ShopStandIn> {
    private readonly ShopStandIn shop;
    public ShopOrdersTests(ShopStandIn shop) { this.shop = shop; }

    /// <summary>
    /// Two orders per shop: for "woocommerce" a completed and an on-hold one, with amounts as
    /// strings; for "jumpseller" a paid one and a pending one with a null completed_at and no
    /// shipping address.
    /// </summary>
    private const string Orders = @"{
      ""woocommerce"": [
        { ""id"": 501, ""status"": ""completed"", ""date_created"": ""2026-12-01T10:15:00"", ""discount_total"": ""1000.00"", ""total"": ""11900.00"",
          ""meta_data"": [ { ""id"": 1, ""key"": ""_billing_giro"", ""value"": ""Comercio"" }, { ""id"": 2, ""key"": ""_billing_rut"", ""value"": ""76123456-7"" } ],
          ""shipping"": { ""address_1"": ""Av. Grecia 123"", ""city"": ""Ñuñoa"" },
          ""line_items"": [ { ""id"": 77, ""product_id"": 9, ""quantity"": 2, ""price"": 5950 } ] },
        { ""id"": 502, ""status"": ""on-hold"", ""date_created"": ""2026-12-02T09:00:00"", ""discount_total"": ""0.00"", ""total"": ""5950.00"",
          ""meta_data"": [], ""shipping"": { ""address_1"": ""Los Leones 9"", ""city"": ""Providencia"" }, ""line_items"": [] } ],
      ""jumpseller"": [
        { ""id"": 31, ""status"": ""Paid"", ""completed_at"": ""2026-12-03 12:00:00 -0300"", ""discount"": ""0.0"", ""total"": 5950.0,
          ""shipping_address"": { ""address"": ""Matta 55"", ""municipality"": ""Santiago"", ""city"": ""Santiago"" },
          ""products"": [ { ""id"": 88, ""qty"": 1, ""price"": 5950.0 } ] },
        { ""id"": 32, ""status"": ""Pending Payment"", ""completed_at"": null, ""discount"": ""0.0"", ""total"": 100.0, ""products"": [] } ] }";

    [Fact]
    public void WooCommerceOrdersArePulledOnePageAtATimeWithTypedFields() {
      File.WriteAllText(shop.File, Orders);
      var config = new Woocommerce.Config("ck_test", "cs_test", shop.Url);
      var orders = new Woocommerce.Orders();

      var first = orders.GetOrders(config._consumerKey, config._consumerSecret, config._dominio, 1);
      var second = orders.GetOrders(config._consumerKey, config._consumerSecret, config._dominio, 2);
      var past = orders.GetOrders(config._consumerKey, config._consumerSecret, config._dominio, 3);

      var order = Assert.Single(first);
      Assert.Equal(501, order.Id);
      Assert.Equal(Woocommerce.Status.Completed, order.Status);
      Assert.Equal("2026-12-01T10:15:00", order.DateCreated);
      // The string "11900.00" comes back as the decimal 11900.
      Assert.Equal(11900m, order.Total);
      Assert.Equal(1000m, order.DiscountTotal);
      Assert.Equal("76123456-7", order.MetaData[1].Value);
      Assert.Equal("Av. Grecia 123", order.Shipping.Address1);
      Assert.Equal(2, order.LineItems[0].Quantity);
      Assert.Equal(5950m, order.LineItems[0].Price);
      Assert.Equal(Woocommerce.Status.OnHold, Assert.Single(second).Status);
      Assert.Empty(past);
    }

    [Fact]
    public void JumpsellerCountAndOrdersComeBackTyped() {
      File.WriteAllText(shop.File, Orders);
      // The URL is set on the class, not on the config, so it holds for every later Ecommerce call
      // in the process.
      Ecommerce.Config.Url = shop.Url + "/";
      var config = new Ecommerce.Config("tienda", "token");
      var orders = new Ecommerce.Orders();

      Assert.Equal(2, orders.GetCountOrders(config._login, config._auth).Count);
      var page = orders.GetOrders(config._login, config._auth, 1);

      Assert.Equal(2, page.Count);
      // "Paid" keeps its name as the enum member, while "Pending Payment", with its space, maps to
      // PendingPayment.
      Assert.Equal("Paid", page[0].Order.Status.ToString());
      Assert.Equal(Ecommerce.Status.PendingPayment, page[1].Order.Status);
      Assert.Equal("Santiago", page[0].Order.ShippingAddress.Municipality);
      Assert.Equal(88, page[0].Order.Products[0].Id);
      Assert.Equal(5950m, page[0].Order.Products[0].Price);
      Assert.Empty(orders.GetOrders(config._login, config._auth, 2));
    }

    [Fact]
    public void AMalformedReplyThrowsForTheCallersErrorPath() {
      // ThrowsAny also accepts exceptions derived from JsonException, such as the reader's parse
      // error.
      File.WriteAllText(shop.File, "<html>502 Bad Gateway</html>");
      Assert.ThrowsAny<JsonException>(() => new Woocommerce.Orders().GetOrders("k", "s", shop.Url, 1));
    }
  }
}
