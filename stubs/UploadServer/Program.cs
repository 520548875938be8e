// Stand-in for the upload servers of 009_PrileLin (its HTTP upload host and its FTP host), which cannot
// be had. Receives the files the way PrileLin's HTTP_UPLOAD and fFtpUploadFile send them and keeps them
// in a folder, one subfolder per store: HTTP POST multipart/form-data to /?ten=<store> (WebClient.UploadFile),
// and FTP (FtpWebRequest: USER/PASS, CWD, MKD, TYPE, PASV, STOR) on 127.0.0.1.
// Refusing on demand: while <folder>/refuse.txt holds a number N > 0, the next N uploads are refused
// (HTTP 503, FTP 550) and N is counted down, so the uploader's retries can be shown.
// Start: mono UploadServer.exe [folder, default ./uploads] [http prefix, default http://127.0.0.1:18080/] [ftp port, default 2121]
// PrileLin finds it through PRILELIN_HTTP=http://127.0.0.1:18080/ and PRILELIN_FTP=127.0.0.1:2121.
using System;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Text;
using System.Threading;

namespace UploadServer
{
    static class Program
    {
        static string Root;
        static readonly object Gate = new object();

        static void Main(string[] args)
        {
            Root = Path.GetFullPath(args.Length > 0 ? args[0] : "uploads");
            string prefix = args.Length > 1 ? args[1] : "http://127.0.0.1:18080/";
            int ftpPort = args.Length > 2 ? int.Parse(args[2]) : 2121;
            Directory.CreateDirectory(Root);
            var ftp = new TcpListener(IPAddress.Loopback, ftpPort);
            ftp.Start();
            new Thread(() => { while (true) { var c = ftp.AcceptTcpClient(); new Thread(() => Ftp(c)) { IsBackground = true }.Start(); } }) { IsBackground = true }.Start();
            var http = new HttpListener();
            http.Prefixes.Add(prefix);
            http.Start();
            Console.WriteLine("UploadServer: " + prefix + " and ftp://127.0.0.1:" + ftpPort + "/ into " + Root);
            while (true)
            {
                var ctx = http.GetContext();
                try { Http(ctx); } catch (Exception ex) { Console.WriteLine("http error: " + ex.Message); ctx.Response.StatusCode = 500; }
                ctx.Response.Close();
            }
        }

        // True when refuse.txt asks to refuse this upload (and counts it down).
        static bool Refuse()
        {
            lock (Gate)
            {
                string f = Path.Combine(Root, "refuse.txt");
                if (!File.Exists(f) || !int.TryParse(File.ReadAllText(f).Trim(), out int n) || n <= 0) return false;
                File.WriteAllText(f, (n - 1).ToString());
                return true;
            }
        }

        // A client file name may carry a Windows path (under Mono C:\X\UPL\a.zip is one name): keep the last part.
        static string Leaf(string name)
        {
            name = name.Substring(Math.Max(name.LastIndexOf('\\'), name.LastIndexOf('/')) + 1);
            if (name == "" || name == "." || name == "..") throw new InvalidDataException("bad file name");
            return name;
        }

        static void Save(string dir, string name, byte[] data, int offset, int count)
        {
            Directory.CreateDirectory(dir);
            using (var fs = File.Create(Path.Combine(dir, name))) fs.Write(data, offset, count);
            Console.WriteLine("stored " + Path.Combine(dir, name) + " (" + count + " bytes)");
        }

        static void Http(HttpListenerContext ctx)
        {
            var req = ctx.Request;
            string ten = Leaf(req.QueryString["ten"] ?? "0");
            string ctype = req.ContentType ?? "";
            int b = ctype.IndexOf("boundary=", StringComparison.OrdinalIgnoreCase);
            if (req.HttpMethod != "POST" || b < 0) { Reply(ctx, 400, "NG multipart POST expected"); return; }
            if (Refuse()) { Reply(ctx, 503, "NG refused"); Console.WriteLine("refused http upload for " + ten); return; }
            var ms = new MemoryStream();
            req.InputStream.CopyTo(ms);
            byte[] body = ms.ToArray();
            // Latin-1 keeps one char per byte, so indexes found in the text are byte offsets.
            string text = Encoding.GetEncoding(28591).GetString(body);
            string boundary = "--" + ctype.Substring(b + 9).Trim('"');
            int start = text.IndexOf(boundary, StringComparison.Ordinal);
            int headEnd = text.IndexOf("\r\n\r\n", start, StringComparison.Ordinal);
            int fn = text.IndexOf("filename=\"", start, StringComparison.Ordinal);
            if (start < 0 || headEnd < 0 || fn < 0 || fn > headEnd) { Reply(ctx, 400, "NG no file part"); return; }
            string name = Leaf(text.Substring(fn + 10, text.IndexOf('"', fn + 10) - fn - 10));
            int data = headEnd + 4, end = text.IndexOf("\r\n" + boundary, data, StringComparison.Ordinal);
            if (end < 0) { Reply(ctx, 400, "NG unterminated part"); return; }
            Save(Path.Combine(Root, ten), name, body, data, end - data);
            Reply(ctx, 200, "OK");
        }

