// Local stand-in for the online geocoding service that the site map library (006/007_Localizzazione,
// proxy net.virtualearth.dev.GeocodeService, setting Localizzazione_net_virtualearth_dev_GeocodeService)
// and 016's address lookup (GET /geocode?address=..., setting GeocodeUrl) call. It looks places up
// in a gazetteer file of "name;latitude;longitude" lines: a place matches when each part of the
// query (split at ';' and ',') is found in its name, shortest names first. A SOAP Geocode call gets
// the matching places as its results, or a SOAP fault when none matches (or the query is empty);
// GET /geocode answers "latitude,longitude" of the first match, or 404.
//   mono GeocodingServer.exe [port [gazetteer]]      (port 8093, gazetteer.txt beside the program)
using System;
using System.IO;
using System.Linq;
using System.Net;
using System.Security;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace GeocodingServer
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8093;
            string file = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "gazetteer.txt");
            Start(port, file);
            Console.WriteLine("Geocoding stand-in listening on http://127.0.0.1:" + port + "/");
            Thread.Sleep(Timeout.Infinite);
        }

        // Serves on 127.0.0.1:port until the listener is stopped.
        public static HttpListener Start(int port, string gazetteer)
        {
            string[][] places = File.ReadAllLines(gazetteer).Where(l => l.Trim().Length > 0)
                .Select(l => l.Split(';')).ToArray();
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
                    try { Answer(context, places); }
                    catch (Exception) { } // a request the listener already answered
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        private static string[][] Find(string[][] places, string query)
        {
            string[] parts = (query ?? "").ToLowerInvariant().Split(';', ',').Select(p => p.Trim())
                .Where(p => p.Length > 0).ToArray();
            if (parts.Length == 0) return new string[0][];
            return places.Where(p => parts.All(q => p[0].ToLowerInvariant().Contains(q)))
                .OrderBy(p => p[0].Length).ToArray();
        }

        private static void Answer(HttpListenerContext context, string[][] places)
        {
            var request = context.Request;
            string type = "text/xml; charset=utf-8", body;
            int status = 200;
            if (request.HttpMethod == "GET" && request.Url.AbsolutePath.TrimEnd('/').EndsWith("/geocode"))
            {
                string[][] found = Find(places, request.QueryString["address"]);
                type = "text/plain";
                if (found.Length == 0) { status = 404; body = ""; }
                else body = found[0][1].Trim() + "," + found[0][2].Trim();
            }
            else
            {
                XElement envelope = XElement.Load(request.InputStream);
                XElement query = envelope.Descendants().FirstOrDefault(e => e.Name.LocalName == "Query");
                string text = query == null ? "" : query.Value;
                string[][] found = Find(places, text);
                if (found.Length == 0)
                {
                    status = 500;
                    body = Envelope("<s:Fault><faultcode>s:Client</faultcode><faultstring>"
                        + SecurityElement.Escape("No place found for '" + text + "'") + "</faultstring></s:Fault>");
                }
                else
                {
                    var results = new StringBuilder();
                    foreach (string[] p in found)
                        results.Append("<c:GeocodeResult><c:DisplayName>" + SecurityElement.Escape(p[0]) + "</c:DisplayName><c:Locations>"
                            + "<c:GeocodeLocation><c:Latitude>" + p[1].Trim() + "</c:Latitude><c:Longitude>" + p[2].Trim()
                            + "</c:Longitude></c:GeocodeLocation></c:Locations></c:GeocodeResult>");
                    body = Envelope("<GeocodeResponse xmlns=\"http://dev.virtualearth.net/webservices/v1/geocode/contracts\">"
                        + "<GeocodeResult xmlns:c=\"http://dev.virtualearth.net/webservices/v1/common\" xmlns:g=\"http://dev.virtualearth.net/webservices/v1/geocode\">"
                        + "<c:ResponseSummary><c:StatusCode>Success</c:StatusCode></c:ResponseSummary>"
                        + "<g:Results>" + results + "</g:Results></GeocodeResult></GeocodeResponse>");
                }
            }
            byte[] data = Encoding.UTF8.GetBytes(body);
            context.Response.StatusCode = status;
            context.Response.ContentType = type;
            context.Response.ContentLength64 = data.Length;
            context.Response.OutputStream.Write(data, 0, data.Length);
            context.Response.Close();
        }

        private static string Envelope(string content)
        {
            return "<?xml version=\"1.0\" encoding=\"utf-8\"?><s:Envelope xmlns:s=\"http://schemas.xmlsoap.org/soap/envelope/\"><s:Body>"
                + content + "</s:Body></s:Envelope>";
        }
    }
}
