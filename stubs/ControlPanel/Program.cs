// Stand-in for the Windows control panel (control.exe) and for the Windows shutdown command (shutdown.exe), Windows
// host programs which 012_IxneVik starts from its 終　了 menu: F9 コントロールパネル starts control.exe without
// arguments, F10 デバイスとプリンター with "/name Microsoft.DevicesAndPrinters", F4 シャットダウン shutdown.exe with
// "-s". There is no control panel here and it shuts nothing down: it prints and shows in a small window the name it
// was started as and with which arguments, and closes after 3 seconds or on a click.
// start.sh places it as control.exe and as shutdown.exe in the working folder, where Mono's Process.Start finds the
// bare names.
using System;
using System.Drawing;
using System.Windows.Forms;

namespace ControlPanel
{
    public static class Program
    {
        [STAThread]
        public static void Main(string[] args)
        {
            string name = AppDomain.CurrentDomain.FriendlyName, text = (name + " " + string.Join(" ", args)).Trim();
            Console.WriteLine(text);
            var form = new Form { Text = name == "shutdown.exe" ? "シャットダウン" : "コントロールパネル", Width = 420, Height = 120, StartPosition = FormStartPosition.CenterScreen, TopMost = true };
            var label = new Label { Text = text, Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter };
            label.Click += (s, e) => form.Close();
            form.Controls.Add(label);
            var timer = new Timer { Interval = 3000 };
            timer.Tick += (s, e) => form.Close();
            timer.Start();
            Application.Run(form);
        }
    }
}
