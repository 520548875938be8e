/*
 * Wraps a numeric tag in a Description obtained from Description.DescriptionWithTag. Instances can
 * only be created through TagWithTag, and Outline prints the description's outline followed by the
 * tag value in hex.
 */
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using System;

namespace EMVCore.TorvovanTerminal.TLVParser.Parser
{
    public class Tag
    {

        private Description tagDescription;

        public Description TagDescription
        {
            get
            {
                return tagDescription;
            }
            set
            {
                tagDescription = value;
            }
        }

        /// <summary>
        /// The cast to TLVTag succeeds for any number, even one with no named member, so an unknown
        /// tag still yields a Tag.
        /// </summary>
        public static Tag TagWithTag(UInt32 tag) {
            return tagWithTag((TLVTag)tag);
        }

        private Tag()
        {

        }

        private static Tag tagWithTag(TLVTag tag)
        {
            Tag result = new Tag();
            result.TagDescription = Description.DescriptionWithTag(tag);
            return result;
        }

        public String Outline() {
            return String.Format("{0}({1})", this.TagDescription.Outline(), BinaryUtil.HexStringWithInt((UInt32)this.TagDescription.Tag));
        }
    }
}
