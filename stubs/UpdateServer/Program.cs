// Stand-in for the update servers of 012_IxneVik (SYS_FTPSVR1 / SYS_FTPSVR2 in mod00MAIN.vb), which cannot
// be had. 012's version check (frm00MAIN.VERSIONUP_CHECK) reads <server>update/IxneVik<UPDKBN>/version.txt, the
// name of the newest update zip, and frm06VERSIONUP downloads <server>update/IxneVik<UPDKBN>/<zip>; this
// serves the files of a folder by HTTP GET at the same relative paths (404 when a file is missing).
// Start: mono UpdateServer.exe [folder, default ./updates] [http prefix, default http://127.0.0.1:18081/]
// 012 finds it through IXNEVIK_FTPSVR1=http://127.0.0.1:18081/ (and IXNEVIK_FTPSVR2 for the second server).
using System;
using System.IO;
using System.Net;

namespace UpdateServer
{
    static class Program
    {
        static void Main(string[] args)
        {
            string root = Path.GetFullPath(args.Length > 0 ? args[0] : "updates");
            string prefix = args.Length > 1 ? args[1] : "http://127.0.0.1:18081/";
            var http = new HttpListener();
            http.Prefixes.Add(prefix);
            http.Start();
            Console.WriteLine("UpdateServer: " + prefix + " from " + root);
            while (true)
            {
                var ctx = http.GetContext();
                string file = Path.GetFullPath(Path.Combine(root, Uri.UnescapeDataString(ctx.Request.Url.AbsolutePath).TrimStart('/')));
                if (ctx.Request.HttpMethod == "GET" && file.StartsWith(root + Path.DirectorySeparatorChar) && File.Exists(file))
                {
                    byte[] data = File.ReadAllBytes(file);
                    ctx.Response.ContentType = "application/octet-stream";
                    ctx.Response.ContentLength64 = data.Length;
                    ctx.Response.OutputStream.Write(data, 0, data.Length);
                }
                else ctx.Response.StatusCode = 404;
                Console.WriteLine(ctx.Request.HttpMethod + " " + ctx.Request.Url.AbsolutePath + " " + ctx.Response.StatusCode);
                ctx.Response.Close();
            }
        }
    }
}
