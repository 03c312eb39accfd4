// Stand-in for the cloud projects service: starts the local server of Server.cs.
// Usage: mono GeoDropBoxServer.exe [port (8090)] [data folder (GeoDropBoxData beside the program)]
using System;
using System.IO;
using System.Threading;

namespace GeoDropBoxServer
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8090;
            string data = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "GeoDropBoxData");
            new Server(port, data).Start();
            Console.WriteLine("GeoDropBox stand-in on http://127.0.0.1:{0}/, data in {1}", port, data);
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
