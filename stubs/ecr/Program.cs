// A stand-in for the cash register device: start options and the three ways in (TCP, UDP, serial pty).
// With --cloud-port it also stands in for the cloud's account and device service (dealer login and
// device list, which RemoteCloud asks for); the listed device's relay is this register's TCP way.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace EcrStandIn
{
    public static class Program
    {
        const byte ENQ = 0x05, ACK = 0x06, STX = 0x02, ETX = 0x03, NAK = 0x15;

        static Register reg;
        static Options opt;
        static Encoding enc;
        static bool udpNoAck;
        static string cloudUser = "dealer", cloudPassword = "dealer";

        public static int Main(string[] args)
        {
            opt = new Options();
            string tcpHost = "127.0.0.1", udpHost = "127.0.0.2", serial = null;
            int tcpPort = 9101, udpPort = 0, codePage = 1253, cloudPort = 0;
            try
            {
                for (int i = 0; i < args.Length; i++)
                {
                    string Next() => args[++i];
                    switch (args[i])
                    {
                        case "--keys": opt.Keys = int.Parse(Next()); break;
                        case "--old": opt.Old = true; break;
                        case "--xml": opt.XmlPath = Next(); break;
                        case "--tcp-host": tcpHost = Next(); break;
                        case "--tcp-port": tcpPort = int.Parse(Next()); break;
                        case "--udp-host": udpHost = Next(); break;
                        case "--udp-port": udpPort = int.Parse(Next()); break;
                        case "--serial": serial = Next(); break;
                        case "--regno": opt.RegNo = Next(); break;
                        case "--letters": opt.Letters = Next(); break;
                        case "--encoding": codePage = int.Parse(Next()); break;
                        case "--title-limit": opt.TitleLimit = int.Parse(Next()); break;
                        case "--quiet": opt.Quiet = true; break;
                        case "--udp-no-ack": udpNoAck = true; break;
                        case "--cloud-port": cloudPort = int.Parse(Next()); break;
                        case "--cloud-user": cloudUser = Next(); break;
                        case "--cloud-password": cloudPassword = Next(); break;
                        case "-h":
                        case "--help": Usage(); return 0;
                        default: throw new ArgumentException("unknown option " + args[i]);
                    }
                }
                if (!new[] { 30, 35, 36, 40, 42 }.Contains(opt.Keys)) throw new ArgumentException("--keys takes 30, 35, 36, 40 or 42");
                opt.XmlPath = opt.XmlPath ?? FindXml();
                if (opt.XmlPath == null) throw new ArgumentException("device XML not found; give --xml PATH");
            }
            catch (Exception ex)
            {
                Console.Error.WriteLine("ecr: " + ex.Message);
                Usage();
                return 2;
            }

            enc = Encoding.GetEncoding(codePage);
            reg = new Register(opt);
            Console.WriteLine("ecr stand-in, device XML " + opt.XmlPath);
            Console.WriteLine(reg.Describe());

            if (tcpPort > 0)
            {
                var l = new TcpListener(IPAddress.Parse(tcpHost), tcpPort);
                l.Server.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
                l.Start();
                Console.WriteLine($"TCP {tcpHost}:{tcpPort}");
                Start(() => TcpLoop(l));
            }
            if (udpPort > 0)
            {
                var s = new Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp);
                s.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, true);
                s.Bind(new IPEndPoint(IPAddress.Parse(udpHost), udpPort));
                Console.WriteLine($"UDP {udpHost}:{udpPort}");
                Start(() => UdpLoop(s));
            }
            if (serial != null)
            {
                Console.WriteLine("serial " + serial);
                Start(() => SerialLoop(serial));
            }
            if (cloudPort > 0)
            {
                var h = new HttpListener();
                h.Prefixes.Add($"http://127.0.0.1:{cloudPort}/");
                h.Start();
                Console.WriteLine($"cloud http://127.0.0.1:{cloudPort}/Account/SyncLogin and /api/ecr/SyncGetDevices (user {cloudUser})");
                Start(() => CloudLoop(h, $"{opt.Letters}{opt.RegNo};{tcpHost};{tcpPort}"));
            }
            Console.Out.Flush();
            Thread.Sleep(Timeout.Infinite);
            return 0;
        }

        static void Usage()
        {
            Console.Error.WriteLine("usage: mono ecr.exe [--keys 30|35|36|40|42] [--old] [--xml PATH] [--tcp-port 9101 (0: off)] [--tcp-host 127.0.0.1]\n" +
                                    "                    [--udp-port N] [--udp-host 127.0.0.2] [--serial /tmp/ttyECR0] [--regno N] [--letters XYZ]\n" +
                                    "                    [--encoding 1253] [--title-limit N] [--udp-no-ack] [--quiet]\n" +
                                    "                    [--cloud-port N [--cloud-user dealer] [--cloud-password dealer]]\n" +
                                    "--udp-no-ack: answer a UDP request frame with the reply frame at once, without the ACK first.");
        }

        static string FindXml()
        {
            var starts = new[] { AppDomain.CurrentDomain.BaseDirectory, Environment.CurrentDirectory };
            foreach (var start in starts)
                for (var d = new DirectoryInfo(start); d != null; d = d.Parent)
                    foreach (var name in new[] { "_DNF.xml", "DNF.xml" })
                    {
                        var p = Path.Combine(d.FullName, "XMLEcr", "XML", name);
                        if (File.Exists(p)) return p;
                    }
            return null;
        }

        static void Start(ThreadStart f) => new Thread(f) { IsBackground = true }.Start();

        /// <summary>Answers one request: the reply payload with its two check digits.</summary>
        static byte[] Answer(string via, byte[] req, int offset, int count)
        {
            string request = enc.GetString(req, offset, count);
            string payload;
            lock (reg.Sync) payload = reg.Handle(request);
            if (!opt.Quiet) Console.WriteLine($"{via} > {request}\n{via} < {payload}");
            var p = enc.GetBytes(payload);
            var d = Encoding.ASCII.GetBytes(Check.Digits(p, 0, p.Length));
            return p.Concat(d).ToArray();
        }

        /// <summary>Checks a frame body (request + two digits) and gives the request's length, or -1.</summary>
        static int Verified(byte[] body, int count)
        {
            if (count < 3) return -1;
            int n = count - 2;
            return Check.Digits(body, 0, n) == Encoding.ASCII.GetString(body, n, 2) ? n : -1;
        }

        static byte[] Frame(byte[] replyWithDigits) => new[] { STX }.Concat(replyWithDigits).Concat(new[] { ETX }).ToArray();

        // ---------------------------------------------------------------- TCP: request bytes, one reply
        static void TcpLoop(TcpListener l)
        {
            while (true)
            {
                var c = l.AcceptTcpClient();
                Start(() =>
                {
                    try
                    {
                        using (c)
                        {
                            var s = c.GetStream();
                            var buf = new byte[8192];
                            int n;
                            while ((n = s.Read(buf, 0, buf.Length)) > 0)
                            {
                                var r = Answer("tcp", buf, 0, n);
                                s.Write(r, 0, r.Length);
                            }
                        }
                    }
                    catch (Exception ex) { if (!opt.Quiet) Console.WriteLine("tcp: " + ex.Message); }
                });
            }
        }

        // ---------------------------------------------------------------- UDP: ENQ/ACK, STX..ETX
        static void UdpLoop(Socket s)
        {
            var buf = new byte[8192];
            var last = new Dictionary<string, byte[]>();
            while (true)
            {
                EndPoint from = new IPEndPoint(IPAddress.Any, 0);
                int n;
                try { n = s.ReceiveFrom(buf, ref from); }
                catch (SocketException) { continue; }
                if (n == 0) continue;
                try
                {
                    if (buf[0] == ENQ && n == 1)
                        s.SendTo(new[] { ACK }, from);
                    else if (buf[0] == STX && buf[n - 1] == ETX)
                    {
                        var body = buf.Skip(1).Take(n - 2).ToArray();
                        int len = Verified(body, body.Length);
                        if (len < 0) { s.SendTo(new[] { NAK }, from); if (!opt.Quiet) Console.WriteLine("udp: bad check digits, NAK"); continue; }
                        if (!udpNoAck) s.SendTo(new[] { ACK }, from);
                        var f = Frame(Answer("udp", body, 0, len));
                        last[from.ToString()] = f;
                        s.SendTo(f, from);
                    }
                    else if (buf[0] == NAK && n == 1 && last.TryGetValue(from.ToString(), out var again))
                        s.SendTo(again, from);
                    // ACK after a reply: nothing to do
                }
                catch (Exception ex) { if (!opt.Quiet) Console.WriteLine("udp: " + ex.Message); }
            }
        }

        // ---------------------------------------------------------------- cloud: dealer login, device list
        /// <summary>POST /Account/SyncLogin takes {"Username","password"} and answers the session id
        /// (401 when wrong); POST /api/ecr/SyncGetDevices takes "session|" and answers
        /// "00|serial;relay address;relay port", or "01" for an unknown session.</summary>
        static void CloudLoop(HttpListener h, string device)
        {
            const string session = "dealer-session-1";
            while (true)
            {
                var ctx = h.GetContext();
                string body;
                using (var r = new StreamReader(ctx.Request.InputStream)) body = r.ReadToEnd();
                string answer = null;
                var path = ctx.Request.Url.AbsolutePath;
                if (path.EndsWith("/SyncLogin"))
                {
                    string Field(string name) => System.Text.RegularExpressions.Regex.Match(body, "\"" + name + "\"\\s*:\\s*\"([^\"]*)\"").Groups[1].Value;
                    if (Field("Username") == cloudUser && Field("password") == cloudPassword) answer = "\"" + session + "\"";
                    else ctx.Response.StatusCode = 401;
                }
                else if (path.EndsWith("/SyncGetDevices"))
                    answer = body.Split('|')[0] == session ? "00|" + device : "01";
                else ctx.Response.StatusCode = 404;
                if (!opt.Quiet) Console.WriteLine($"cloud > {path} {body}\ncloud < {ctx.Response.StatusCode} {answer}");
                var b = Encoding.UTF8.GetBytes(answer ?? "");
                ctx.Response.OutputStream.Write(b, 0, b.Length);
                ctx.Response.Close();
            }
        }

        // ---------------------------------------------------------------- serial: the UDP framing over a pty
        static void SerialLoop(string path)
        {
            while (true)
            {
                try
                {
                    using (var fs = new FileStream(path, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1))
                    {
                        var frame = new List<byte>();
                        bool inFrame = false;
                        byte[] last = null;
                        var one = new byte[256];
                        while (true)
                        {
                            int n = fs.Read(one, 0, one.Length);
                            if (n <= 0) { Thread.Sleep(50); continue; }
                            for (int i = 0; i < n; i++)
                            {
                                byte b = one[i];
                                if (inFrame)
                                {
                                    if (b == ETX)
                                    {
                                        inFrame = false;
                                        var body = frame.ToArray();
                                        int len = Verified(body, body.Length);
                                        if (len < 0)
                                        {
                                            Write(fs, NAK);
                                            if (!opt.Quiet) Console.WriteLine("serial: bad check digits, NAK");
                                            continue;
                                        }
                                        Write(fs, ACK);
                                        last = Frame(Answer("serial", body, 0, len));
                                        Write(fs, last);
                                    }
                                    else frame.Add(b);
                                }
                                else if (b == STX) { inFrame = true; frame.Clear(); }
                                else if (b == ENQ) Write(fs, ACK);
                                else if (b == NAK && last != null) Write(fs, last);
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    if (!opt.Quiet) Console.WriteLine("serial: " + ex.Message + " (retrying)");
                    Thread.Sleep(1000);
                }
            }
        }

        static void Write(FileStream fs, params byte[] b)
        {
            fs.Write(b, 0, b.Length);
            fs.Flush();
        }
    }
}