        static void Reply(HttpListenerContext ctx, int status, string text)
        {
            ctx.Response.StatusCode = status;
            byte[] b = Encoding.UTF8.GetBytes(text);
            ctx.Response.OutputStream.Write(b, 0, b.Length);
        }

        // One FTP control connection: the commands FtpWebRequest sends for MakeDirectory and UploadFile.
        static void Ftp(TcpClient client)
        {
            using (client)
            {
                var s = client.GetStream();
                var rd = new StreamReader(s, Encoding.UTF8);
                var wr = new StreamWriter(s, new UTF8Encoding(false)) { NewLine = "\r\n", AutoFlush = true };
                string cwd = "/";
                TcpListener pasv = null;
                wr.WriteLine("220 UploadServer ready");
                try
                {
                    string line;
                    while ((line = rd.ReadLine()) != null)
                    {
                        int sp = line.IndexOf(' ');
                        string cmd = (sp < 0 ? line : line.Substring(0, sp)).ToUpperInvariant(), arg = sp < 0 ? "" : line.Substring(sp + 1);
                        string full = arg.StartsWith("/") ? arg : cwd.TrimEnd('/') + "/" + arg;
                        switch (cmd)
                        {
                            case "USER": wr.WriteLine("331 password please"); break;
                            case "PASS": wr.WriteLine("230 logged in"); break;
                            case "SYST": wr.WriteLine("215 UNIX Type: L8"); break;
                            case "PWD": wr.WriteLine("257 \"" + cwd + "\""); break;
                            case "TYPE": case "MODE": case "STRU": case "OPTS": case "NOOP": wr.WriteLine("200 OK"); break;
                            case "CWD":
                                if (Directory.Exists(Local(full))) { cwd = full; wr.WriteLine("250 OK"); } else wr.WriteLine("550 no such folder");
                                break;
                            case "MKD":
                                if (Directory.Exists(Local(full))) wr.WriteLine("550 exists");
                                else { Directory.CreateDirectory(Local(full)); wr.WriteLine("257 \"" + full + "\" created"); }
                                break;
                            case "PASV": case "EPSV":
                                pasv = new TcpListener(IPAddress.Loopback, 0);
                                pasv.Start();
                                int port = ((IPEndPoint)pasv.LocalEndpoint).Port;
                                wr.WriteLine(cmd == "PASV" ? "227 Entering Passive Mode (127,0,0,1," + port / 256 + "," + port % 256 + ")" : "229 Entering Extended Passive Mode (|||" + port + "|)");
                                break;
                            case "STOR":
                                string path = Local(full);
                                if (pasv == null) { wr.WriteLine("425 use PASV first"); break; }
                                if (Refuse() || !Directory.Exists(Path.GetDirectoryName(path)))
                                {
                                    Console.WriteLine("refused ftp upload of " + full);
                                    pasv.Stop(); pasv = null; wr.WriteLine("550 refused"); break;
                                }
                                wr.WriteLine("150 send the data");
                                var ms = new MemoryStream();
                                using (var data = pasv.AcceptTcpClient()) data.GetStream().CopyTo(ms);
                                pasv.Stop(); pasv = null;
                                Save(Path.GetDirectoryName(path), Path.GetFileName(path), ms.ToArray(), 0, (int)ms.Length);
                                wr.WriteLine("226 stored");
                                break;
                            case "QUIT": wr.WriteLine("221 bye"); return;
                            default: wr.WriteLine("502 not implemented"); break;
                        }
                    }
                }
                catch (Exception ex) { Console.WriteLine("ftp error: " + ex.Message); }
                finally { if (pasv != null) pasv.Stop(); }
            }
        }

        // An FTP path under the root folder; ".." parts are not allowed out of it.
        static string Local(string ftpPath)
        {
            string p = Path.GetFullPath(Path.Combine(Root, ftpPath.TrimStart('/')));
            if (!p.StartsWith(Root)) throw new InvalidDataException("path outside the root");
            return p;
        }
    }
}
