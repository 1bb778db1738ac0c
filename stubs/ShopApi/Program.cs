// Stand-in for the web shops' order APIs (WooCommerce REST and Jumpseller), which are not here.
// Serves, on 127.0.0.1, the orders of a JSON file it is given:
//   { "woocommerce": [ order, ... ], "jumpseller": [ order, ... ] }
// Usage: ShopApi <port> <orders.json>
//   GET /wp-json/wc/v3/orders?per_page=N&page=P   -> that page of the "woocommerce" orders
//   GET /orders.json?page=P&limit=N               -> that page of the "jumpseller" orders, each as { "order": ... }
//   GET /orders/count.json                        -> { "count": number of "jumpseller" orders }
// The file is read on every request, so a test can change it while the stand-in runs.
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.Json.Nodes;

int port = int.Parse(args[0]);
string file = args[1];
var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"ShopApi listening on 127.0.0.1:{port}");

while (true)
{
    var context = listener.GetContext();
    var query = context.Request.QueryString;
    string path = context.Request.Url.AbsolutePath.TrimEnd('/');
    string body;
    int status = 200;
    try
    {
        string text = File.ReadAllText(file);
        var root = JsonNode.Parse(text);
        int page = int.Parse(query["page"] ?? "1");
        if (path.EndsWith("/wp-json/wc/v3/orders"))
            body = Page(root["woocommerce"].AsArray(), page, int.Parse(query["per_page"] ?? "10"), false);
        else if (path.EndsWith("/orders/count.json"))
            body = new JsonObject { ["count"] = root["jumpseller"].AsArray().Count }.ToJsonString();
        else if (path.EndsWith("/orders.json"))
            body = Page(root["jumpseller"].AsArray(), page, int.Parse(query["limit"] ?? "50"), true);
        else
        {
            status = 404;
            body = "{\"message\":\"not found\"}";
        }
    }
    catch (Exception ex) when (ex is System.Text.Json.JsonException || ex is InvalidOperationException)
    {
        // A file that is not valid JSON is served as it is, the way a broken shop would answer.
        body = File.ReadAllText(file);
    }
    byte[] bytes = Encoding.UTF8.GetBytes(body);
    context.Response.StatusCode = status;
    context.Response.ContentType = "application/json";
    context.Response.OutputStream.Write(bytes, 0, bytes.Length);
    context.Response.Close();
}

static string Page(JsonArray orders, int page, int size, bool wrap)
{
    var result = new JsonArray();
    foreach (var order in orders.Skip((page - 1) * size).Take(size))
        result.Add(wrap ? new JsonObject { ["order"] = order.DeepClone() } : order.DeepClone());
    return result.ToJsonString();
}
