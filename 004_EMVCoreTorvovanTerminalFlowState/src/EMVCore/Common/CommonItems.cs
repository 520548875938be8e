using System;
using System.Drawing;
using System.Globalization;

namespace EMVCore.Common
{
    public static class CultureCode
    {
        public static readonly CultureInfo InvariantCulture = CultureInfo.InvariantCulture;
    }

    /// <summary>
    /// Keys and defaults of the authorisation reply (TransactionStateArgs.Auth).
    /// </summary>
    public static class WfItem
    {
        /// <summary>
        /// The issuer's EMV data (Base64 of TLV) in the authorisation reply.
        /// </summary>
        public const string EMV_TLV = "EmvTlv";

        /// <summary>
        /// Authorisation response code "3F" (ASCII, as hex) sent when the reply has none.
        /// </summary>
        public const string MPI_3F = "3346";
    }

    /// <summary>
    /// CVM codes (low six bits of CVM Results byte 1) that call for a paper signature.
    /// </summary>
    public static class BinarySignatureVerificationConditionBits
    {
        public const string ALWAYS_SIGN = "011110";
        public const string ALWAYS_ON_PAPER = "000011";
        public const string SIGN_WHEN_RANDOMLY_SELECTED = "000101";
    }

    /// <summary>
    /// Images shown on the reader display.
    /// </summary>
    public static class ImageResources
    {
        /// <summary>
        /// The technical-conformity mark; the mark itself is not part of this library, so a blank
        /// placeholder image is drawn.
        /// </summary>
        public static Image TechnicalConformityImage()
        {
            Bitmap image = new Bitmap(120, 120);
            using (Graphics graphics = Graphics.FromImage(image))
            {
                graphics.Clear(Color.White);
            }
            return image;
        }
    }

    public static class DateTimeExtensions
    {
        private static readonly DateTime Epoch = new DateTime(1970, 1, 1);

        /// <summary>
        /// Seconds from 1970-01-01 00:00 to the date, both read on the same clock.
        /// </summary>
        public static double ToIntervalSince1970(this DateTime date)
        {
            return (date - Epoch).TotalSeconds;
        }
    }
}
