// Stands in for the mail server that frmError's e-mail report goes to: a small SMTP server on 127.0.0.1
// that stores each message it receives as a file. Usage: SmtpServer.exe <folder> [port, default 25]
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

static class SmtpServer
{
    static readonly Encoding Octets = Encoding.GetEncoding(28591);
    static int count;

    static void Main(string[] args)
    {
        string folder = Path.GetFullPath(args.Length > 0 ? args[0] : "mail");
        int port = args.Length > 1 ? int.Parse(args[1]) : 25;
        Directory.CreateDirectory(folder);
        var listener = new TcpListener(IPAddress.Loopback, port);
        listener.Start();
        Console.WriteLine("SMTP server on 127.0.0.1:" + port + ", messages to " + folder);
        while (true)
        {
            TcpClient client = listener.AcceptTcpClient();
            new Thread(() => Serve(client, folder)) { IsBackground = true }.Start();
        }
    }

    static void Serve(TcpClient client, string folder)
    {
        using (client)
        using (NetworkStream stream = client.GetStream())
        {
            var r = new StreamReader(stream, Octets);
            var w = new StreamWriter(stream, Octets) { NewLine = "\r\n", AutoFlush = true };
            w.WriteLine("220 localhost SMTP ready");
            string from = null, line;
            var to = new List<string>();
            while ((line = r.ReadLine()) != null)
            {
                string verb = line.Split(' ')[0].ToUpperInvariant(), arg = line.Contains(":") ? line.Substring(line.IndexOf(':') + 1).Trim() : "";
                if (verb == "EHLO" || verb == "HELO") w.WriteLine("250 localhost");
                else if (verb == "MAIL") { from = arg; to.Clear(); w.WriteLine("250 OK"); }
                else if (verb == "RCPT") { if (from == null) w.WriteLine("503 MAIL first"); else { to.Add(arg); w.WriteLine("250 OK"); } }
                else if (verb == "DATA" && to.Count == 0) w.WriteLine("503 RCPT first");
                else if (verb == "DATA")
                {
                    w.WriteLine("354 End data with <CR><LF>.<CR><LF>");
                    var msg = new StringBuilder();
                    while ((line = r.ReadLine()) != null && line != ".")
                        msg.Append(line.StartsWith(".") ? line.Substring(1) : line).Append("\r\n");
                    string file = Path.Combine(folder, DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") + "-" + Interlocked.Increment(ref count) + ".eml");
                    File.WriteAllText(file, "X-Envelope-From: " + from + "\r\nX-Envelope-To: " + string.Join(", ", to) + "\r\n" + msg, Octets);
                    Console.WriteLine("stored " + file);
                    from = null; to.Clear();
                    w.WriteLine("250 OK stored");
                }
                else if (verb == "RSET") { from = null; to.Clear(); w.WriteLine("250 OK"); }
                else if (verb == "NOOP") w.WriteLine("250 OK");
                else if (verb == "QUIT") { w.WriteLine("221 Bye"); return; }
                else w.WriteLine("502 Command not implemented");
            }
        }
    }
}
