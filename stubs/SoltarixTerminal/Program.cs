// Stand-in for the integrated card terminal (a device, not rebuilt). It sits on one end of a
// pseudo-terminal pair (socat -d -d pty,raw,echo=0 pty,raw,echo=0) and reads signed JSON requests
// ({"JsonSerialized": request, "Sign": SHA-256 of it}). Each one is acknowledged with
// {"Received":true} and answered with a signed reply built from the request: an approved sale with
// the amount and ticket it was sent (after progress messages 78, 79, 82 when SendMessage is set),
// and vouchers, refunds, returns, totals, details and the close over the sales it holds.
// Usage: mono SoltarixTerminal.exe <pty path>
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Soltarix.POSIntegrado.Requests;
using Soltarix.POSIntegrado.Responses;

namespace SoltarixTerminal
{
    /// <summary>
    /// Splits the byte stream into requests by counting braces outside quoted strings, one byte at
    /// a time, skipping anything between objects, and hands each complete object to Handle, which
    /// answers it before the next byte is read. Handle writes the acknowledgement before it checks
    /// the signature, so a request with a bad signature is still acknowledged and then refused with
    /// response code 1. Answer keeps the terminal's state in static fields for the life of the
    /// process: the sales list, which refunds shrink and the close empties; one operation counter
    /// shared by sales, refunds and returns; and the default sale type that sales sent with type 0
    /// take. Every reply and progress message waits 150 ms before it is written and flushed.
    /// </summary>
    public static class Program
    {
        const long CommerceCode = 597000000001;
        const string TerminalId = "T0000001";
        const string Approved = "Aprobado";

        static readonly List<SaleResponse> sales = new List<SaleResponse>();
        static int operation;
        static int defaultSaleType;

        public static int Main(string[] args)
        {
            if (args.Length != 1)
            {
                Console.Error.WriteLine("Usage: SoltarixTerminal <pty path>");
                return 2;
            }
            // Reads and writes go through separate streams: Mono's FileStream on a terminal writes
            // back what it has read when one stream does both.
            using (var input = new FileStream(args[0], FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1))
            using (var port = new FileStream(args[0], FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1))
            {
                Console.WriteLine("Integrated terminal stand-in listening on " + args[0]);
                var text = new StringBuilder();
                int depth = 0;
                bool inString = false, escaped = false;
                int b;
                while ((b = input.ReadByte()) >= 0)
                {
                    char c = (char)b;
                    if (depth == 0 && c != '{') continue;
                    text.Append(c);
                    if (escaped) escaped = false;
                    else if (inString && c == '\\') escaped = true;
                    else if (c == '"') inString = !inString;
                    else if (!inString && c == '{') depth++;
                    else if (!inString && c == '}' && --depth == 0)
                    {
                        Handle(port, text.ToString());
                        text.Clear();
                    }
                }
            }
            return 0;
        }

        static void Handle(Stream port, string message)
        {
            Console.WriteLine("RX " + message);
            var signed = JsonConvert.DeserializeObject<SignedMessageRequest>(message);
            var request = JObject.Parse(signed.JsonSerialized);
            int command = (int)request["Command"];
            Write(port, "{\"Received\":true}");
            if (Sign(signed.JsonSerialized) != signed.Sign)
            {
                Reply(port, new { FunctionCode = command, ResponseCode = 1, ResponseMessage = "Firma invalida" });
                return;
            }
            if (command == 100 && (bool)request["SendMessage"])
            {
                foreach (var step in new Dictionary<int, string> { { 78, "Esperando leer tarjeta" }, { 79, "Confirmar monto" }, { 82, "Realizando transaccion" } })
                    Progress(port, step.Key, step.Value);
            }
            Reply(port, Answer(command, request));
        }

