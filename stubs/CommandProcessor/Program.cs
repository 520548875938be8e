// Stand-in for the Windows command processor (cmd.exe, a Windows host program), which 012_IxneVik starts through the
// environment variable ComSpec at the closing's journal backup (mod82DBBACKUP) as
//   /c xcopy /d /Y /C /I "C:\IxneVik\JNL\*.ejf" "<backup folder>"
// It carries out that xcopy: the files of the source folder that match the pattern are copied into the destination
// folder (made when missing), with /d only those newer than the copy there, and it prints each file it copied and
// their count. The program's Windows paths are names in the working folder: a journal C:\IxneVik\JNL\J...ejf is one
// file name there (or a file in the folder named C:\IxneVik\JNL), the backup folder the folder of its one name.
// As cmd.exe, it runs a command only after /c; otherwise (the closing's second start, "xcopy ... /s /h /r /d /y"), with
// no input to read commands from, it ends at once.
// start.sh sets ComSpec to it.
using System;
using System.IO;
using System.Linq;

namespace CommandProcessor
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            if (args.Length < 2 || args[0].ToLower() != "/c" || args[1].ToLower() != "xcopy") return 0;
            string[] paths = args.Skip(2).Where(a => !a.StartsWith("/")).ToArray();
            bool newer = args.Any(a => a.ToLower() == "/d");
            int cut = paths[0].LastIndexOf('\\');
            string dir = paths[0].Substring(0, cut), pattern = paths[0].Substring(cut + 1), dest = paths[1].TrimEnd('\\');
            Directory.CreateDirectory(dest);
            int n = 0;
            foreach (string f in Directory.GetFiles(".", dir + "\\" + pattern).Concat(Directory.Exists(dir) ? Directory.GetFiles(dir, pattern) : new string[0]))
            {
                string name = f.Substring(f.LastIndexOfAny(new[] { '\\', '/' }) + 1), to = Path.Combine(dest, name);
                if (newer && File.Exists(to) && File.GetLastWriteTimeUtc(to) >= File.GetLastWriteTimeUtc(f)) continue;
                File.Copy(f, to, true);
                Console.WriteLine(dir + "\\" + name);
                n++;
            }
            Console.WriteLine(n + " 個のファイルをコピーしました");
            return 0;
        }
    }
}
