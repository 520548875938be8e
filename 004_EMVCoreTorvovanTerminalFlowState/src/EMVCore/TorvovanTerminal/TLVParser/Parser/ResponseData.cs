using System;
using System.Collections.Generic;

namespace EMVCore.TorvovanTerminal.TLVParser.Parser
{
    /// <summary>
    /// One reader response frame: NAD, PCB, LEN, body, SW1 SW2 and the XOR check byte (LRC), the
    /// same layout MPICommandCreater uses for commands. PCB bit 0x01 marks a chained part (body
    /// only, more parts follow), bit 0x40 an unsolicited message.
    /// </summary>
    public class ResponseData
    {
        private const byte PCB_CHAIN = 0x01;

        private const byte PCB_UNSOLICITED = 0x40;

        private const int HEADER_LENGTH = 3;

        /// <summary>
        /// Bytes of a frame that is still arriving; SplitResponse keeps them until the rest comes.
        /// </summary>
        private static byte[] pending = new byte[0];

        private static readonly object pendingLock = new object();

        private byte[] raw;
        private byte[] nad;
        private byte pcb;
        private byte[] body;
        private byte[] sw1;
        private byte[] sw2;
        private byte[] lrc;
        private Dictionary<string, object> tlv;

        public byte[] Raw { get { return raw; } }

        public byte[] Nad { get { return nad; } }

        public byte[] Body { get { return body; } }

        public byte[] Sw1 { get { return sw1; } }

        public byte[] Sw2 { get { return sw2; } }

        public byte[] Lrc { get { return lrc; } }

        /// <summary>
        /// SW1 and SW2 as hex, e.g. "9000".
        /// </summary>
        public string Sw
        {
            get { return BinaryUtil.HexStringWithBytes(sw1) + BinaryUtil.HexStringWithBytes(sw2); }
        }

        /// <summary>
        /// The body decoded as TLV; a body that is not TLV (file data) gives an empty dictionary.
        /// </summary>
        public Dictionary<string, object> Tlv
        {
            get
            {
                if (tlv == null)
                {
                    try
                    {
                        tlv = TLVParser.DecodeWithBytes(body);
                    }
                    catch (Exception)
                    {
                        tlv = new Dictionary<string, object>();
                    }
                }
                return tlv;
            }
        }

        public string SW()
        {
            return Sw;
        }

        public bool IsSuccess()
        {
            return BinaryUtil.ByteWithBytes(sw1) == 0x90 && BinaryUtil.ByteWithBytes(sw2) == 0x00;
        }

        public bool IsChainResponse()
        {
            return (pcb & PCB_CHAIN) == PCB_CHAIN;
        }

        public bool IsUnsolicitedResponse()
        {
            return !IsChainResponse() && (pcb & PCB_UNSOLICITED) == PCB_UNSOLICITED;
        }

        public bool IsSolicitedResponse()
        {
            return !IsChainResponse() && !IsUnsolicitedResponse();
        }

        /// <summary>
        /// Cuts the received bytes into whole frames (3 header bytes + LEN + LRC). A frame that is
        /// not complete yet is kept and finished by the bytes of the next call.
        /// </summary>
        public static Array SplitResponse(byte[] data)
        {
            List<byte[]> frames = new List<byte[]>();
            lock (pendingLock)
            {
                byte[] buffer = new byte[pending.Length + data.Length];
                pending.CopyTo(buffer, 0);
                data.CopyTo(buffer, pending.Length);

                int offset = 0;
                while (buffer.Length - offset >= HEADER_LENGTH)
                {
                    int frameLength = HEADER_LENGTH + buffer[offset + 2] + 1;
                    if (buffer.Length - offset < frameLength)
                    {
                        break;
                    }
                    byte[] frame = new byte[frameLength];
                    Array.Copy(buffer, offset, frame, 0, frameLength);
                    frames.Add(frame);
                    offset += frameLength;
                }
                pending = new byte[buffer.Length - offset];
                Array.Copy(buffer, offset, pending, 0, pending.Length);
            }
            return frames.ToArray();
        }

        /// <summary>
        /// Splits one frame into its parts. The parts are taken from the frame's real length, not
        /// from LEN, so a chain joined by EAManager (LEN 0xFF) parses as one response.
        /// </summary>
        public static ResponseData ParseResponse(byte[] data)
        {
            ResponseData response = new ResponseData();
            response.raw = data ?? new byte[0];
            int length = response.raw.Length;
            response.nad = Part(response.raw, 0, Math.Min(1, length));
            response.pcb = BinaryUtil.ByteWithBytes(response.raw, 1);
            int trailer = response.IsChainResponse() ? 1 : 3;
            int bodyLength = Math.Max(0, length - HEADER_LENGTH - trailer);
            response.body = Part(response.raw, HEADER_LENGTH, bodyLength);
            if (response.IsChainResponse())
            {
                response.sw1 = new byte[0];
                response.sw2 = new byte[0];
            }
            else
            {
                response.sw1 = Part(response.raw, length - 3, length >= HEADER_LENGTH + 3 ? 1 : 0);
                response.sw2 = Part(response.raw, length - 2, length >= HEADER_LENGTH + 3 ? 1 : 0);
            }
            response.lrc = Part(response.raw, length - 1, length > HEADER_LENGTH ? 1 : 0);
            return response;
        }

        private static byte[] Part(byte[] data, int offset, int count)
        {
            byte[] part = new byte[count];
            if (count > 0)
            {
                Array.Copy(data, offset, part, 0, count);
            }
            return part;
        }
    }
}
