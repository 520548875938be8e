using System.Collections;
using System.Data;
using System.Linq;
using System.Xml.Linq;
using BelmeTia.Others.Http;

namespace BelmeTia.Utility
{
    /// <summary>
    /// Reads the XML replies of the payment API:
    /// <code>
    /// &lt;response&gt;
    ///   &lt;resultCd&gt;..&lt;/resultCd&gt; &lt;errorMessage&gt;..&lt;/errorMessage&gt; &lt;appName/&gt; &lt;appVersion/&gt;
    ///   &lt;resultData&gt;&lt;KEY&gt;value&lt;/KEY&gt;... &lt;LIST&gt;&lt;COL&gt;v&lt;/COL&gt;..&lt;/LIST&gt;...&lt;/resultData&gt;
    /// &lt;/response&gt;
    /// </code>
    /// Leaf elements under resultData become ResultData entries; an element with child elements is
    /// one row of the table named after it (ListData of the nested reply).
    /// </summary>
    public class XMLParserEx
    {
        public TypeResultData GetResponseData(string xml)
        {
            TypeResultDataNest nest = GetResponseDataNest(xml);
            TypeResultData result = new TypeResultData();
            result.ResultCd = nest.ResultCd;
            result.ErrorMessage = nest.ErrorMessage;
            result.AppName = nest.AppName;
            result.AppVersion = nest.AppVersion;
            result.ResultData = nest.ResultData;
            return result;
        }

        public TypeResultDataNest GetResponseDataNest(string xml)
        {
            TypeResultDataNest result = new TypeResultDataNest();
            XElement root = XDocument.Parse(xml).Root;
            result.ResultCd = Text(root, "resultCd");
            result.ErrorMessage = Text(root, "errorMessage");
            result.AppName = Text(root, "appName");
            result.AppVersion = Text(root, "appVersion");
            XElement data = root.Element("resultData");
            if (data == null)
            {
                return result;
            }
            foreach (XElement item in data.Elements())
            {
                string name = item.Name.LocalName;
                if (!item.HasElements)
                {
                    result.ResultData[name] = item.Value;
                    continue;
                }
                DataTable table = result.ListData.Tables[name] ?? result.ListData.Tables.Add(name);
                DataRow row = table.NewRow();
                foreach (XElement field in item.Elements())
                {
                    if (!table.Columns.Contains(field.Name.LocalName))
                    {
                        table.Columns.Add(field.Name.LocalName);
                    }
                    row[field.Name.LocalName] = field.Value;
                }
                table.Rows.Add(row);
            }
            return result;
        }

        private static string Text(XElement parent, string name)
        {
            XElement element = parent.Element(name);
            return element == null ? string.Empty : element.Value;
        }
    }
}
