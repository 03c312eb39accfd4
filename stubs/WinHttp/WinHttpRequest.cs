// Stand-in for the Windows COM object WinHttp.WinHttpRequest, which Mono lacks: the members the
// licence client calls, doing a real synchronous HTTP request with HttpWebRequest. The ProgId
// lets CreateObject("WinHttp.WinHttpRequest.5.1") make it too.
using System;
using System.IO;
using System.Net;
using System.Runtime.InteropServices;
using System.Text;

namespace WinHttp
{
    [ProgId("WinHttp.WinHttpRequest.5.1")]
    public class WinHttpRequest
    {
        private HttpWebRequest request;

        public int Status { get; private set; }
        public string ResponseText { get; private set; }

        public void Open(string Method, string Url, object Async = null)
        {
            request = (HttpWebRequest)WebRequest.Create(Url);
            request.Method = Method;
            request.Proxy = null; // direct, as WinHttp is unless SetProxy names one
            request.ServicePoint.Expect100Continue = false;
        }

        public void SetRequestHeader(string Header, string Value)
        {
            switch (Header.ToLowerInvariant())
            {
                case "content-type": request.ContentType = Value; break;
                case "content-length": break; // Send sets it from the body
                default: request.Headers[Header] = Value; break;
            }
        }

        // ProxySetting 2 names a proxy server "host:port".
        public void SetProxy(int ProxySetting, object ProxyServer = null, object BypassList = null)
        {
            if (ProxySetting == 2) request.Proxy = new WebProxy(Convert.ToString(ProxyServer));
        }

        // Flags 0 for the server, 1 for the proxy.
        public void SetCredentials(string UserName, string Password, int Flags)
        {
            var credentials = new NetworkCredential(UserName, Password);
            if (Flags == 1 && request.Proxy != null) request.Proxy.Credentials = credentials;
            else request.Credentials = credentials;
        }

        public void Send(object Body = null)
        {
            string body = Body == null ? "" : Convert.ToString(Body);
            if (body.Length > 0)
            {
                byte[] data = Encoding.UTF8.GetBytes(body);
                request.ContentLength = data.Length;
                using (Stream s = request.GetRequestStream()) s.Write(data, 0, data.Length);
            }
            HttpWebResponse response;
            try
            {
                response = (HttpWebResponse)request.GetResponse();
            }
            catch (WebException ex) when (ex.Response != null)
            {
                response = (HttpWebResponse)ex.Response;
            }
            using (response)
            using (var reader = new StreamReader(response.GetResponseStream(), Encoding.UTF8))
            {
                Status = (int)response.StatusCode;
                ResponseText = reader.ReadToEnd();
            }
        }
    }
}
