// Stand-in for the central server of 012_IxneVik (frm08MySQLServer / mod92MYSQL: check.htm,
// phpdev/mysql.php, the user, terminal-MAC, trial and expiry tables behind the licence checks).
// It ALWAYS refuses: every request gets 403 Forbidden with an empty body, so the program finds no
// user, no registered MAC and no licence, and its checks fail as they do with no server at all.
// The program reaches it when IXNEVIK_SERVER (host:port, read in frm08MySQLServer) points here.
// Usage: mono LicenceServer.exe [port]   (default 8089)
using System;
using System.Net;

namespace LicenceServer
{
    public static class Program
    {
        public static void Main(string[] args)
        {
            int port = args.Length > 0 ? int.Parse(args[0]) : 8089;
            var listener = new HttpListener();
            listener.Prefixes.Add("http://localhost:" + port + "/");
            listener.Start();
            Console.WriteLine("LicenceServer: refusing every request on port " + port);
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                Console.WriteLine("refused: " + ctx.Request.Url);
                ctx.Response.StatusCode = 403;
                ctx.Response.ContentLength64 = 0;
                ctx.Response.Close();
            }
        }
    }
}
