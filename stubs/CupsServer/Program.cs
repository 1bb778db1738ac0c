// Stand-in for the CUPS print server. Off Windows, System.Drawing printing (PrintDocument, PrinterSettings) knows only
// the printers of a CUPS server (libcups, which finds this one through CUPS_SERVER=127.0.0.1:<port>). A printer is a
// device, so the stand-in offers the printers named on its command line and appends each job's document (PostScript
// as Mono draws it) to $PRINTER_SPOOL_DIR/<printer name>.prn (/tmp when the variable is unset), as stubs/win32 does
// for raw printing. Usage: CupsServer --port N --printer NAME [--printer NAME ...]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

/// <summary>
/// Answers every IPP request with status successful-ok, even for an unknown printer or an operation
/// it does not handle, where CUPS replies with an error status; the PPD, printer attributes and job
/// states are fixed values.
/// </summary>
static class Program
{
    static readonly List<string> printers = new List<string>();
    static readonly Dictionary<int, string> jobs = new Dictionary<int, string>();
    static int port, lastJob;

    static void Main(string[] args)
    {
        for (int i = 0; i + 1 < args.Length; i += 2)
            if (args[i] == "--port") port = int.Parse(args[i + 1]);
            else if (args[i] == "--printer") printers.Add(args[i + 1]);
        var listener = new TcpListener(IPAddress.Loopback, port);
        listener.Start();
        Console.WriteLine("listening on 127.0.0.1:" + port + " printers: " + string.Join(", ", printers));
        while (true)
        {
            var client = listener.AcceptTcpClient();
            new Thread(() => Serve(client)) { IsBackground = true }.Start();
        }
    }

    // One HTTP connection: IPP requests (POST) and the printers' PPD files (GET), until the client closes it.
    static void Serve(TcpClient client)
    {
        using (client)
        using (var stream = client.GetStream())
            try
            {
                while (true)
                {
                    var line = ReadLine(stream);
                    if (string.IsNullOrEmpty(line)) return;
                    var headers = new Dictionary<string, string>(StringComparer.OrdinalIgnoreCase);
                    for (var h = ReadLine(stream); !string.IsNullOrEmpty(h); h = ReadLine(stream))
                        headers[h.Substring(0, h.IndexOf(':'))] = h.Substring(h.IndexOf(':') + 1).Trim();
                    if (headers.TryGetValue("Expect", out var expect) && expect.StartsWith("100"))
                        Write(stream, Encoding.ASCII.GetBytes("HTTP/1.1 100 Continue\r\n\r\n"));
                    var body = ReadBody(stream, headers);
                    var parts = line.Split(' ');
                    // Any GET path ending in .ppd gets the same PPD, whatever printer it names,
                    // unlike CUPS, which serves each queue its own.
                    if (parts[0] == "GET" && parts[1].EndsWith(".ppd"))
                        Reply(stream, "application/vnd.cups-ppd", Encoding.ASCII.GetBytes(Ppd));
                    else if (parts[0] == "POST")
                        Reply(stream, "application/ipp", Ipp(body));
                    else
                        Write(stream, Encoding.ASCII.GetBytes("HTTP/1.1 404 Not Found\r\nContent-Length: 0\r\n\r\n"));
                }
            }
            catch (IOException) { }
    }

