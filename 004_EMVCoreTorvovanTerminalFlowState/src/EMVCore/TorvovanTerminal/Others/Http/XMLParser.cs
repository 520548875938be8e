using System.Collections.Generic;
using System.Xml;

namespace EMVCore.TorvovanTerminal.Others.Http
{
    /// <summary>
    /// Reads a flat XML reply: every element that holds only text gives one entry, its name to
    /// its text (a later element of the same name wins).
    /// </summary>
    public class XMLParser
    {
        public const string Status_Code = "status_cd";
        public const string Status_OK = "OK";
        public const string Status_Name = "status_nm";

        /// <summary>
        /// Server time, yyyyMMddHHmmss.
        /// </summary>
        public const string Response_TimeStamp = "systime";

        public Dictionary<string, string> ParseXML(string xml)
        {
            Dictionary<string, string> values = new Dictionary<string, string>();
            if (string.IsNullOrEmpty(xml))
            {
                return values;
            }
            XmlDocument document = new XmlDocument();
            document.LoadXml(xml);
            foreach (XmlElement element in document.GetElementsByTagName("*"))
            {
                if (!element.HasChildNodes || (element.ChildNodes.Count == 1 && element.FirstChild is XmlText))
                {
                    values[element.Name] = element.InnerText;
                }
            }
            return values;
        }
    }
}
