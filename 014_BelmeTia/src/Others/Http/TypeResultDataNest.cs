/*
 * Holds a parsed API reply that can carry list data. Besides the scalar fields and Hashtable of
 * TypeResultData, it keeps a DataSet whose tables hold repeated rows. Both collections start empty
 * rather than null, so a new instance can be read without null checks.
 */
using System.Collections;
using System.Data;

namespace BelmeTia.Others.Http
{
    public class TypeResultDataNest
    {        private string resultCd;
        private Hashtable resultData = new Hashtable();
        private string errorMessage;
        /// <summary>
        /// BrandReceiptMessage looks up the LIST_DATA table here. DataSet.Tables[name] returns null
        /// when no such table exists, so an empty DataSet yields null rather than an error.
        /// </summary>
        private DataSet listData = new DataSet();
        private string appName;
        private string appVersion;

        public TypeResultDataNest()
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
        /// <para>listData を取得・設定します</para>
        /// </summary>
        public DataSet ListData
        {
            get
            {
                return this.listData;
            }
            // The setter accepts null, after which ListData.Tables would throw, unlike the empty
            // default.
            set
            {
                this.listData = value;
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
    }
}
