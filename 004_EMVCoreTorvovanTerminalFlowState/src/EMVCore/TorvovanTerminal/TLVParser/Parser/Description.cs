using System;

namespace EMVCore.TorvovanTerminal.TLVParser.Parser
{
    /// <summary>
    /// What a tag number stands for: the TLVTag value and its name.
    /// </summary>
    public class Description
    {
        private TLVTag tag;

        public TLVTag Tag
        {
            get { return tag; }
        }

        public UInt32 TagID
        {
            get { return (UInt32)tag; }
        }

        public static Description DescriptionWithTag(TLVTag tag)
        {
            Description description = new Description();
            description.tag = tag;
            return description;
        }

        /// <summary>
        /// The TLVTag member name, or UNKNOWN for a number with no named member.
        /// </summary>
        public String Outline()
        {
            String name = Enum.GetName(typeof(TLVTag), tag);
            return name ?? TLVTag.UNKNOWN.ToString();
        }
    }
}
