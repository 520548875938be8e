/*
 * Decodes a byte sequence of BER-style TLV elements into a dictionary keyed by the hex form of
 * each tag ID. Each pass reads a tag, then a short- or long-form length, checks that the value
 * fits in the bytes that remain, and builds a TLVObject. A constructed tag is decoded recursively
 * from a copy of its value and is skipped by the summed size of its children. When a key repeats,
 * its entry changes from a single TLVObject to an ArrayList of them, in input order.
 */
using System;
using System.Collections;
using System.Collections.Generic;

namespace EMVCore.TorvovanTerminal.TLVParser.Parser
{
    public static class TLVParser
    {
        /// <summary>
        /// A null or empty input returns an empty dictionary.
        /// </summary>
        public static Dictionary<String, Object> DecodeWithBytes(Byte[] bytes)
        {
            Dictionary<String, Object> result = new Dictionary<string, object>();
           
            for (int i = 0; bytes != null && i < bytes.Length; )
            {
                byte firstByte = BinaryUtil.ByteWithBytes(bytes, (uint)i);
                uint firstTag = BinaryUtil.IntWithByte(firstByte);
                uint tag = firstTag;
                uint dataLen = 1;

                // When the low five bits are all set, the tag continues into the following bytes:
                // each byte with bit 0x80 set is appended, and the first byte without that bit
                // ends the tag. For example, 9F 36 gives tag 0x9F36 with dataLen 2, while a single
                // 5A gives 0x5A with dataLen 1.
                if ((firstTag & 0x1F) == 0x1F)
                {
                    for (int j = i + 1; j < bytes.Length; j++)
                    {
                        byte tmpByte = BinaryUtil.ByteWithBytes(bytes, (uint)j);
                        uint secondTag = BinaryUtil.IntWithByte(tmpByte);
                        tag = (tag << 8) + secondTag;
                        dataLen++;
                        if ((secondTag & 0x80) != 0x80)
                        {
                            break;
                        }
                    }
                }
                // A tag value of 0x0F ends decoding at this nesting level, and any bytes after it
                // are not read.
                if (tag == 0x0F)
                {
                    break;
                }
                Tag objTag = Tag.TagWithTag(tag);

                i += (int)dataLen;
                byte fLenByte = BinaryUtil.ByteWithBytes(bytes, (uint)i);

                UInt32 lenInBytes = 0;
                UInt32 lengthLen = 1;

                // In the long form, the low seven bits give the count of big-endian length bytes
                // that follow; for example, 81 C8 gives a length of 200 with lengthLen 2. In the
                // short form the byte itself is the length; for example, 05 gives 5.
                if ((fLenByte & 0x80) == 0x80)
                {
                    UInt32 lenByteCount = (UInt32)(fLenByte & 0x7F & 0xFF);
                    // More than four count bytes cannot fit in a UInt32 length, so such inputs
                    // throw.
                    if (lenByteCount > sizeof(UInt32))
                    {
                        throw new ArgumentException("TLV length field is too long.");
                    }
                    for (UInt32 j = 1; j <= lenByteCount; j++)
                    {
                        lenInBytes = (lenInBytes << 8) + BinaryUtil.IntWithByte(BinaryUtil.ByteWithBytes(bytes, (uint)i + j));
                        lengthLen++;
                    }
                }
                else
                {
                    lenInBytes = (UInt32)(fLenByte & 0x7F & 0xFF);
                }
                i += (int)lengthLen;

                // The comparison is done as long so that a length close to UInt32.MaxValue cannot
                // wrap around; a value that would run past the end of the buffer throws instead of
                // being copied.
                if ((long)lenInBytes > (long)bytes.Length - i)
                {
                    throw new ArgumentException("TLV length exceeds the available data.");
                }

                TLVObject tlvObject = TLVObject.TlvObjectWithTag(objTag, dataLen, lenInBytes, lengthLen);

                // RawData keeps the whole constructed value while its children are decoded
                // separately. i then advances by ConstructedTLVLength, which equals lenInBytes
                // when the children fill the value exactly.
                if (tlvObject.IsConstructed())
                {
                    tlvObject.RawData = new Byte[lenInBytes];
                    Array.Copy(bytes, i, tlvObject.RawData, 0, lenInBytes);
                    tlvObject.ConstructedTLVObject = getConstructedTLVObjectWithBytes(bytes, (UInt32)i, lenInBytes);
                    i += (int)tlvObject.ConstructedTLVLength();
                }
                else
                {
                    Byte[] value = new Byte[tlvObject.Length];
                    Array.Copy(bytes, i, value, 0, tlvObject.Length);
                    tlvObject.RawData = value;
                    i += (int)tlvObject.Length;
                }
                // The first occurrence of a key is stored as the object itself. A second
                // occurrence turns the entry into an ArrayList holding both, and later ones are
                // appended to it, so callers must check the value's type.
                String key = BinaryUtil.HexStringWithInt(tlvObject.Tag.TagDescription.TagID);
                Object subObj = null;
                if (result.ContainsKey(key)) {
                    subObj = result[key];
                }
                if (subObj == null)
                {
                    result[key] = tlvObject;
                }
                else
                {
                    if (subObj.GetType() == typeof(TLVObject))
                    {
                        ArrayList repeats = new ArrayList();
                        repeats.Add(subObj);
                        repeats.Add(tlvObject);
                        result[key] = repeats;
                    }
                    else if (subObj.GetType() == typeof(ArrayList))
                    {
                        ArrayList repeats = (ArrayList)subObj;
                        repeats.Add(tlvObject);
                        result[key] = repeats;
                    }
                }
                
            }
            return result;

        }

        /// <summary>
        /// Copies the value range so the nested decode starts at offset zero and checks its bounds
        /// against the parent's value rather than the whole input.
        /// </summary>
        private static Dictionary<String, Object> getConstructedTLVObjectWithBytes(Byte[] bytes, UInt32 offset, UInt32 len)
        {
            Byte[] value = new Byte[len];
            Array.Copy(bytes, offset, value, 0, len);
            return DecodeWithBytes(value);
        }

    }
}
