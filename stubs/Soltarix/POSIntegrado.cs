// Stand-in for the terminal SDK core (outside code that cannot be had), written from its callers
// (020 Frm_Soltarix and 024 MivaVio). It opens the serial port, sends each request as signed JSON,
// reads the terminal's replies one JSON object at a time and parses them into 022's response types.
using System;
using System.IO.Ports;
using System.Net.Sockets;
using System.Reflection;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Soltarix.POSIntegrado.Exceptions;
using Soltarix.POSIntegrado.POSCommands;
using Soltarix.POSIntegrado.Requests;
using Soltarix.POSIntegrado.Responses;
using Timer = System.Timers.Timer;

namespace Soltarix.POSIntegrado
{
    public sealed class POSIntegrado
    {
        /// <summary>
        /// The terminal acknowledges every request with this object before its reply.
        /// </summary>
        public const string ReceivedMark = "{\"Received\":true}";

        public const string NoResponseMessage = "The POS does not respond";

        public static POSIntegrado Instance { get; } = new POSIntegrado();

        private static readonly JsonSerializerSettings ReadSettings = new JsonSerializerSettings { DateParseHandling = DateParseHandling.None };

        private readonly SerialPort serialPort = new SerialPort();
        private readonly Socket socket = null;
        private readonly StringBuilder pending = new StringBuilder();

        /// <summary>
        /// Started by the caller after a request and stopped when data arrives; when it runs out,
        /// the read under way ends with the no-response timeout.
        /// </summary>
        private readonly Timer timeoutForConnection = new Timer(60000) { AutoReset = false };

        /// <summary>
        /// Its interval is how long a read waits for the terminal's reply; each request sets it.
        /// </summary>
        private readonly Timer timeoutForPosResponse = new Timer(60000) { AutoReset = false };

        private volatile bool connectionTimedOut;
        private int connection;

        private POSIntegrado()
        {
            timeoutForConnection.Elapsed += (sender, e) => connectionTimedOut = true;
        }

        public SerialPort SoltarixSerialPort() => serialPort;

        /// <summary>
        /// Network link to the terminal; no caller opens one, so it stays null.
        /// </summary>
        public Socket SoltarixSocket() => socket;

        public string[] ListPorts() => SerialPort.GetPortNames();

        public Timer GetTimeoutForConnetion() => timeoutForConnection;

        public Timer GetTimeoutForPosResponse() => timeoutForPosResponse;

        public void StartTimerForConnetion()
        {
            connectionTimedOut = false;
            timeoutForConnection.Stop();
            timeoutForConnection.Start();
        }

        public void StopTimerForConnetion() => timeoutForConnection.Stop();

        /// <summary>
        /// Opens the terminal's port. With raiseDataReceived the port's DataReceived event is raised
        /// for incoming data on runtimes whose serial port does not raise it (Mono).
        /// </summary>
        public void UsbConnect(string portName, int baudRate, bool raiseDataReceived = true)
        {
            if (serialPort.IsOpen) serialPort.Close();
            serialPort.PortName = portName;
            serialPort.BaudRate = baudRate;
            serialPort.DataBits = 8;
            serialPort.Parity = Parity.None;
            serialPort.StopBits = StopBits.One;
            serialPort.Handshake = Handshake.None;
            serialPort.Encoding = Encoding.UTF8;
            serialPort.Open();
            serialPort.DiscardInBuffer();
            lock (pending) pending.Clear();
            connectionTimedOut = false;
            int current = Interlocked.Increment(ref connection);
            if (raiseDataReceived && Type.GetType("Mono.Runtime") != null)
                new Thread(() => RaiseDataReceived(current)) { IsBackground = true }.Start();
        }

