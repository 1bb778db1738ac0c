// Stand-in for the Klap card-payment API, which is not here. Serves, on 127.0.0.1, the calls of
// 009's KlapClient and keeps in memory the operations it was sent (lost when it stops).
// Usage: KlapApi <port>     (the client's base URL is http://127.0.0.1:<port>, from appsettings.json)
//   POST /payments                   -> records an approved sale (transaction_type 1), answers it with its codes
//   POST /annulments                 -> voids the approved sale with that id_transaction_medical_admin (type 2)
//   GET  /transactions/{id}/trace    -> last operation of that id, its status history and codes
//   GET  /sales?id_origin=&id_terminal= -> approved, not voided sales of that origin and terminal, newest first
//   POST /vouchers/print             -> accepts the print of a known transaction's voucher
// Unknown transactions answer 404 with { "message": ... }.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Text.Json.Nodes;

int port = int.Parse(args[0]);
var operations = new List<JsonObject>();
long nextRequest = 1;
var listener = new HttpListener();
listener.Prefixes.Add($"http://127.0.0.1:{port}/");
listener.Start();
Console.WriteLine($"KlapApi listening on 127.0.0.1:{port}");

while (true)
{
    var context = listener.GetContext();
    string path = context.Request.Url.AbsolutePath.TrimEnd('/');
    string method = context.Request.HttpMethod;
    int status = 200;
    JsonNode answer;
    try
    {
        JsonObject body = method == "POST"
            ? JsonNode.Parse(new StreamReader(context.Request.InputStream, Encoding.UTF8).ReadToEnd()).AsObject()
            : new JsonObject();
        string id = (string)body["id_transaction_medical_admin"];
        JsonObject sale = operations.LastOrDefault(o => (string)o["id_transaction_medical_admin"] == id
                                                        && (int)o["transaction_type"] == 1 && (int)o["status"] == 1);
        if (method == "POST" && path.EndsWith("/payments"))
        {
            answer = Record(body, 1, 1, "Venta aprobada");
        }
        else if (method == "POST" && path.EndsWith("/annulments"))
        {
            if (sale == null)
                (status, answer) = (404, Message($"Transacción no encontrada: {id}"));
            else if (sale["voided"] != null)
                answer = Record(body, 2, 0, "La transacción ya fue anulada");
            else
            {
                sale["voided"] = true;
                answer = Record(body, 2, 1, "Anulación aprobada");
            }
        }
        else if (method == "GET" && path.EndsWith("/trace"))
        {
            id = Uri.UnescapeDataString(path.Split('/')[^2]);
            var ofId = operations.Where(o => (string)o["id_transaction_medical_admin"] == id).ToList();
            if (ofId.Count == 0)
                (status, answer) = (404, Message($"Transacción no encontrada: {id}"));
            else
            {
                var last = ofId[^1];
                answer = new JsonObject
                {
                    ["transaction"] = Pick(last, "id_transaction_request", "id_transaction_medical_admin", "id_terminal",
                                           "amount", "transaction_type", "status", "message"),
                    ["historic_status"] = new JsonArray(ofId.Select(o => (JsonNode)Pick(o, "status", "message", "created_at")).ToArray()),
                    ["extra_data"] = Pick(last, "code_mc", "code_authorization", "last_digits")
                };
            }
        }
        else if (method == "GET" && path.EndsWith("/sales"))
        {
            var query = context.Request.QueryString;
            var sales = operations.Where(o => (int)o["transaction_type"] == 1 && (int)o["status"] == 1 && o["voided"] == null
                                              && o["id_origin"]?.ToString() == query["id_origin"]
                                              && (string)o["id_terminal"] == query["id_terminal"])
                                  .Reverse()
                                  .Select(o => (JsonNode)Pick(o, "id_transaction_medical_admin", "id_terminal", "id_payment_method",
                                                              "amount", "installments", "created_at"));
            answer = new JsonObject { ["list_payments"] = new JsonArray(sales.ToArray()) };
        }
        else if (method == "POST" && path.EndsWith("/vouchers/print"))
        {
            (status, answer) = operations.Any(o => (string)o["id_transaction_medical_admin"] == id)
                ? (200, Message($"Voucher de {id} enviado a imprimir ({body["copies"]} copia(s))"))
                : (404, Message($"Transacción no encontrada: {id}"));
        }
        else
            (status, answer) = (404, Message("not found"));
    }
    catch (Exception ex) when (ex is System.Text.Json.JsonException || ex is InvalidOperationException || ex is FormatException)
    {
        (status, answer) = (400, Message($"Solicitud inválida: {ex.Message}"));
    }
    byte[] bytes = Encoding.UTF8.GetBytes(answer.ToJsonString());
    context.Response.StatusCode = status;
    context.Response.ContentType = "application/json";
    context.Response.OutputStream.Write(bytes, 0, bytes.Length);
    context.Response.Close();
}

// Keeps the request as the operation, with the fields the API adds: its request number, type,
// status, its own codes built from that number, and the time.
JsonObject Record(JsonObject request, int type, int status, string message)
{
    var op = (JsonObject)request.DeepClone();
    long number = nextRequest++;
    op["id_transaction_request"] = number;
    op["transaction_type"] = type;
    op["status"] = status;
    op["message"] = message;
    op["code_mc"] = $"MC{number:D8}";
    op["code_authorization"] = (number * 7919 % 1000000).ToString("D6");
    op["last_digits"] = (number % 10000).ToString("D4");
    op["created_at"] = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss");
    operations.Add(op);
    return Pick(op, "id_origin", "id_transaction_request", "id_transaction_medical_admin", "id_payment_method",
                "amount", "id_terminal", "created_at", "status", "message");
}

static JsonObject Pick(JsonObject from, params string[] names)
{
    var result = new JsonObject();
    foreach (string name in names)
        if (from[name] != null)
            result[name] = from[name].DeepClone();
    return result;
}

static JsonObject Message(string text) => new JsonObject { ["message"] = text };
