/*
 * Holds the parsed fields of a flat API reply: result code, error message, application name and
 * version, and a Hashtable of result values; every property is a plain field accessor with no
 * logic.
 */
using System.Collections;

namespace BelmeTia.Others.Http
{
    public class TypeResultData
    {
        private string resultCd;
        private string errorMessage;
        private string appName;
        private string appVersion;
        /// <summary>
        /// Starts null, so code reading ResultData must assign a table first or check for null.
        /// </summary>
        private Hashtable resultData;
        public TypeResultData()
        {
        }
        /// <summary>
        /// <para>resultCd を取得・設定します</para>
        /// </summary>
        public string ResultCd
        {
            get
            {
                return this.resultCd;
            }
            set
            {
                this.resultCd = value;
            }
        }

        /// <summary>
        /// <para>errorMessage を取得・設定します</para>
        /// </summary>
        public string ErrorMessage
        {
            get
            {
                return this.errorMessage;
            }
            set
            {
                this.errorMessage = value;
            }
        }

        /// <summary>
        /// <para>appName を取得・設定します</para>
        /// </summary>
        public string AppName
        {
            get
            {
                return this.appName;
            }
            set
            {
                this.appName = value;
            }
        }

        /// <summary>
        /// <para>appVersion を取得・設定します</para>
        /// </summary>
        public string AppVersion
        {
            get
            {
                return this.appVersion;
            }
            set
            {
                this.appVersion = value;
            }
        }

        /// <summary>
        /// <para>resultData を取得・設定します</para>
        /// </summary>
        public Hashtable ResultData
        {
            get
            {
                return this.resultData;
            }
            set
            {
                this.resultData = value;
            }
        }
    }
}