        public void Sale(long amount, string ticketNumber, bool printOnPos, SaleType saleType, bool sendMessage, int employeeId, int timeout = 60) =>
            Send(new SaleRequest { Command = 100, Amount = amount, TicketNumber = ticketNumber, PrintOnPos = printOnPos, SaleType = (int)saleType, SendMessage = sendMessage, EmployeeId = employeeId, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new SaleException(m, e));

        public void LastVoucher(bool printOnPos, int timeout = 60) =>
            Send(new LastVoucherRequest { Command = 101, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new LastVoucherException(m, e));

        public void Refund(int operationId, bool printOnPos, int timeout = 60) =>
            Send(new RefundRequest { Command = 102, OperationId = operationId, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new RefundException(m, e));

        public void Close(bool printOnPos = false, int timeout = 60) =>
            Send(new CloseRequest { Command = 103, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new CloseException(m, e));

        public void Totals(bool printOnPos, int timeout = 60) =>
            Send(new TotalsRequest { Command = 104, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new TotalsException(m, e));

        public void Details(bool printOnPos, int timeout = 60) =>
            Send(new DetailsRequest { Command = 105, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new DetailsException(m, e));

        public void Poll() =>
            Send(new PollRequest { Command = 106, DateTime = DateTime.Now.ToString() }, 0, (m, e) => new CustomException(m, e));

        public void SetNormalMode() =>
            Send(new SetNormalModeRequest { Command = 107, DateTime = DateTime.Now.ToString() }, 0, (m, e) => new CustomException(m, e));

        public void Return(string authorizationCode, long amount, bool printOnPos, int timeout = 60) =>
            Send(new ReturnRequest { Command = 108, AuthorizationCode = authorizationCode, Amount = amount, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new ReturnException(m, e));

        public void DuplicateOthers(int operationId, bool printOnPos, int timeout = 60) =>
            Send(new DuplicateOthersRequest { Command = 109, OperationId = operationId, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new DuplicateOthersException(m, e));

        public void SalesBySeller(int employeeId, bool printOnPos, int timeout = 60) =>
            Send(new SalesBySellerRequest { Command = 110, EmployeeId = employeeId, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new SalesBySellerException(m, e));

        public void TipReport(int employeeId, bool printOnPos, int timeout = 60) =>
            Send(new TipReportRequest { Command = 111, EmployeeId = employeeId, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new TipReportException(m, e));

        public void DefaultSaleType(SaleType saleType) =>
            Send(new DefaultSaleTypeRequest { Command = 113, SaleType = (int)saleType, DateTime = DateTime.Now.ToString() },
                0, (m, e) => new DefaultSaleTypeException(m, e));

        public void ParameterReport(bool printOnPos, int timeout = 60) =>
            Send(new ParameterReportRequest { Command = 114, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new ParameterReportException(m, e));

        public void SimReport(bool printOnPos, int timeout = 60) =>
            Send(new SimReportRequest { Command = 115, PrintOnPos = printOnPos, DateTime = DateTime.Now.ToString() },
                timeout, (m, e) => new SimReportException(m, e));

        public void CancelSale() =>
            Send(new CancelSaleRequest { Command = 116, DateTime = DateTime.Now.ToString() }, 0, (m, e) => new CancelSaleException(m, e));

        /// <summary>
        /// Reads the terminal's next reply, with the acknowledgements that came before it.
        /// </summary>
        public string ReadData() => UsbReadData();

        /// <summary>
        /// Waits up to the response timer's interval for the next complete reply; the
        /// acknowledgements before it are returned in front of it.
        /// </summary>
        public string UsbReadData()
        {
            var reply = new StringBuilder();
            DateTime deadline = DateTime.UtcNow.AddMilliseconds(timeoutForPosResponse.Interval);
            string message;
            do
            {
                message = NextObject(deadline);
                reply.Append(message);
            } while (message == ReceivedMark);
            return reply.ToString();
        }

        /// <summary>
        /// Parses one reply into the response type of its function code; acknowledgements alone give
        /// null. Progress messages during a sale come as SaleIntermediateMessageResponse (function 112).
        /// </summary>
        public dynamic ProcessData(string data)
        {
            string text = (data ?? "").Replace(ReceivedMark, "").Trim();
            if (text.Length == 0) return null;
            int end = CompleteObjectLength(text, out int start);
            if (end == 0) throw new JsonReaderException("Incomplete reply: " + text);
            var outer = JObject.Parse(text.Substring(start, end - start));
            string json = outer["JsonSerialized"] != null ? (string)outer["JsonSerialized"] : outer.ToString();
            if (json.TrimStart().StartsWith("{\\\"")) json = json.Replace("\\\"", "\"");
            var fields = JsonConvert.DeserializeObject<JObject>(json, ReadSettings);
            if (fields["MessageCode"] != null)
                return JsonConvert.DeserializeObject<SaleIntermediateMessageResponse>(json, ReadSettings);
            Type type;
            switch ((int)fields["FunctionCode"])
            {
                case 100:
                case 101:
                case 109: type = typeof(SaleResponse); break;
                case 102: type = typeof(RefundResponse); break;
                case 103: type = typeof(CloseResponse); break;
                case 104: type = typeof(TotalsResponse); break;
                case 105: type = typeof(DetailsResponse); break;
                case 106: type = typeof(PollResponse); break;
                case 107: type = typeof(SetNormalModeResponse); break;
                case 108: type = typeof(ReturnResponse); break;
                case 110: type = typeof(SalesBySellerResponse); break;
                case 111: type = typeof(TipReportResponse); break;
                case 112: type = typeof(SaleIntermediateMessageResponse); break;
                case 113: type = typeof(DefaultSaleTypeResponse); break;
                case 114: type = typeof(ParameterReportResponse); break;
                case 115: type = typeof(SimReportResponse); break;
                case 116: type = typeof(CancelSaleResponse); break;
                default: return null;
            }
            return JsonConvert.DeserializeObject(json, type, ReadSettings);
        }

        private void Send(object request, int timeout, Func<string, Exception, Exception> error)
        {
            try
            {
                if (timeout > 0) timeoutForPosResponse.Interval = timeout * 1000;
                serialPort.Write(Utils.Instance.SignMessage(request));
            }
            catch (Exception e)
            {
                throw error(e.Message, e);
            }
        }

        private string NextObject(DateTime deadline)
        {
            lock (pending)
            {
                while (true)
                {
                    string text = pending.ToString();
                    int end = CompleteObjectLength(text, out int start);
                    if (end > 0)
                    {
                        pending.Remove(0, end);
                        return text.Substring(start, end - start);
                    }
                    if (connectionTimedOut || DateTime.UtcNow > deadline)
                        throw new TimeoutException(NoResponseMessage + " (no reply within " + timeoutForPosResponse.Interval / 1000 + " s).");
                    if (serialPort.IsOpen && serialPort.BytesToRead > 0)
                        pending.Append(serialPort.ReadExisting());
                    else
                        Thread.Sleep(20);
                }
            }
        }

        /// <summary>
        /// Length up to the end of the first complete JSON object in text, or 0 when none is complete;
        /// start is where that object begins.
        /// </summary>
        private static int CompleteObjectLength(string text, out int start)
        {
            start = text.IndexOf('{');
            if (start < 0) return 0;
            int depth = 0;
            bool inString = false;
            for (int i = start; i < text.Length; i++)
            {
                char c = text[i];
                if (inString)
                {
                    if (c == '\\') i++;
                    else if (c == '"') inString = false;
                }
                else if (c == '"') inString = true;
                else if (c == '{') depth++;
                else if (c == '}' && --depth == 0) return i + 1;
            }
            return 0;
        }

        /// <summary>
        /// Mono's serial port never raises DataReceived, so this raises it while this connection's
        /// port is open, each time more data is waiting than after the last handler run.
        /// </summary>
        private void RaiseDataReceived(int current)
        {
            MethodInfo raise = typeof(SerialPort).GetMethod("OnDataReceived", BindingFlags.NonPublic | BindingFlags.Instance, null, new[] { typeof(SerialDataReceivedEventArgs) }, null);
            ConstructorInfo newArgs = typeof(SerialDataReceivedEventArgs).GetConstructor(BindingFlags.NonPublic | BindingFlags.Instance, null, new[] { typeof(SerialData) }, null);
            if (raise == null || newArgs == null) return;
            int afterRun = 0;
            try
            {
                while (serialPort.IsOpen && current == Volatile.Read(ref connection))
                {
                    int waiting = serialPort.BytesToRead + pending.Length;
                    if (waiting > 0 && waiting != afterRun)
                    {
                        raise.Invoke(serialPort, new[] { newArgs.Invoke(new object[] { SerialData.Chars }) });
                        afterRun = serialPort.IsOpen ? serialPort.BytesToRead + pending.Length : 0;
                    }
                    else
                    {
                        if (waiting == 0) afterRun = 0;
                        Thread.Sleep(50);
                    }
                }
            }
            catch (Exception)
            {
                // The port was closed under the loop; the next UsbConnect starts a new one.
            }
        }
    }
}