    // Answers one IPP request: the printers (CUPS-Get-Default, CUPS-Get-Printers, Get-Printer-Attributes) and their
    // jobs (Print-Job, Create-Job + Send-Document), whose documents go to the printer's spool file.
    static byte[] Ipp(byte[] request)
    {
        int op = request[2] << 8 | request[3], id = request[4] << 24 | request[5] << 16 | request[6] << 8 | request[7];
        var attributes = new Dictionary<string, string>();
        int p = 8;
        string name = null;
        while (p < request.Length && request[p] != 3)
        {
            if (request[p] < 0x10) { p++; continue; }
            int tag = request[p], nameLength = request[p + 1] << 8 | request[p + 2];
            var attribute = Encoding.UTF8.GetString(request, p + 3, nameLength);
            p += 3 + nameLength;
            int valueLength = request[p] << 8 | request[p + 1];
            if (nameLength > 0) name = attribute;
            if (tag >= 0x40 && !attributes.ContainsKey(name)) attributes[name] = Encoding.UTF8.GetString(request, p + 2, valueLength);
            else if (tag == 0x21 && valueLength == 4 && !attributes.ContainsKey(name))
                attributes[name] = (request[p + 2] << 24 | request[p + 3] << 16 | request[p + 4] << 8 | request[p + 5]).ToString();
            p += 2 + valueLength;
        }
        var document = request.Skip(p + 1).ToArray();
        var printer = attributes.TryGetValue("printer-uri", out var uri) ? printers.FirstOrDefault(n => uri.EndsWith("/" + n)) : null;
        var answer = new MemoryStream();
        answer.Write(new byte[] { 2, 0, 0, 0, (byte)(id >> 24), (byte)(id >> 16), (byte)(id >> 8), (byte)id }, 0, 8);
        answer.WriteByte(1);
        Attribute(answer, 0x47, "attributes-charset", "utf-8");
        Attribute(answer, 0x48, "attributes-natural-language", "en");
        switch (op)
        {
            case 0x4001:
                if (printers.Count > 0) Printer(answer, printers[0]);
                break;
            case 0x4002:
                foreach (var n in printers) Printer(answer, n);
                break;
            case 0x000B:
                if (printer != null) Printer(answer, printer);
                break;
            case 0x0002:
            case 0x0005:
            case 0x0006:
                int job;
                lock (jobs)
                {
                    // The last-document attribute is not read: every Send-Document is spooled and
                    // answered at once, whereas CUPS holds a job open until the document flagged
                    // last arrives.
                    if (op == 0x0006) { job = int.Parse(attributes["job-id"]); printer = jobs[job]; }
                    else jobs[job = ++lastJob] = printer;
                }
                if (op != 0x0005) Spool(printer, document);
                answer.WriteByte(2);
                Attribute(answer, 0x45, "job-uri", "ipp://127.0.0.1:" + port + "/jobs/" + job);
                Attribute(answer, 0x21, "job-id", job);
                // A Print-Job or Send-Document job is reported completed (9) at once and a
                // Create-Job job pending (3), while CUPS reports a job as pending or processing
                // until its filters and backend finish.
                Attribute(answer, 0x23, "job-state", op == 0x0005 ? 3 : 9);
                break;
        }
        answer.WriteByte(3);
        return answer.ToArray();
    }

    static void Printer(Stream answer, string name)
    {
        answer.WriteByte(4);
        Attribute(answer, 0x42, "printer-name", name);
        Attribute(answer, 0x45, "printer-uri-supported", "ipp://127.0.0.1:" + port + "/printers/" + name);
        Attribute(answer, 0x45, "device-uri", "file:///dev/null");
        Attribute(answer, 0x41, "printer-info", name);
        Attribute(answer, 0x41, "printer-location", "");
        Attribute(answer, 0x41, "printer-make-and-model", "Spool");
        // printer-state is always idle (3) and the printer always accepts jobs, whereas CUPS
        // reports each queue's live state.
        Attribute(answer, 0x23, "printer-state", 3);
        Attribute(answer, 0x21, "printer-type", 0);
        Attribute(answer, 0x22, "printer-is-accepting-jobs", 1);
        Attribute(answer, 0x44, "document-format-supported", "application/postscript");
    }

    static void Attribute(Stream answer, int tag, string name, object value)
    {
        var n = Encoding.UTF8.GetBytes(name);
        byte[] v = value is int i
            ? (tag == 0x22 ? new[] { (byte)i } : new[] { (byte)(i >> 24), (byte)(i >> 16), (byte)(i >> 8), (byte)i })
            : Encoding.UTF8.GetBytes((string)value);
        answer.WriteByte((byte)tag);
        answer.Write(new[] { (byte)(n.Length >> 8), (byte)n.Length }, 0, 2);
        answer.Write(n, 0, n.Length);
        answer.Write(new[] { (byte)(v.Length >> 8), (byte)v.Length }, 0, 2);
        answer.Write(v, 0, v.Length);
    }

