// Local stand-in for the mail server the programs send their support messages through (SenEmail
// of 001_EasyRefract and 015_PericolositaSismicaBase; their Smtp settings point at this machine).
// It speaks plain SMTP: EHLO/HELO, AUTH (any credentials are taken), MAIL FROM, RCPT TO, DATA,
// RSET, NOOP, QUIT; it offers no TLS. Each message it takes is written, as received, to a new
// .eml file in the mail folder.
//   mono SmtpServer.exe [port [folder]]      (port 2525, folder "posta" beside the program)
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace SmtpServer
{
    /// <summary>
    /// Main reads an optional port and folder, and Start then creates the folder and listens on the
    /// loopback address only. Start gives each connection its own background thread, so sessions
    /// run side by side; those threads do not keep the process alive, which is why Main sleeps
    /// forever. Stopping the returned listener makes the accept loop end. Between commands, Session
    /// keeps the envelope sender and recipients, and writes them as X-Envelope headers ahead of the
    /// dot-unstuffed message body.
    /// </summary>
    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 2525;
            string folder = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "posta");
            Start(port, folder);
            Console.WriteLine("SMTP stand-in listening on 127.0.0.1:" + port + ", mail in " + folder);
            Thread.Sleep(Timeout.Infinite);
        }

        // Serves on 127.0.0.1:port until the listener is stopped.
        public static TcpListener Start(int port, string folder)
        {
            Directory.CreateDirectory(folder);
            var listener = new TcpListener(IPAddress.Loopback, port);
            listener.Start();
            new Thread(() =>
            {
                while (true)
                {
                    TcpClient client;
                    try { client = listener.AcceptTcpClient(); }
                    catch (Exception) { return; }
                    new Thread(() =>
                    {
                        try { using (client) Session(client.GetStream(), folder); }
                        catch (IOException) { } // the client went away
                    }) { IsBackground = true }.Start();
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        private static void Session(NetworkStream stream, string folder)
        {
            var reader = new StreamReader(stream, Encoding.ASCII);
            var writer = new StreamWriter(stream, Encoding.ASCII) { NewLine = "\r\n", AutoFlush = true };
            string from = null;
            var to = new List<string>();
            writer.WriteLine("220 localhost SMTP stand-in");
            string line;
            while ((line = reader.ReadLine()) != null)
            {
                string verb = line.Split(' ')[0].ToUpperInvariant();
                switch (verb)
                {
                    case "EHLO":
                        writer.WriteLine("250-localhost");
                        writer.WriteLine("250 AUTH LOGIN PLAIN");
                        break;
                    case "HELO":
                    case "NOOP":
                        writer.WriteLine("250 OK");
                        break;
                    case "AUTH":
                        string[] parts = line.Split(' ');
                        if (parts.Length > 1 && parts[1].ToUpperInvariant() == "LOGIN")
                        {
                            writer.WriteLine("334 VXNlcm5hbWU6");
                            reader.ReadLine();
                            writer.WriteLine("334 UGFzc3dvcmQ6");
                            reader.ReadLine();
                        }
                        else if (parts.Length < 3)
                        {
                            writer.WriteLine("334 ");
                            reader.ReadLine();
                        }
                        // A real SMTP server checks the credentials and answers 535 when they
                        // fail. Here every AUTH ends in 235, whatever its mechanism or data.
                        writer.WriteLine("235 Authenticated");
                        break;
                    case "MAIL":
                        from = Address(line);
                        to.Clear();
                        writer.WriteLine("250 OK");
                        break;
                    case "RCPT":
                        if (from == null) { writer.WriteLine("503 MAIL first"); break; }
                        to.Add(Address(line));
                        writer.WriteLine("250 OK");
                        break;
                    case "DATA":
                        if (to.Count == 0) { writer.WriteLine("503 RCPT first"); break; }
                        writer.WriteLine("354 End data with <CR><LF>.<CR><LF>");
                        var message = new StringBuilder();
                        while ((line = reader.ReadLine()) != null && line != ".")
                            message.Append(line.StartsWith("..") ? line.Substring(1) : line).Append("\r\n");
                        string file = Path.Combine(folder, DateTime.Now.ToString("yyyyMMdd-HHmmss-") + Guid.NewGuid().ToString("N") + ".eml");
                        File.WriteAllText(file, "X-Envelope-From: " + from + "\r\nX-Envelope-To: " + string.Join(", ", to) + "\r\n" + message, Encoding.ASCII);
                        from = null;
                        to.Clear();
                        writer.WriteLine("250 OK queued");
                        break;
                    case "RSET":
                        from = null;
                        to.Clear();
                        writer.WriteLine("250 OK");
                        break;
                    case "QUIT":
                        writer.WriteLine("221 Bye");
                        return;
                    default:
                        writer.WriteLine("502 Command not implemented");
                        break;
                }
            }
        }

        // The address between < and > of "MAIL FROM:<a@b>" or "RCPT TO:<a@b>".
        private static string Address(string line)
        {
            int start = line.IndexOf('<'), end = line.IndexOf('>');
            return start >= 0 && end > start ? line.Substring(start + 1, end - start - 1) : line.Substring(line.IndexOf(':') + 1).Trim();
        }
    }
}
