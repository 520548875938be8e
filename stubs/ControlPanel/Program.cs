// Stand-in for the Windows control panel (control.exe, a Windows host program), which 012_IxneVik starts from
// its 終　了 menu: F9 コントロールパネル without arguments, F10 デバイスとプリンター with
// "/name Microsoft.DevicesAndPrinters". There is no control panel here: it prints and shows in a small window
// that it was started and with which arguments, and closes after 3 seconds or on a click.
// start.sh places it as control.exe in the working folder, where Mono's Process.Start finds the bare name.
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
            string text = ("control.exe " + string.Join(" ", args)).Trim();
            Console.WriteLine(text);
            var form = new Form { Text = "コントロールパネル", Width = 420, Height = 120, StartPosition = FormStartPosition.CenterScreen, TopMost = true };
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