    static void Spool(string printer, byte[] document)
    {
        var folder = Environment.GetEnvironmentVariable("PRINTER_SPOOL_DIR");
        using (var file = new FileStream(Path.Combine(string.IsNullOrEmpty(folder) ? "/tmp" : folder, printer + ".prn"), FileMode.Append))
            file.Write(document, 0, document.Length);
    }

    static byte[] ReadBody(Stream stream, Dictionary<string, string> headers)
    {
        var body = new MemoryStream();
        if (headers.TryGetValue("Transfer-Encoding", out var coding) && coding.Contains("chunked"))
            for (int size; (size = Convert.ToInt32(ReadLine(stream).Split(';')[0].Trim(), 16)) > 0; ReadLine(stream))
                body.Write(ReadExactly(stream, size), 0, size);
        else if (headers.TryGetValue("Content-Length", out var length))
            body.Write(ReadExactly(stream, int.Parse(length)), 0, int.Parse(length));
        if (coding != null && coding.Contains("chunked")) ReadLine(stream);
        return body.ToArray();
    }

    static byte[] ReadExactly(Stream stream, int size)
    {
        var buffer = new byte[size];
        for (int read = 0, n; read < size; read += n)
            if ((n = stream.Read(buffer, read, size - read)) == 0) throw new IOException("closed");
        return buffer;
    }

    static string ReadLine(Stream stream)
    {
        var line = new StringBuilder();
        for (int b; (b = stream.ReadByte()) != '\n';)
        {
            if (b < 0) return line.Length == 0 ? null : line.ToString();
            if (b != '\r') line.Append((char)b);
        }
        return line.ToString();
    }

    static void Reply(Stream stream, string type, byte[] body)
    {
        Write(stream, Encoding.ASCII.GetBytes("HTTP/1.1 200 OK\r\nContent-Type: " + type + "\r\nContent-Length: " + body.Length + "\r\n\r\n"));
        Write(stream, body);
    }

    static void Write(Stream stream, byte[] bytes) { stream.Write(bytes, 0, bytes.Length); stream.Flush(); }

    // The printers' description: a PostScript printer with A4 and Letter paper.
    const string Ppd = "*PPD-Adobe: \"4.3\"\n*FormatVersion: \"4.3\"\n*FileVersion: \"1.0\"\n*LanguageVersion: English\n" +
        "*LanguageEncoding: ISOLatin1\n*PCFileName: \"SPOOL.PPD\"\n*Manufacturer: \"Spool\"\n*Product: \"(Spool)\"\n" +
        "*ModelName: \"Spool\"\n*ShortNickName: \"Spool\"\n*NickName: \"Spool\"\n*PSVersion: \"(3010.000) 0\"\n*ColorDevice: False\n" +
        "*DefaultColorSpace: Gray\n*DefaultResolution: 300dpi\n*OpenUI *PageSize/Media Size: PickOne\n*OrderDependency: 10 AnySetup *PageSize\n" +
        "*DefaultPageSize: A4\n*PageSize A4/A4: \"<</PageSize[595 842]>>setpagedevice\"\n*PageSize Letter/Letter: \"<</PageSize[612 792]>>setpagedevice\"\n" +
        "*CloseUI: *PageSize\n*DefaultImageableArea: A4\n*ImageableArea A4/A4: \"0 0 595 842\"\n*ImageableArea Letter/Letter: \"0 0 612 792\"\n" +
        "*DefaultPaperDimension: A4\n*PaperDimension A4/A4: \"595 842\"\n*PaperDimension Letter/Letter: \"612 792\"\n";
}
