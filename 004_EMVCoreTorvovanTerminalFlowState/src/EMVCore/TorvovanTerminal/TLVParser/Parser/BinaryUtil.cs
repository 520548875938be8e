using System;
using System.Collections.Generic;
using System.Globalization;
using System.Text;
using System.Text.RegularExpressions;

namespace EMVCore.TorvovanTerminal.TLVParser.Parser
{
    /// <summary>
    /// Hex, byte and bit conversions used by the TLV parser and the MPI command builder.
    /// </summary>
    public static class BinaryUtil
    {
        /// <summary>
        /// Reads the leading hex digits as a number and keeps its low byte ("1" gives 0x01,
        /// "000000E2" gives 0xE2); a string without leading hex digits gives 0.
        /// </summary>
        public static byte ByteWithHexString(string hex)
        {
            return (byte)(IntWithHexString(hex) & 0xFF);
        }

        /// <summary>
        /// Two hex digits per byte; an odd-length string gets a leading 0, e.g. "150" gives 01 50.
        /// </summary>
        public static byte[] BytesWithHexString(string hex)
        {
            if (hex == null)
            {
                return null;
            }
            if (hex.Length % 2 != 0)
            {
                hex = "0" + hex;
            }
            byte[] bytes = new byte[hex.Length / 2];
            for (int i = 0; i < bytes.Length; i++)
            {
                bytes[i] = byte.Parse(hex.Substring(i * 2, 2), NumberStyles.HexNumber);
            }
            return bytes;
        }

        /// <summary>
        /// Eight upper-case hex digits, so a command code always gives its four bytes.
        /// </summary>
        public static string HexStringWithInt(uint value)
        {
            return value.ToString("X8");
        }

        public static string HexStringWithBytes(byte[] bytes)
        {
            if (bytes == null)
            {
                return null;
            }
            StringBuilder builder = new StringBuilder(bytes.Length * 2);
            foreach (byte b in bytes)
            {
                builder.Append(b.ToString("X2"));
            }
            return builder.ToString();
        }

        public static string StringWithBytes(byte[] bytes)
        {
            if (bytes == null)
            {
                return null;
            }
            return Encoding.UTF8.GetString(bytes);
        }

        /// <summary>
        /// The bits of the byte at index, most significant first, e.g. 0x1E gives "00011110"; no
        /// byte there gives an empty string.
        /// </summary>
        public static string BinaryStringWithBytes(byte[] bytes, uint index)
        {
            if (bytes == null || index >= bytes.Length)
            {
                return string.Empty;
            }
            return Convert.ToString(bytes[index], 2).PadLeft(8, '0');
        }

        public static byte ByteWithBytes(byte[] bytes)
        {
            return ByteWithBytes(bytes, 0);
        }

        /// <summary>
        /// A missing array or an index past its end gives 0.
        /// </summary>
        public static byte ByteWithBytes(byte[] bytes, uint index)
        {
            if (bytes == null || index >= bytes.Length)
            {
                return 0;
            }
            return bytes[index];
        }

        public static uint IntWithByte(byte value)
        {
            return value;
        }

        /// <summary>
        /// Reads the leading hex digits (at most eight significant ones are kept), e.g. "9000"
        /// gives 0x9000; null or no digits give 0.
        /// </summary>
        public static uint IntWithHexString(string hex)
        {
            uint value = 0;
            if (hex == null)
            {
                return value;
            }
            foreach (char c in hex)
            {
                int digit = Uri.IsHexDigit(c) ? Uri.FromHex(c) : -1;
                if (digit < 0)
                {
                    break;
                }
                value = (value << 4) | (uint)digit;
            }
            return value;
        }

        public static bool MatchInString(string str, string pattern)
        {
            return str != null && Regex.IsMatch(str, pattern);
        }

        /// <summary>
        /// Tag bytes (as many as the tag needs), BER length, then the value, e.g. tag 0x9F02 with
        /// two bytes gives 9F 02 02 v0 v1.
        /// </summary>
        public static byte[] SerializeWithTag(uint tag, byte[] value)
        {
            if (value == null)
            {
                value = new byte[0];
            }
            List<byte> tlv = new List<byte>();
            bool started = false;
            for (int shift = 24; shift >= 0; shift -= 8)
            {
                byte b = (byte)((tag >> shift) & 0xFF);
                if (b != 0 || started || shift == 0)
                {
                    tlv.Add(b);
                    started = true;
                }
            }
            int length = value.Length;
            if (length < 0x80)
            {
                tlv.Add((byte)length);
            }
            else
            {
                List<byte> lengthBytes = new List<byte>();
                for (int rest = length; rest > 0; rest >>= 8)
                {
                    lengthBytes.Insert(0, (byte)(rest & 0xFF));
                }
                tlv.Add((byte)(0x80 | lengthBytes.Count));
                tlv.AddRange(lengthBytes);
            }
            tlv.AddRange(value);
            return tlv.ToArray();
        }
    }
}
