/*
 * Represents one decoded tag-length-value element: it records how many bytes its tag and length
 * fields took, its value length, its value bytes, and, for constructed tags, a map of decoded
 * children keyed by tag ID. TLVParser builds instances through TlvObjectWithTag, then sets
 * RawData, which also decides whether Data shows the value as text or hex, and fills
 * ConstructedTLVObject for constructed tags. IsConstructed drives both ConstructedTLVLength, which
 * the parser uses to step past a constructed value, and OutlineWithLevel, which renders the tree
 * as indented text.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Text;

namespace EMVCore.TorvovanTerminal.TLVParser.Parser
{
    public class TLVObject
    {
        private Tag tag;

        /// <summary>
        /// Number of bytes the tag occupied in the input, for example 2 for the tag bytes 9F 36 and
        /// 1 for 5A.
        /// </summary>
        private UInt32 tagLen;

        /// <summary>
        /// Number of bytes in the length field itself: 1 for the short form, or 1 plus the count of
        /// following bytes for the long form, for example 2 for 81 C8.
        /// </summary>
        private UInt32 lenLen;

        /// <summary>
        /// Value length in bytes, as read from the length field.
        /// </summary>
        private UInt32 length;

        private bool isRawData;

        private Byte[] rawData;

        public Tag Tag
        {
            get
            {
                return tag;
            }
        }

        public UInt32 TagLen
        {
            get
            {
                return tagLen;
            }
        }

        public UInt32 LenLen
        {
            get
            {
                return lenLen;
            }
        }

        /// <summary>
        /// Size of the whole encoded element; for example, tag 9F36 (2 bytes) plus length byte 02
        /// (1 byte) plus 2 value bytes gives 5.
        /// </summary>
        public UInt32 FullLength
        {
            get
            {
                return tagLen + lenLen + length;
            }
        }

        public UInt32 Length
        {
            get
            {
                return length;
            }
        }

        /// <summary>
        /// Renders the value as text when it has no control characters and as hex otherwise; the
        /// choice is fixed at the moment RawData is assigned.
        /// </summary>
        public String Data
        {
            get
            {
                if (IsRawData)
                {
                    return BinaryUtil.HexStringWithBytes(RawData);
                }
                else
                {
                    return BinaryUtil.StringWithBytes(RawData);
                }
            }
        }

        public Boolean IsRawData
        {
            get
            {
                return isRawData;
            }
        }

        public Byte[] RawData
        {
            get
            {
                return rawData;
            }
            set
            {
                rawData = value;
                // Reassigning RawData recomputes isRawData from the new bytes, so Data always
                // follows the current value.
                isRawData = !isPrintableString(rawData);
            }
        }

        /// <summary>
        /// Children of a constructed element, keyed by tag ID in hex. The parser stores one
        /// TLVObject per key, or an ArrayList of TLVObjects once a tag repeats.
        /// ConstructedTLVLength and OutlineWithLevel ignore values of any other type.
        /// </summary>
        private Dictionary<String, Object> constructedTLVObject = new Dictionary<string, object>();

        public Dictionary<String, Object> ConstructedTLVObject
        {
            get {
                return constructedTLVObject;
            }
            set {
                constructedTLVObject = value;
            }
        }

        /// <summary>
        /// The argument order is tag, tagLen, length, then lenLen; swapping length and lenLen would
        /// still compile but would give a wrong FullLength.
        /// </summary>
        public static TLVObject TlvObjectWithTag(Tag tag, UInt32 tagLen, UInt32 length, UInt32 lenLen)
        {
            return tlvObjectWithTag(tag, tagLen, length, lenLen);
        }


        private static TLVObject tlvObjectWithTag(Tag tag, UInt32 tagLen, UInt32 length, UInt32 lenLen)
        {
            TLVObject result = new TLVObject();
            result.tag = tag;
           
            result.length = length;
            result.tagLen = tagLen;
            result.lenLen = lenLen;
            return result;
        }

        /// <summary>
        /// Private, so instances can only be created through TlvObjectWithTag.
        /// </summary>
        private TLVObject(){

        }

        /// <summary>
        /// 是否包含子标签
        /// </summary>
        public Boolean IsConstructed()
        {
            // Shifts the tag ID right until it fits in one byte, which leaves the first tag byte;
            // for example, 0x9F36 becomes 0x9F and 0x70 stays 0x70.
            UInt32 tag = this.Tag.TagDescription.TagID;
            while (tag > 0xFF)
            {
                tag = tag >> 8;
            }
            UInt32 firstTag = tag;
            // Bit 0x20 of the first tag byte marks a constructed element, so 0x70 counts as
            // constructed and 0x9F does not. A first byte of 'c' (0x63) has that bit set, and only
            // this branch keeps it primitive.
            if (firstTag == 'H' || firstTag == 'c')
            {
                return false;
            }
            else
            {
                return (tag & 0x20) == 0x20;
            }
        }

        /// <summary>
        /// Sums the encoded size of every decoded child, recursing into constructed children rather
        /// than using their Length field. For example, the children 5A 02 xx xx and 9F 36 02 xx xx
        /// give 4 + 5 = 9. The parser advances past a constructed value by this sum.
        /// </summary>
        public UInt32 ConstructedTLVLength()
        {
            UInt32 value = 0;
            foreach (KeyValuePair<string, object> item in constructedTLVObject) {
                if (item.Value.GetType() == typeof(TLVObject)) {
                    TLVObject child = item.Value as TLVObject;
                    if (child.IsConstructed())
                    {
                        value += child.TagLen + child.LenLen + child.ConstructedTLVLength();
                    }
                    else {
                        value += child.FullLength;
                    }
                }
                else if (item.Value.GetType() == typeof(ArrayList))
                {
                    ArrayList tlvArray = item.Value as ArrayList;
                    // A repeated tag is held as an ArrayList, so each occurrence adds its own
                    // size.
                    foreach (TLVObject child in tlvArray) {
                        if (child.IsConstructed())
                        {
                            value += child.TagLen + child.LenLen + child.ConstructedTLVLength();
                        }
                        else {
                            value += child.FullLength;
                        }
                    }
                }

            }
            return value;
        }


        public String Outline()
        {
            return OutlineWithLevel(0);
        }

        /// <summary>
        /// Builds an indented text tree. A constructed element's header line gets one pair of
        /// dashes per level, its primitive children get one more pair, and its constructed children
        /// recurse at level + 1. For example, starting from level 0, a nested constructed child's
        /// header gets "--" and that child's primitive children get "----".
        /// </summary>
        public String OutlineWithLevel(UInt32 level) {
            StringBuilder builder = new StringBuilder();
            if (IsConstructed())
            {
                for (int i = 0; i < level; i++)
                {
                    builder.Append("--");
                }
                builder.AppendFormat("Tag：{0}  ", TagString(Tag.TagDescription.Tag));
                builder.AppendFormat("TagLen：{0}  ", TagLen);
                builder.AppendFormat("TagID：{0}  ", BinaryUtil.HexStringWithInt(Tag.TagDescription.TagID));
                builder.AppendFormat("Length：{0}  ", Length);
                builder.AppendLine();
                foreach (KeyValuePair<string, object> item in constructedTLVObject)
                {
                    if (item.Value.GetType() == typeof(TLVObject))
                    {
                        TLVObject child = item.Value as TLVObject;

                        if (child.IsConstructed())
                        {
                            builder.Append(child.OutlineWithLevel(level + 1));
                        }
                        else
                        {
                            // Using <= here produces one more pair of dashes than the parent
                            // header, so the child appears nested beneath it.
                            for (int i = 0; i <= level; i++)
                            {
                                builder.Append("--");
                            }
                            builder.AppendFormat("Tag：{0}  ", TagString(child.Tag.TagDescription.Tag));
                            builder.AppendFormat("TagLen：{0}  ", child.TagLen);
                            builder.AppendFormat("TagID：{0}  ", BinaryUtil.HexStringWithInt(child.Tag.TagDescription.TagID));
                            builder.AppendFormat("Length：{0}  ", child.Length);
                            builder.AppendFormat("rawData：{0}  ", BinaryUtil.HexStringWithBytes(child.RawData));
                            builder.AppendLine();
                            // The hex form is always printed; the text form is added only when the
                            // value contains no control characters.
                            if (isPrintableString(child.RawData))
                            {
                                builder.AppendFormat("stringData：{0}  ", child.Data);
                            }
                            builder.AppendLine();
                            
                        }
                    }
                    else if (item.Value.GetType() == typeof(ArrayList))
                    {
                        ArrayList TLVArray = item.Value as ArrayList;
                        foreach (TLVObject child in TLVArray) {
                            if (child.IsConstructed())
                            {
                                builder.Append(child.OutlineWithLevel(level + 1));
                            }
                            else
                            {
                                for (int i = 0; i <= level; i++)
                                {
                                    builder.Append("--");
                                }
                                builder.AppendFormat("Tag：{0}  ", TagString(child.Tag.TagDescription.Tag));
                                builder.AppendFormat("TagLen：{0}  ", child.TagLen);
                                builder.AppendFormat("TagID：{0}  ", BinaryUtil.HexStringWithInt(child.Tag.TagDescription.TagID));
                                builder.AppendFormat("Length：{0}  ", child.Length);
                                builder.AppendFormat("rawData：{0}  ", BinaryUtil.HexStringWithBytes(child.RawData));
                                builder.AppendLine();
                                if (isPrintableString(child.RawData))
                                {
                                    builder.AppendFormat("stringData：{0}  ", child.Data);
                                }
                                builder.AppendLine();

                            }
                        }
                    }
                }
            }
            else
            {
                // A primitive element outlined on its own gets no dash prefix, whatever level is
                // passed in.
                builder.AppendFormat("Tag：{0}  ", TagString(Tag.TagDescription.Tag));
                builder.AppendFormat("TagLen：{0}  ", TagLen);
                builder.AppendFormat("TagID：{0}  ", BinaryUtil.HexStringWithInt(Tag.TagDescription.TagID));
                builder.AppendFormat("Length：{0}  ", Length);
                builder.AppendFormat("rawData：{0}  ", BinaryUtil.HexStringWithBytes(RawData));
                builder.AppendLine();
                if (isPrintableString(RawData))
                {
                    builder.AppendFormat("stringData：{0}  ", Data);
                }
                builder.AppendLine();
            }
            return builder.ToString();
        }

        private Boolean isPrintableString(Byte[] data)
        {
            // Decodes the bytes to a string with BinaryUtil.StringWithBytes, then applies the
            // character check below.
            return isPrintableString(BinaryUtil.StringWithBytes(data));
        }

        private Boolean isPrintableString(String str)
        {
            // Null counts as not printable. An empty value counts as printable, so an empty
            // RawData leaves isRawData false and Data treats it as text.
            if (str == null)
            {
                return false;
            }
            else if (str.Length == 0)
            {
                return true;
            }
            else
            {
                // The pattern looks for any character in the control range 0x00-0x1F; the
                // string is printable only when none is found.
                return !BinaryUtil.MatchInString(str, "[\x00-\x1F]");
            }
        }

        /// <summary>
        /// Enum.GetName returns null for a value that has no named TLVTag member, and formatting
        /// null yields an empty string, so an unknown tag prints as blank.
        /// </summary>
        private String TagString(TLVTag tag)
        {
            String tagString;
            tagString = String.Format("{0}", Enum.GetName(typeof(TLVTag), tag));
            return tagString;
        }


    }
}
