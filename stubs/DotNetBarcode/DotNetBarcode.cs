// Stand-in for the DotNetBarcode library (class System.DotNetBarcode), which 012_IxneVik uses to write the
// tax-free sales QR code (frm10売上登録, MENZEI_QR.png). The encoding is done by the NuGet package ZXing.Net;
// only the members the program calls are present.
namespace System
{
    public class DotNetBarcode
    {
        public enum Types { QRCode }

        public Types Type { get; set; } = Types.QRCode;

        // Check-digit text belongs to linear codes; a QR code has none, so this is kept only as a setting.
        public bool PrintCheckDigitChar { get; set; }

        // Writes the code of text as a PNG image of width x height pixels to fileName.
        public void Save(string text, string fileName, int width, int height)
        {
            var writer = new ZXing.BarcodeWriter
            {
                Format = ZXing.BarcodeFormat.QR_CODE,
                Options = new ZXing.Common.EncodingOptions { Width = width, Height = height }
            };
            using (var bitmap = writer.Write(text))
                bitmap.Save(fileName, System.Drawing.Imaging.ImageFormat.Png);
        }
    }
}
