// Stand-in for a Transbank card terminal (a device, not rebuilt). It sits on one end of a
// pseudo-terminal pair (socat -d -d pty,raw,echo=0 pty,raw,echo=0) and answers each framed request
// (STX command|fields ETX LRC) with ACK, or NAK when the LRC is wrong. A poll (0100) and the change
// to normal mode (0300) get the ACK alone; a sale (0200) gets the progress messages 78, 79, 82 when
// asked for them, then an approved reply (0210, code 00) with the amount and ticket it was sent. As the
// device, it sends the next frame only once the program has acknowledged the one before (ACK), or after
// a second without it, and the first progress message after the card is read; it sends nothing more of a
// sale once the program has closed its end (given as the second argument; a closed COM port drops what
// arrives) or sent a new request, so no reply outlives its sale. A POS Integrado sale
// (0200|amount|ticket|||flag|) is answered in its layout (instalments after the amount, operation
// number as field 10, then card, dates, employee and tip); a self-service one (0200|amount|ticket|
// voucher flag|flag|) in the self-service layout, with a voucher in 40-column lines as field 15. The
// other requests are answered from the sales it approved since the last close: the last sale
// (0250 -> 0260, the sale's reply again, or code 11 when there is none),
// the void of an operation number (1200 -> 1210: 00, or 04 when voided before, 05 when unknown),
// totals (0700 -> 0710: count and amount of the sales not voided), their detail (0260 -> 0261: count,
// amount and one voucher line a sale), the close (0500 -> 0510, which clears them) and the key load
// (0800 -> 0810). Each request gets one reply frame at most. With TBK_PAUSA=<ms> in its environment, a
// reply frame longer than 40 characters is sent in two halves that many milliseconds apart, as a long
// reply can reach the program in two reads.
// Usage: mono TbkTerminal.exe <pty path> [<the program's pty path>]
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;

namespace TbkTerminal
{
    public static class Program
    {
        const byte Stx = 0x02, Etx = 0x03, Ack = 0x06, Nak = 0x15;

        const string Commerce = "597000000001", Terminal = "T0000001";

        static int operation;

        // The two ends of the pair (programEnd null: taken as always open), and a new request's STX met while a sale waited.
        static string deviceEnd, programEnd;
        static bool restart;

        static readonly BlockingCollection<int> received = new BlockingCollection<int>();

        // The replies of the sales approved since the last close with their operation numbers, and the voided ones.
        static readonly List<(string Op, string[] Reply)> sales = new List<(string Op, string[] Reply)>();
        static readonly HashSet<string> voided = new HashSet<string>();

        static readonly int pause = int.TryParse(Environment.GetEnvironmentVariable("TBK_PAUSA"), out int ms) ? ms : 0;

        public static int Main(string[] args)
        {
            if (args.Length < 1 || args.Length > 2)
            {
                Console.Error.WriteLine("Usage: TbkTerminal <pty path> [<the program's pty path>]");
                return 2;
            }
            deviceEnd = Target(args[0]);
            programEnd = args.Length == 2 ? Target(args[1]) : null;
            // Reads and writes go through separate streams: Mono's FileStream on a terminal writes
            // back what it has read when one stream does both.
            using (var input = new FileStream(args[0], FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1))
            using (var port = new FileStream(args[0], FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1))
            {
                Console.WriteLine("Transbank terminal stand-in listening on " + args[0]);
                // The bytes read, also while a reply waits for the program's acknowledgement.
                new Thread(() =>
                {
                    int read;
                    while ((read = input.ReadByte()) >= 0) received.Add(read);
                    received.CompleteAdding();
                }) { IsBackground = true }.Start();
                var frame = new StringBuilder();
                bool inFrame = false, lrcNext = false;
                byte lrc = 0;
                foreach (int read in received.GetConsumingEnumerable())
                {
                    int b = read;
                    if (lrcNext)
                    {
                        lrcNext = false;
                        bool valid = lrc == (byte)b;
                        Console.WriteLine("RX " + frame + (valid ? " (LRC ok)" : " (LRC wrong)"));
                        // A request left by a program that has closed its end since (while the stand-in was not running) is dropped.
                        if (!Open()) continue;
                        Send(port, new[] { valid ? Ack : Nak });
                        if (valid) Answer(port, frame.ToString());
                        if (!restart) continue;
                        // The new request's STX, which the sale's wait took.
                        restart = false;
                        b = Stx;
                    }
                    if (b == Stx)
                    {
                        inFrame = true;
                        frame.Clear();
                        lrc = 0;
                    }
                    else if (inFrame)
                    {
                        lrc ^= (byte)b;
                        if (b == Etx)
                        {
                            inFrame = false;
                            lrcNext = true;
                        }
                        else frame.Append((char)b);
                    }
                }
            }
            return 0;
        }

