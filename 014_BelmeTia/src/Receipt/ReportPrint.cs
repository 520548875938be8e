using System;
using System.Data;
using System.Drawing;
using System.Drawing.Printing;
using System.IO;
using BelmeTia.Common;

namespace BelmeTia.Receipt
{
    /// <summary>
    /// Prints a receipt table through System.Drawing.Printing on the printer named in
    /// AppSettings.txt (BasicSettings.PrinterName; the system default when empty). The product's
    /// report layout is not in the repository, so the first row is printed in its plainest form:
    /// one line per filled text column, in column order, then the message image if any.
    /// </summary>
    public class ReportPrint : IDisposable
    {
        private readonly PrintDocument document = new PrintDocument();
        private readonly Font font = new Font(FontFamily.GenericMonospace, 9f);

        public void Print(dsReceipt.dtReceiptDataTable dt, int printKbn)
        {
            PrintTable(dt);
        }

        protected void PrintTable(DataTable dt)
        {
            DataRow row = dt.Rows[0];
            SettingsXML.BasicSettings settings = SettingsXML.Value.BasicSettings;
            if (settings != null && !string.IsNullOrEmpty(settings.PrinterName))
            {
                document.PrinterSettings.PrinterName = settings.PrinterName;
            }
            document.PrintPage += (sender, e) =>
            {
                float y = e.MarginBounds.Top;
                foreach (DataColumn column in dt.Columns)
                {
                    byte[] image = row[column] as byte[];
                    if (image != null)
                    {
                        using (Image picture = Image.FromStream(new MemoryStream(image)))
                        {
                            e.Graphics.DrawImage(picture, e.MarginBounds.Left, y);
                            y += picture.Height;
                        }
                    }
                    else if (row[column] != DBNull.Value && row[column].ToString().Length > 0)
                    {
                        e.Graphics.DrawString(row[column].ToString(), font, Brushes.Black, e.MarginBounds.Left, y);
                        y += font.GetHeight(e.Graphics);
                    }
                }
            };
            document.Print();
        }

        public void Dispose()
        {
            font.Dispose();
            document.Dispose();
        }
    }
}
