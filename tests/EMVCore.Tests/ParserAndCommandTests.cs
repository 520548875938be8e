using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using EMVCore.TorvovanTerminal.TLVParser;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TorvovanManager;
using Xunit;

namespace EMVCore.Tests
{
    public class ParserAndCommandTests
    {
        [Fact]
        public void TlvParserReadsMultiByteTagsLongLengthsNestingAndRepeats()
        {
            byte[] log = Enumerable.Repeat((byte)0xA5, 200).ToArray();
            List<byte> inner = new List<byte> { 0x9F, 0x1E, 0x03, (byte)'S', (byte)'N', (byte)'1' };
            inner.AddRange(new byte[] { 0xEF, 0x04, 0xDF, 0x0D, 0x01, (byte)'a' });
            inner.AddRange(new byte[] { 0xEF, 0x04, 0xDF, 0x0D, 0x01, (byte)'b' });
            List<byte> data = new List<byte> { 0xE1, (byte)inner.Count };
            data.AddRange(inner);
            data.AddRange(new byte[] { 0xDF, 0xA2, 0x0A, 0x81, 0xC8 });
            data.AddRange(log);

            Dictionary<string, object> tlv = TLVParser.DecodeWithBytes(data.ToArray());

            // The cursor lands after the constructed E1, and the 81 C8 length reads 200 bytes.
            Assert.Equal(new[] { "000000E1", "00DFA20A" }, tlv.Keys.ToArray());
            Assert.Equal(log, ((TLVObject)tlv["00DFA20A"]).RawData);
            TLVObject template = (TLVObject)tlv["000000E1"];
            Assert.Equal("SN1", ((TLVObject)template.ConstructedTLVObject["00009F1E"]).Data);
            // A tag seen twice on one level becomes a list in input order, and the flows'
            // lookup finds each occurrence.
            Assert.Equal(2, ((ArrayList)template.ConstructedTLVObject["000000EF"]).Count);
            Assert.Equal("b", MPIUtil.TlvObjectForDictionary(tlv, TLVTag.Identifier, 1).Data);

            // A binary value with a printable byte among control bytes reads as hex.
            Assert.Equal("014102", ((TLVObject)TLVParser.DecodeWithBytes(new byte[] { 0x9F, 0x26, 0x03, 0x01, 0x41, 0x02 })["00009F26"]).Data);

            // A length beyond the bytes given is refused rather than read past the end.
            Assert.Throws<ArgumentException>(() => TLVParser.DecodeWithBytes(new byte[] { 0x9F, 0x02, 0x06, 0x00, 0x01 }));
        }

        [Fact]
        public void CommandBuilderFramesCodeParametersDataLeAndChecksum()
        {
            // SELECT FILE 00 A4, P1 01 P2 00, UTF-8 data with its length byte, then Le.
            byte[] select = MPICommandCreater.CommandWithType(MPICommandType.SelectFile, "01", "00", "emv.cfg", "00");
            List<byte> expected = new List<byte> { 0x01, 0x00, (byte)(4 + 1 + 7 + 1), 0x00, 0xA4, 0x01, 0x00, 7 };
            expected.AddRange(Encoding.UTF8.GetBytes("emv.cfg"));
            expected.Add(0x00);
            expected.Add(expected.Aggregate((byte)0, (a, b) => (byte)(a ^ b)));
            Assert.Equal(expected.ToArray(), select);

            // Without data or Le the frame is the header, the four code bytes and the checksum.
            Assert.Equal(new byte[] { 0x01, 0x00, 0x04, 0xD0, 0x00, 0x00, 0x00, 0xD5 }, MPICommandCreater.CommandWithType(MPICommandType.ResetDevice));

            // Hex-string data is sent as the bytes it spells.
            byte[] hex = MPICommandCreater.CommandWithTypeHexString(MPICommandType.StartTransaction, null, null, "9C0100");
            Assert.Equal(new byte[] { 0x03, 0x9C, 0x01, 0x00 }, hex.Skip(7).Take(4).ToArray());
            Assert.Equal(0, hex.Aggregate((byte)0, (a, b) => (byte)(a ^ b)));
        }
    }
}
