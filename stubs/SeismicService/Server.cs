// Local stand-in for the seismic-hazard SOAP service (namespace http://tempuri.org/) that 015 and
// 016 call. It answers from its own small grid file (griglia.csv beside it): the site's return
// periods follow from the nominal life and use class, each node's ag, F0 and Tc* are interpolated
// between the tabulated return periods, and the site's values between the four nodes of the mesh
// round it (weighted mean by inverse distance, or ruled surface). ED50 and WGS84 coordinates are
// converted with a three-parameter datum shift.
//   mono SeismicService.exe [port]      (port 8015 by default; URL http://127.0.0.1:port/Service.asmx)
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace SeismicService
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8015;
            Server.Start(port);
            Console.WriteLine("Seismic-hazard stand-in listening on http://127.0.0.1:" + port + "/Service.asmx");
            Thread.Sleep(Timeout.Infinite);
        }
    }

    public class Nodo { public double Tr, Pvr, Ag, F0, Tc_star; }

    public class Punto
    {
        public string Id;
        public double Lat, Lng;
        public double[] Valori = new double[27];   // ag [g/10], F0, Tc* for each tabulated Tr
        public double Dist;
        public Nodo[] Stati = new Nodo[4];
    }

    public static class Server
    {
        static readonly XNamespace Tns = "http://tempuri.org/";
        static readonly CultureInfo Inv = CultureInfo.InvariantCulture;
        public static readonly int[] TR = { 30, 50, 72, 101, 140, 201, 475, 975, 2475 };
        static readonly double[] Pvr = { 0.81, 0.63, 0.10, 0.05 };
        static readonly string[] Stati = { "SLO", "SLD", "SLV", "SLC" };
        static List<Punto> nodi, isole;

        public static HttpListener Start(int port)
        {
            Carica(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "griglia.csv"));
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    HttpListenerContext context;
                    try { context = listener.GetContext(); } catch (Exception) { return; }
                    try { Rispondi(context); } catch (Exception) { }
                }
            }) { IsBackground = true }.Start();
            return listener;
        }

        static void Carica(string file)
        {
            nodi = new List<Punto>(); isole = new List<Punto>();
            foreach (var riga in File.ReadAllLines(file))
            {
                if (riga.StartsWith("#") || riga.Trim().Length == 0) continue;
                var c = riga.Split(';');
                var p = new Punto { Id = c[1], Lat = D(c[2]), Lng = D(c[3]) };
                for (int k = 0; k < 27; k++) p.Valori[k] = D(c[4 + k]);
                (c[0] == "I" ? isole : nodi).Add(p);
            }
        }

        static double D(string s) { return double.Parse(s, Inv); }

        static void Rispondi(HttpListenerContext ctx)
        {
            string corpo;
            using (var r = new StreamReader(ctx.Request.InputStream, Encoding.UTF8)) corpo = r.ReadToEnd();
            XElement risposta;
            int stato = 200;
            try
            {
                var body = XDocument.Parse(corpo).Root.Elements().First(e => e.Name.LocalName == "Body");
                var op = body.Elements().First();
                Func<string, string> a = n => op.Elements().First(e => e.Name.LocalName == n).Value;
                risposta = new XElement(Tns + (op.Name.LocalName + "Response"), Esegui(op.Name.LocalName, a));
            }
            catch (Exception ex)
            {
                stato = 500;
                risposta = new XElement(XName.Get("Fault", "http://schemas.xmlsoap.org/soap/envelope/"),
                    new XElement("faultcode", "soap:Server"), new XElement("faultstring", ex.Message));
            }
            XNamespace soap = "http://schemas.xmlsoap.org/soap/envelope/";
            var doc = new XDocument(new XElement(soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", soap), new XElement(soap + "Body", risposta)));
            var bytes = new UTF8Encoding(false).GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?>" + doc.ToString(SaveOptions.DisableFormatting));
            ctx.Response.StatusCode = stato;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        static object[] Esegui(string op, Func<string, string> a)
        {
            double lat, lng;
            switch (op)
            {
                case "GetListaIsole":
                    return new object[] { new XElement(Tns + "GetListaIsoleResult", isole.Select(i => new XElement(Tns + "string", i.Id))) };
                case "CovertiCoordinate":
                case "CovertiCoordinateD":
                    Converti(D(a("lat")), D(a("lng")), a("from"), a("to"), out lat, out lng);
                    return new object[] { new XElement(Tns + "latConv", S(lat)), new XElement(Tns + "lngConv", S(lng)) };
                case "CalcolaParametriSismici":
                    return new object[] { Risultato(op, Sito(D(a("latitudine")), D(a("longitudine")), int.Parse(a("IdClasse")), int.Parse(a("VitaNominale")), 0)) };
                case "CalcolaParametriSismiciExtended":
                case "CalcolaParametriSismiciExtendedD":
                    double latE = D(a("latitudine")), lngE = D(a("longitudine")), latW = latE, lngW = lngE;
                    if (a("Datum").ToUpperInvariant() == "WGS84") Converti(latW, lngW, "WGS84", "ED50", out latE, out lngE);
                    else Converti(latE, lngE, "ED50", "WGS84", out latW, out lngW);
                    var punto = Sito(latE, lngE, int.Parse(a("IdClasse")), int.Parse(a("VitaNominale")), int.Parse(a("interpolazione")));
                    return new object[] { Risultato(op, punto), new XElement(Tns + "latED50", S(latE)), new XElement(Tns + "lngED50", S(lngE)),
                                          new XElement(Tns + "latWgs84", S(latW)), new XElement(Tns + "lngWgs84", S(lngW)) };
                case "CalcolaParametriSismiciIsola":
                    var isola = isole.FirstOrDefault(i => i.Id == a("indexIsola"));
                    if (isola == null) throw new Exception("Isola sconosciuta: " + a("indexIsola"));
                    return new object[] { Risultato(op, Isola(isola, int.Parse(a("IdClasse")), int.Parse(a("VitaNominale")))) };
            }
            throw new Exception("Operazione non disponibile: " + op);
        }

        static string S(double v) { return v.ToString("R", Inv); }

        // The site result as TipoPuntoSismico: name, coordinates, class, Cu, Vr, Vn, the four
        // limit states and the four nodes (ag of the nodes in g/10, of the site in g).
        public class Sismico { public string Nome; public double Lat, Lng, Cu, Vr, Vn; public int Classe; public Nodo[] Stati = new Nodo[4]; public Punto[] Vicini; }

        static XElement Risultato(string op, Sismico s)
        {
            var x = new XElement(Tns + (op + "Result"),
                new XElement(Tns + "nome", s.Nome), new XElement(Tns + "Latitudine", S(s.Lat)), new XElement(Tns + "Longitudine", S(s.Lng)),
                new XElement(Tns + "ClasseNr", s.Classe), new XElement(Tns + "Cu", S(s.Cu)), new XElement(Tns + "Vr", S(s.Vr)), new XElement(Tns + "Vn", S(s.Vn)));
            for (int i = 0; i < 4; i++) x.Add(XNodo(Stati[i], s.Stati[i]));
            string[] nomi = { "PuntoVicino1", "Puntovicino2", "PuntoVicino3", "Puntovicino4" };
            for (int v = 0; v < 4; v++)
            {
                var p = s.Vicini[v];
                int id; int.TryParse(p.Id, out id);
                var e = new XElement(Tns + nomi[v], new XElement(Tns + "ID", id), new XElement(Tns + "Latitudine", S(p.Lat)), new XElement(Tns + "Longitudine", S(p.Lng)));
                for (int k = 0; k < 9; k++)
                    e.Add(new XElement(Tns + ("TR_" + TR[k] + "_ag"), S(p.Valori[3 * k])), new XElement(Tns + ("TR_" + TR[k] + "_F0"), S(p.Valori[3 * k + 1])),
                          new XElement(Tns + ("TR_" + TR[k] + "_TC"), S(p.Valori[3 * k + 2])));
                e.Add(new XElement(Tns + "Dist_Da_P", S(p.Dist)));
                for (int i = 0; i < 4; i++) e.Add(XNodo(Stati[i], p.Stati[i]));
                x.Add(e);
            }
            return x;
        }

        static XElement XNodo(string nome, Nodo n)
        {
            return new XElement(Tns + nome, new XElement(Tns + "Tr", S(n.Tr)), new XElement(Tns + "Pvr", S(n.Pvr)), new XElement(Tns + "Ag", S(n.Ag)),
                                new XElement(Tns + "F0", S(n.F0)), new XElement(Tns + "Tc_star", S(n.Tc_star)));
        }

        // Vr = Vn Cu (at least 35 years); Tr = -Vr / ln(1 - Pvr), kept within 30..2475 years.
        static double[] PeriodiRitorno(int classe, int vn, out double cu, out double vr)
        {
            double[] coeff = { 0.7, 1.0, 1.5, 2.0 };
            if (classe < 1 || classe > 4) throw new Exception("Classe d'uso non valida: " + classe);
            cu = coeff[classe - 1];
            vr = Math.Max(vn * cu, 35);
            var tr = new double[4];
            for (int i = 0; i < 4; i++) tr[i] = Math.Min(Math.Max(Math.Round(-vr / Math.Log(1 - Pvr[i])), 30), 2475);
            return tr;
        }

        // ag, F0, Tc* of a node at Tr: log p = log p1 + log(p2/p1) log(Tr/Tr1) / log(Tr2/Tr1).
        static Nodo AlTr(Punto p, double tr, int stato)
        {
            int k = 0;
            while (k < TR.Length - 2 && tr > TR[k + 1]) k++;
            double f = Math.Log(tr / TR[k]) / Math.Log((double)TR[k + 1] / TR[k]);
            Func<int, double> v = j => Math.Exp(Math.Log(p.Valori[3 * k + j]) + Math.Log(p.Valori[3 * (k + 1) + j] / p.Valori[3 * k + j]) * f);
            return new Nodo { Tr = tr, Pvr = Pvr[stato], Ag = v(0), F0 = v(1), Tc_star = v(2) };
        }

        static double Distanza(double lat1, double lng1, double lat2, double lng2)
        {
            double r = Math.PI / 180, dLat = (lat2 - lat1) * r, dLng = (lng2 - lng1) * r;
            double h = Math.Sin(dLat / 2) * Math.Sin(dLat / 2) + Math.Cos(lat1 * r) * Math.Cos(lat2 * r) * Math.Sin(dLng / 2) * Math.Sin(dLng / 2);
            return 2 * 6371000 * Math.Asin(Math.Sqrt(h));
        }

        public static Sismico Sito(double lat, double lng, int classe, int vn, int interpolazione)
        {
            // The mesh round the site: the nearest node in each quadrant, listed NW, NE, SE, SW.
            Func<Func<Punto, bool>, Punto> piuVicino = q => nodi.Where(q).OrderBy(n => Distanza(lat, lng, n.Lat, n.Lng)).FirstOrDefault();
            var vicini = new[] { piuVicino(n => n.Lat >= lat && n.Lng <= lng), piuVicino(n => n.Lat >= lat && n.Lng > lng),
                                 piuVicino(n => n.Lat < lat && n.Lng > lng), piuVicino(n => n.Lat < lat && n.Lng <= lng) };
            if (vicini.Any(n => n == null)) throw new Exception("Il punto (" + S(lat) + ", " + S(lng) + ") è esterno al reticolo di riferimento");
            double cu, vr;
            var tr = PeriodiRitorno(classe, vn, out cu, out vr);
            var s = new Sismico { Nome = "", Lat = lat, Lng = lng, Classe = classe, Cu = cu, Vr = vr, Vn = vn, Vicini = new Punto[4] };
            for (int v = 0; v < 4; v++)
            {
                var n = vicini[v];
                s.Vicini[v] = new Punto { Id = n.Id, Lat = n.Lat, Lng = n.Lng, Valori = n.Valori, Dist = Distanza(lat, lng, n.Lat, n.Lng) };
                for (int i = 0; i < 4; i++) s.Vicini[v].Stati[i] = AlTr(n, tr[i], i);
            }
            for (int i = 0; i < 4; i++)
            {
                var val = new double[3];
                for (int j = 0; j < 3; j++)
                {
                    var p = s.Vicini.Select(n => j == 0 ? n.Stati[i].Ag : j == 1 ? n.Stati[i].F0 : n.Stati[i].Tc_star).ToArray();
                    if (interpolazione == 1)
                    {
                        // Ruled surface on the mesh: bilinear in longitude and latitude.
                        double t = (lng - vicini[3].Lng) / (vicini[2].Lng - vicini[3].Lng), u = (lat - vicini[3].Lat) / (vicini[0].Lat - vicini[3].Lat);
                        val[j] = (1 - t) * (1 - u) * p[3] + t * (1 - u) * p[2] + t * u * p[1] + (1 - t) * u * p[0];
                    }
                    else
                    {
                        // Weighted mean: p = sum(p_i / d_i) / sum(1 / d_i); a site on a node takes its values.
                        var d = s.Vicini.Select(n => Math.Max(n.Dist, 1e-6)).ToArray();
                        val[j] = Enumerable.Range(0, 4).Sum(k => p[k] / d[k]) / d.Sum(x => 1 / x);
                    }
                }
                s.Stati[i] = new Nodo { Tr = tr[i], Pvr = Pvr[i], Ag = val[0] / 10, F0 = val[1], Tc_star = val[2] };
            }
            return s;
        }

        static Sismico Isola(Punto isola, int classe, int vn)
        {
            double cu, vr;
            var tr = PeriodiRitorno(classe, vn, out cu, out vr);
            var s = new Sismico { Nome = isola.Id, Lat = isola.Lat, Lng = isola.Lng, Classe = classe, Cu = cu, Vr = vr, Vn = vn, Vicini = new Punto[4] };
            var nodo = new Punto { Id = "0", Lat = isola.Lat, Lng = isola.Lng, Valori = isola.Valori };
            for (int i = 0; i < 4; i++)
            {
                nodo.Stati[i] = AlTr(isola, tr[i], i);
                s.Stati[i] = new Nodo { Tr = tr[i], Pvr = Pvr[i], Ag = nodo.Stati[i].Ag / 10, F0 = nodo.Stati[i].F0, Tc_star = nodo.Stati[i].Tc_star };
            }
            for (int v = 0; v < 4; v++) s.Vicini[v] = nodo;
            return s;
        }

        // ED50 (International 1924) <-> WGS84 through geocentric coordinates shifted by
        // (-87, -98, -121) m from ED50 to WGS84.
        public static void Converti(double lat, double lng, string da, string a, out double latC, out double lngC)
        {
            da = da.ToUpperInvariant(); a = a.ToUpperInvariant();
            if (da == a) { latC = lat; lngC = lng; return; }
            bool versoWgs = da == "ED50";
            if (!(versoWgs ? a == "WGS84" : da == "WGS84" && a == "ED50")) throw new Exception("Sistema di riferimento non gestito: " + da + " -> " + a);
            double[] ed50 = { 6378388.0, 1 / 297.0 }, wgs84 = { 6378137.0, 1 / 298.257223563 };
            double[] e1 = versoWgs ? ed50 : wgs84, e2 = versoWgs ? wgs84 : ed50;
            double s = versoWgs ? 1 : -1, r = Math.PI / 180;
            double es1 = e1[1] * (2 - e1[1]), phi = lat * r, lam = lng * r;
            double n1 = e1[0] / Math.Sqrt(1 - es1 * Math.Sin(phi) * Math.Sin(phi));
            double x = n1 * Math.Cos(phi) * Math.Cos(lam) - 87 * s, y = n1 * Math.Cos(phi) * Math.Sin(lam) - 98 * s, z = n1 * (1 - es1) * Math.Sin(phi) - 121 * s;
            double es2 = e2[1] * (2 - e2[1]), pxy = Math.Sqrt(x * x + y * y), phi2 = Math.Atan2(z, pxy * (1 - es2));
            for (int k = 0; k < 10; k++)
            {
                double n2 = e2[0] / Math.Sqrt(1 - es2 * Math.Sin(phi2) * Math.Sin(phi2));
                double h = pxy / Math.Cos(phi2) - n2;
                phi2 = Math.Atan2(z, pxy * (1 - es2 * n2 / (n2 + h)));
            }
            latC = phi2 / r;
            lngC = Math.Atan2(y, x) / r;
        }
    }
}
