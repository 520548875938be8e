using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Text;

using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.Others.Http
{
    /// <summary>
    /// Outcome of one POST: whether a reply came (Result), its status, and its body as text.
    /// </summary>
    public class TypeResponseData
    {
        public bool Result;

        public HttpStatusCode StatusCode;

        public string Contents;

        /// <summary>
        /// Details a derived communication records about the exchange.
        /// </summary>
        public string PostData;
        public string ProtocolVersion;
        public string ContentEncoding;
        public long ContentLength;
        public string ContentType;
        public string Header;
        public string StatusDescription;
        public string ErrMsg;
        public long Time;
    }

    /// <summary>
    /// One form POST (application/x-www-form-urlencoded) to a URL.
    /// </summary>
    public class HttpCommunication
    {
        protected string _url;

        protected Dictionary<string, string> _dicParams;

        /// <summary>
        /// Milliseconds.
        /// </summary>
        protected int _timeout = 60000;

        /// <summary>
        /// When set, the reply body is a file: its bytes and final URL go to
        /// AppDelegate.ByteDownLoadFile and AppDelegate.DownLoadFileURL.
        /// </summary>
        protected bool _isDownload;

        public string Url
        {
            get { return _url; }
        }

        public Dictionary<string, string> DicParams
        {
            get { return _dicParams; }
        }

        public int Timeout
        {
            get { return _timeout; }
            set { _timeout = value; }
        }

        public bool IsDownload
        {
            get { return _isDownload; }
            set { _isDownload = value; }
        }

        public static HttpCommunication httpCommunicationWithURL(string url, Dictionary<string, string> dicParams)
        {
            HttpCommunication communication = new HttpCommunication();
            communication._url = url;
            communication._dicParams = dicParams;
            return communication;
        }

        /// <summary>
        /// Sends the parameters and waits for the reply. An HTTP error status is returned with
        /// Result true; no reply at all (refused, unreachable) gives Result false.
        /// </summary>
        public virtual TypeResponseData ExecutePost()
        {
            TypeResponseData data = new TypeResponseData();
            try
            {
                HttpWebRequest request = (HttpWebRequest)WebRequest.Create(_url);
                request.Method = "POST";
                request.ContentType = "application/x-www-form-urlencoded";
                request.Timeout = _timeout;
                byte[] body = Encoding.UTF8.GetBytes(FormBody());
                request.ContentLength = body.Length;
                using (Stream stream = request.GetRequestStream())
                {
                    stream.Write(body, 0, body.Length);
                }
                using (HttpWebResponse response = (HttpWebResponse)request.GetResponse())
                {
                    ReadResponse(response, data);
                }
            }
            catch (WebException ex)
            {
                HttpWebResponse response = ex.Response as HttpWebResponse;
                if (response != null)
                {
                    using (response)
                    {
                        ReadResponse(response, data);
                    }
                }
                else if (ex.Status == WebExceptionStatus.Timeout)
                {
                    data.Result = true;
                    data.StatusCode = HttpStatusCode.RequestTimeout;
                }
            }
            return data;
        }

        private string FormBody()
        {
            StringBuilder builder = new StringBuilder();
            if (_dicParams != null)
            {
                foreach (KeyValuePair<string, string> param in _dicParams)
                {
                    if (builder.Length > 0)
                    {
                        builder.Append('&');
                    }
                    builder.Append(Uri.EscapeDataString(param.Key)).Append('=').Append(Uri.EscapeDataString(param.Value ?? string.Empty));
                }
            }
            return builder.ToString();
        }

        private void ReadResponse(HttpWebResponse response, TypeResponseData data)
        {
            data.Result = true;
            data.StatusCode = response.StatusCode;
            using (MemoryStream memory = new MemoryStream())
            {
                response.GetResponseStream().CopyTo(memory);
                byte[] bytes = memory.ToArray();
                if (_isDownload)
                {
                    if (response.StatusCode == HttpStatusCode.OK)
                    {
                        AppDelegate.ByteDownLoadFile = bytes;
                        AppDelegate.DownLoadFileURL = response.ResponseUri.AbsoluteUri;
                    }
                    return;
                }
                data.Contents = Encoding.UTF8.GetString(bytes);
            }
        }
    }
}
