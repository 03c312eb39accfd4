// Local stand-in for the licence activation and update server that the licence client
// (RenbeRel.Class_WPActivation) calls at the setting URLGS. It refuses every activation and
// deactivation (403 Forbidden) and answers the update check: no update (204), or the version
// it is started to offer (200 with {"status","version","builddate","url"}).
//   mono LicenseServer.exe [port [version builddate url]]      (port 8731 by default)
using System;
using System.Net;
using System.Text;
using System.Threading;

namespace LicenseServer
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8731;
            string[] offer = args.Length > 3 ? new[] { args[1], args[2], args[3] } : null;
            Start(port, offer);
            Console.WriteLine("Licence stand-in listening on http://127.0.0.1:" + port + "/");
            Thread.Sleep(Timeout.Infinite);
        }

        // Serves on 127.0.0.1:port until the listener is stopped; offer is {version, builddate, url} or null.
        public static HttpListener Start(int port, string[] offer)
        {
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    HttpListenerContext context;
                    try { context = listener.GetContext(); }
                    catch (Exception) { return; }
                    try { Answer(context, offer); }
                    catch (Exception) { } // a request the listener already answered (411 ...)
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        private static void Answer(HttpListenerContext context, string[] offer)
        {
            string path = context.Request.Url.AbsolutePath.TrimEnd('/');
            string body = "";
            int status = 200;
            if (path.EndsWith("/activation") || path.EndsWith("/deactivation"))
                status = 403;
            else if (path.EndsWith("/update"))
            {
                if (offer == null)
                    status = 204;
                else
                    body = "{\"status\":\"update\",\"version\":\"" + offer[0] + "\",\"builddate\":\"" + offer[1] + "\",\"url\":\"" + offer[2] + "\"}";
            }
            byte[] data = Encoding.UTF8.GetBytes(body);
            context.Response.StatusCode = status;
            if (data.Length > 0)
            {
                context.Response.ContentType = "application/json";
                context.Response.ContentLength64 = data.Length;
                context.Response.OutputStream.Write(data, 0, data.Length);
            }
            context.Response.Close();
        }
    }
}