        static void Answer(Stream port, string request)
        {
            string[] fields = request.Split('|');
            var open = sales.Where(sale => !voided.Contains(sale.Op)).ToList();
            switch (fields[0])
            {
                case "0200":
                    break;
                case "0250":
                    SendFrame(port, sales.Count == 0 ? Join("0260", "11", Commerce, Terminal) : Join(new[] { "0260" }.Concat(sales.Last().Reply.Skip(1)).ToArray()));
                    return;
                case "1200":
                    string[] sold = sales.FirstOrDefault(sale => sale.Op == fields[1].Trim()).Reply;
                    string code = sold == null ? "05" : voided.Contains(fields[1].Trim()) ? "04" : "00";
                    if (code == "00") voided.Add(fields[1].Trim());
                    SendFrame(port, Join("1210", code, Commerce, Terminal, sold == null ? "" : sold[5], fields[1].Trim()));
                    return;
                case "0700":
                    SendFrame(port, Join("0710", "00", open.Count.ToString(), open.Sum(sale => long.Parse(sale.Reply[6])).ToString()));
                    return;
                case "0260":
                    string detail = Line("DETALLE DE VENTAS") + string.Concat(open.Select(sale => Line("OP " + sale.Op + " AUT " + sale.Reply[5] + " $" + sale.Reply[6])));
                    SendFrame(port, Join("0261", "00", Commerce, Terminal, open.Count.ToString(), open.Sum(sale => long.Parse(sale.Reply[6])).ToString(), detail));
                    return;
                case "0500":
                    sales.Clear();
                    voided.Clear();
                    SendFrame(port, Join("0510", "00", Commerce, Terminal));
                    return;
                case "0800":
                    SendFrame(port, Join("0810", "00", Commerce, Terminal));
                    return;
                default:
                    return;
            }
            string amount = fields[1], ticket = fields[2];
            // The progress-message flag is the last field, whether or not a voucher flag stands before it.
            if (fields.Length > 4 && fields[fields.Length - 2] == "1")
            {
                // The card is read in the second before the first message, so the program takes the ACK before it on its own.
                if (!Acknowledged()) return;
                foreach (var code in new[] { "78", "79", "82" })
                {
                    SendFrame(port, "0900|" + code + "|");
                    if (!Acknowledged()) return;
                }
            }
            int op = Interlocked.Increment(ref operation);
            DateTime now = DateTime.Now;
            string authorization = (100000 + op).ToString(CultureInfo.InvariantCulture);
            string voucher = Line("COMPROBANTE DE VENTA") + Line("MONTO $" + amount) + Line("TICKET " + ticket) +
                             Line("AUTORIZACION " + authorization) + Line("OPERACION " + op) + Line(now.ToString("dd/MM/yyyy HH:mm:ss"));
            string number = op.ToString(CultureInfo.InvariantCulture), date = now.ToString("ddMMyyyy"), time = now.ToString("HHmmss");
            Thread.Sleep(150);
            string[] reply = fields[3] == ""
                ? new[] { "0210", "00", Commerce, Terminal, ticket, authorization, amount, "0", "", "6623", number, "DB", date, "0", "VI", date, time, "0", "0", "" }
                : new[] { "0210", "00", Commerce, Terminal, ticket, authorization, amount, "6623", number, "DB", date, "0", "VI", date, time, voucher, "0", "0", "0", "" };
            sales.Add((number, reply));
            SendFrame(port, Join(reply));
        }

        // Until the program's ACK (its NAK or another byte is passed over), or a second without one: false when the
        // program closes its end meanwhile, or starts a new request (read next), which ends the sale.
        static bool Acknowledged()
        {
            for (int i = 0; i < 10; i++)
            {
                if (!received.TryTake(out int b, 100)) { if (!Open()) return false; }
                else if (b == Ack) return true;
                else if (b == Stx)
                {
                    restart = true;
                    return false;
                }
            }
            return true;
        }

        // Whether a process holds the program's end of the pair open (/proc/<pid>/fd): one that does not hold this end
        // too, as socat does.
        static bool Open()
        {
            return programEnd == null || Directory.GetDirectories("/proc").Any(process =>
            {
                try
                {
                    var held = Directory.GetFileSystemEntries(process + "/fd").Select(Target).ToList();
                    return held.Contains(programEnd) && !held.Contains(deviceEnd);
                }
                catch (Exception) { return false; }
            });
        }

        [DllImport("libc")]
        static extern long readlink(string path, byte[] buffer, long size);

        // Where a link points (socat's link the pseudo-terminal, a descriptor its file), or the path itself.
        static string Target(string path)
        {
            var buffer = new byte[4096];
            long length = readlink(path, buffer, buffer.Length);
            return length < 0 ? path : Encoding.UTF8.GetString(buffer, 0, (int)length);
        }

        static string Join(params string[] fields) => string.Join("|", fields);

        static string Line(string text) => text.PadRight(40).Substring(0, 40);

        static void SendFrame(Stream port, string content)
        {
            byte[] body = Encoding.ASCII.GetBytes(content + (char)Etx);
            byte lrc = 0;
            foreach (byte b in body) lrc ^= b;
            var frame = new byte[body.Length + 2];
            frame[0] = Stx;
            body.CopyTo(frame, 1);
            frame[frame.Length - 1] = lrc;
            Console.WriteLine("TX " + content);
            if (pause > 0 && content.Length > 40)
            {
                Send(port, frame.Take(frame.Length / 2).ToArray());
                Thread.Sleep(pause);
                Send(port, frame.Skip(frame.Length / 2).ToArray());
            }
            else Send(port, frame);
        }

        static void Send(Stream port, byte[] data)
        {
            port.Write(data, 0, data.Length);
            port.Flush();
        }
    }
}
