// Stand-in for a Transbank card terminal (a device, not rebuilt). It sits on one end of a
// pseudo-terminal pair (socat -d -d pty,raw,echo=0 pty,raw,echo=0) and answers each framed request
// (STX command|fields ETX LRC) with ACK, or NAK when the LRC is wrong. A poll (0100) gets the ACK
// alone; a sale (0200) gets the progress messages 78, 79, 82 when asked for them, then an approved
// reply (0210, code 00) with the amount and ticket it was sent and a voucher in 40-column lines.
// Usage: mono TbkTerminal.exe <pty path>
using System;
using System.Globalization;
using System.IO;
using System.Text;
using System.Threading;

namespace TbkTerminal
{
    public static class Program
    {
        const byte Stx = 0x02, Etx = 0x03, Ack = 0x06, Nak = 0x15;

        static int operation;

        public static int Main(string[] args)
        {
            if (args.Length != 1)
            {
                Console.Error.WriteLine("Usage: TbkTerminal <pty path>");
                return 2;
            }
            // Reads and writes go through separate streams: Mono's FileStream on a terminal writes
            // back what it has read when one stream does both.
            using (var input = new FileStream(args[0], FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1))
            using (var port = new FileStream(args[0], FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1))
            {
                Console.WriteLine("Transbank terminal stand-in listening on " + args[0]);
                var frame = new StringBuilder();
                bool inFrame = false, lrcNext = false;
                byte lrc = 0;
                int b;
                while ((b = input.ReadByte()) >= 0)
                {
                    if (lrcNext)
                    {
                        lrcNext = false;
                        bool valid = lrc == (byte)b;
                        Console.WriteLine("RX " + frame + (valid ? " (LRC ok)" : " (LRC wrong)"));
                        Send(port, new[] { valid ? Ack : Nak });
                        if (valid) Answer(port, frame.ToString());
                    }
                    else if (b == Stx)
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
            if (fields[0] != "0200") return;
            string amount = fields[1], ticket = fields[2];
            // The progress-message flag is the last field, whether or not a voucher flag stands before it.
            if (fields.Length > 4 && fields[fields.Length - 2] == "1")
            {
                foreach (var code in new[] { "78", "79", "82" })
                {
                    Thread.Sleep(150);
                    SendFrame(port, "0900|" + code + "|");
                }
            }
            int op = Interlocked.Increment(ref operation);
            DateTime now = DateTime.Now;
            string authorization = (100000 + op).ToString(CultureInfo.InvariantCulture);
            string voucher = Line("COMPROBANTE DE VENTA") + Line("MONTO $" + amount) + Line("TICKET " + ticket) +
                             Line("AUTORIZACION " + authorization) + Line("OPERACION " + op) + Line(now.ToString("dd/MM/yyyy HH:mm:ss"));
            Thread.Sleep(150);
            SendFrame(port, string.Join("|", "0210", "00", "597000000001", "T0000001", ticket, authorization, amount, "6623",
                op.ToString(CultureInfo.InvariantCulture), "DB", now.ToString("ddMMyyyy"), "0", "VI", now.ToString("ddMMyyyy"),
                now.ToString("HHmmss"), voucher, "0", "0", "0", ""));
        }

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
            Send(port, frame);
        }

        static void Send(Stream port, byte[] data)
        {
            port.Write(data, 0, data.Length);
            port.Flush();
        }
    }
}
