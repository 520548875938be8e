using System;
using System.Collections;
using System.Collections.Generic;

using EMVCore.Common;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.TorvovanManager
{
    /// <summary>
    /// Helpers over reader responses: TLV look-up, device status notices, configuration versions
    /// and the READ BINARY / STREAM BINARY command headers for chunked file transfer.
    /// </summary>
    public static class MPIUtil
    {
        /// <summary>
        /// Status codes (tag C3) of the Terminal Status Changed notice (template E6).
        /// </summary>
        public const byte DEVICE_STATUS_POWERED_ON = 0x00;

        public const byte DEVICE_STATUS_REBOOTING = 0x04;

        /// <summary>
        /// Largest chunk one READ BINARY asks for, so a reply fits one frame.
        /// </summary>
        public const uint READ_BINARY_CHUNK_SIZE = 0xF0;

        /// <summary>
        /// Largest chunk one STREAM BINARY header announces.
        /// </summary>
        public const ulong STREAM_BINARY_CHUNK_SIZE = 0x1000;

        /// <summary>
        /// Seconds the reader waits for the streamed bytes (Stream_timeout).
        /// </summary>
        public const byte STREAM_BINARY_TIMEOUT = 0x0A;

        public static TLVObject TlvObjectForDictionary(Dictionary<string, object> dictionary, TLVTag tag)
        {
            return TlvObjectForDictionary(dictionary, tag, 0);
        }

        /// <summary>
        /// Searches the TLV tree depth first, constructed values included, and returns the
        /// index-th object with the tag (0 is the first), or null when there are fewer.
        /// </summary>
        public static TLVObject TlvObjectForDictionary(Dictionary<string, object> dictionary, TLVTag tag, uint index)
        {
            List<TLVObject> found = new List<TLVObject>();
            CollectTlvObjects(dictionary, (uint)tag, found);
            return index < found.Count ? found[(int)index] : null;
        }

        private static void CollectTlvObjects(Dictionary<string, object> dictionary, uint tagID, List<TLVObject> found)
        {
            if (dictionary == null)
            {
                return;
            }
            foreach (KeyValuePair<string, object> item in dictionary)
            {
                foreach (TLVObject tlvObject in TlvObjects(item.Value))
                {
                    if (tlvObject.Tag.TagDescription.TagID == tagID)
                    {
                        found.Add(tlvObject);
                    }
                    if (tlvObject.IsConstructed())
                    {
                        CollectTlvObjects(tlvObject.ConstructedTLVObject, tagID, found);
                    }
                }
            }
        }

        private static IEnumerable<TLVObject> TlvObjects(object value)
        {
            if (value is TLVObject)
            {
                yield return (TLVObject)value;
            }
            else if (value is ArrayList)
            {
                foreach (TLVObject tlvObject in (ArrayList)value)
                {
                    yield return tlvObject;
                }
            }
        }

        /// <summary>
        /// True for the notice the reader sends once it is powered on and ready on the port.
        /// </summary>
        public static bool IsDeviceConnected(ResponseData response)
        {
            return IsTerminalStatus(response, DEVICE_STATUS_POWERED_ON);
        }

        /// <summary>
        /// True for the notice the reader sends before it restarts.
        /// </summary>
        public static bool IsDeviceRebooted(ResponseData response)
        {
            return IsTerminalStatus(response, DEVICE_STATUS_REBOOTING);
        }

        private static bool IsTerminalStatus(ResponseData response, byte status)
        {
            if (response == null)
            {
                return false;
            }
            TLVObject statusChanged = TlvObjectForDictionary(response.Tlv, TLVTag.Terminal_Status_Changed);
            if (statusChanged == null)
            {
                return false;
            }
            TLVObject statusCode = TlvObjectForDictionary(statusChanged.ConstructedTLVObject, TLVTag.Status_Code);
            return statusCode != null && statusCode.RawData.Length > 0 && statusCode.RawData[0] == status;
        }

        /// <summary>
        /// Maps each configuration file name (Identifier) to its Version, from the Configuration
        /// Information templates (ED) of a GET CONFIGURATION reply.
        /// </summary>
        public static Dictionary<string, string> ConfigVersionsWithConfigRoot(Dictionary<string, object> configRoot)
        {
            Dictionary<string, string> versions = new Dictionary<string, string>();
            object value;
            if (configRoot == null || !configRoot.TryGetValue(BinaryUtil.HexStringWithInt((uint)TLVTag.Configuration_Information), out value))
            {
                return versions;
            }
            foreach (TLVObject config in TlvObjects(value))
            {
                TLVObject name = TlvObjectForDictionary(config.ConstructedTLVObject, TLVTag.Identifier);
                TLVObject version = TlvObjectForDictionary(config.ConstructedTLVObject, TLVTag.Version);
                if (name != null && version != null)
                {
                    versions[name.Data] = version.Data;
                }
            }
            return versions;
        }

        /// <summary>
        /// READ BINARY for the chunk at offset: the data field holds the offset and the length as
        /// 4-byte big-endian numbers. readLength is set to the chunk length asked for, which is
        /// always READ_BINARY_CHUNK_SIZE.
        /// </summary>
        public static byte[] ReadBinaryCommandWithFileSize(uint fileSize, uint offset, ref uint readLength)
        {
            readLength = READ_BINARY_CHUNK_SIZE;
            byte[] data = new byte[8];
            BigEndian(offset).CopyTo(data, 0);
            BigEndian(readLength).CopyTo(data, 4);
            return MPICommandCreater.CommandWithType(MPICommandType.ReadBinary, null, null, data);
        }

        /// <summary>
        /// STREAM BINARY header for the next chunk of binary from offset; the caller writes the raw
        /// chunk right after it. chunkLength is set to the chunk size (at most
        /// STREAM_BINARY_CHUNK_SIZE).
        /// </summary>
        public static byte[] StreamBinaryCommandWithBinary(byte[] binary, ulong offset, ref ulong chunkLength)
        {
            ulong total = binary == null ? 0 : (ulong)binary.LongLength;
            chunkLength = offset >= total ? 0 : Math.Min(STREAM_BINARY_CHUNK_SIZE, total - offset);

            List<byte> tlv = new List<byte>();
            tlv.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.Stream_Offset, BigEndian((uint)offset)));
            tlv.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.Stream_Size, BigEndian((uint)chunkLength)));
            tlv.AddRange(BinaryUtil.SerializeWithTag((uint)TLVTag.Stream_timeout, new byte[] { STREAM_BINARY_TIMEOUT }));
            return MPICommandCreater.CommandWithType(MPICommandType.StreamBinary, null, null,
                BinaryUtil.SerializeWithTag((uint)TLVTag.Command_Data, tlv.ToArray()));
        }

        private static byte[] BigEndian(uint value)
        {
            return new byte[] { (byte)(value >> 24), (byte)(value >> 16), (byte)(value >> 8), (byte)value };
        }
    }
}