        static object Answer(int command, JObject request)
        {
            string now = DateTime.Now.ToString("yyyy-MM-ddTHH:mm:ss");
            switch (command)
            {
                case 100:
                    var sale = request.ToObject<SaleRequest>();
                    if (sale.Amount <= 0)
                        return new SaleResponse { FunctionCode = 100, ResponseCode = 10, ResponseMessage = "Monto menor al minimo permitido" };
                    int op = ++operation;
                    var approved = new SaleResponse
                    {
                        FunctionCode = 100, ResponseCode = 0, ResponseMessage = Approved, CommerceCode = CommerceCode,
                        TerminalId = TerminalId, Ticket = sale.TicketNumber, AuthorizationCode = (100000 + op).ToString(),
                        Amount = sale.Amount, Last4Digits = "6623", OperationId = op, CardType = "DB", AccountingDate = now,
                        AccountNumber = "", CardBrand = "VI", RealDate = now, EmployeeId = sale.EmployeeId,
                        SaleType = sale.SaleType != 0 ? sale.SaleType : defaultSaleType
                    };
                    sales.Add(approved);
                    return approved;
                case 101:
                case 109:
                    var voucher = command == 101 ? sales.LastOrDefault() : sales.FirstOrDefault(s => s.OperationId == (int)request["OperationId"]);
                    if (voucher == null)
                        return new SaleResponse { FunctionCode = command, ResponseCode = 11, ResponseMessage = "No hay transacciones" };
                    var copy = JObject.FromObject(voucher).ToObject<SaleResponse>();
                    copy.FunctionCode = command;
                    return copy;
                case 102:
                    var refunded = sales.FirstOrDefault(s => s.OperationId == (int)request["OperationId"]);
                    if (refunded == null)
                        return new RefundResponse { FunctionCode = 102, ResponseCode = 5, ResponseMessage = "No existe transaccion para anular" };
                    sales.Remove(refunded);
                    return new RefundResponse
                    {
                        FunctionCode = 102, ResponseCode = 0, ResponseMessage = Approved, CommerceCode = CommerceCode, TerminalId = TerminalId,
                        AuthorizationCode = refunded.AuthorizationCode, OperationId = ++operation, Success = true
                    };
                case 103:
                    sales.Clear();
                    return new CloseResponse { FunctionCode = 103, ResponseCode = 0, ResponseMessage = Approved };
                case 104:
                    return new TotalsResponse
                    {
                        FunctionCode = 104, ResponseCode = 0, ResponseMessage = Approved, TxCount = sales.Count, TxTotal = sales.Sum(s => s.Amount),
                        CountDebitSales = sales.Count, TotalDebitSales = sales.Sum(s => s.Amount)
                    };
                case 105:
                    return new DetailsResponse { FunctionCode = 105, ResponseCode = 0, ResponseMessage = Approved, SaleDetails = sales.ToList() };
                case 106:
                    return new PollResponse { FunctionCode = 106, ResponseCode = 0, ResponseMessage = Approved, Connected = true };
                case 107:
                    return new SetNormalModeResponse { FunctionCode = 107, ResponseCode = 0, ResponseMessage = Approved, ChangeToNormalMode = true };
                case 108:
                    var returned = sales.FirstOrDefault(s => s.AuthorizationCode == (string)request["AuthorizationCode"] && (long)request["Amount"] <= s.Amount);
                    if (returned == null)
                        return new ReturnResponse { FunctionCode = 108, ResponseCode = 1, ResponseMessage = "Rechazado", DateTime = now };
                    return new ReturnResponse
                    {
                        FunctionCode = 108, ResponseCode = 0, ResponseMessage = Approved, CommerceCode = CommerceCode, TerminalId = TerminalId,
                        AuthorizationCode = returned.AuthorizationCode, OperationId = ++operation, Success = true, DateTime = now
                    };
                case 110:
                case 111:
                    int employee = (int)request["EmployeeId"];
                    var own = sales.Where(s => s.EmployeeId == employee).ToList();
                    if (command == 110)
                        return new SalesBySellerResponse
                        {
                            FunctionCode = 110, ResponseCode = 0, ResponseMessage = Approved,
                            SaleDetails = own.Select(s => new SellerDetail { Date = s.RealDate, EmployeeId = employee, Ticket = s.Ticket, Amount = s.Amount }).ToList()
                        };
                    return new TipReportResponse
                    {
                        FunctionCode = 111, ResponseCode = 0, ResponseMessage = Approved,
                        TipReport = new List<TipReport> { new TipReport { EmployeeId = employee, Sales = own.Count, Tips = 0 } }
                    };
                case 113:
                    defaultSaleType = (int)request["SaleType"];
                    return new DefaultSaleTypeResponse { FunctionCode = 113, ResponseCode = 0, ResponseMessage = Approved };
                case 114:
                    return new ParameterReportResponse { FunctionCode = 114, ResponseCode = 0, ResponseMessage = Approved, TerminalId = TerminalId, Model = "Stand-in" };
                case 115:
                    return new SimReportResponse { FunctionCode = 115, ResponseCode = 0, ResponseMessage = Approved, Connected = true };
                case 116:
                    return new CancelSaleResponse { FunctionCode = 116, ResponseCode = 0, ResponseMessage = Approved };
                default:
                    return new { FunctionCode = command, ResponseCode = 12, ResponseMessage = "Transaccion no soportada" };
            }
        }

        /// <summary>
        /// Progress messages carry their JSON escaped once more inside JsonSerialized.
        /// </summary>
        static void Progress(Stream port, int code, string text)
        {
            string json = JsonConvert.SerializeObject(new SaleIntermediateMessageResponse { FunctionCode = 112, MessageCode = code, MessageText = text });
            string escaped = JsonConvert.SerializeObject(json);
            escaped = escaped.Substring(1, escaped.Length - 2);
            Thread.Sleep(150);
            Write(port, JsonConvert.SerializeObject(new SignedMessageRequest { JsonSerialized = escaped, Sign = Sign(escaped) }));
        }

        static void Reply(Stream port, object response)
        {
            string json = JsonConvert.SerializeObject(response);
            Thread.Sleep(150);
            Write(port, JsonConvert.SerializeObject(new SignedMessageRequest { JsonSerialized = json, Sign = Sign(json) }));
        }

        static string Sign(string json)
        {
            using (var sha = SHA256.Create())
                return Convert.ToBase64String(sha.ComputeHash(Encoding.UTF8.GetBytes(json)));
        }

        static void Write(Stream port, string message)
        {
            Console.WriteLine("TX " + message);
            byte[] data = Encoding.UTF8.GetBytes(message);
            port.Write(data, 0, data.Length);
            port.Flush();
        }
    }
}
