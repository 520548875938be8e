/*
 * Sends form-encoded POST requests for a named API and turns the reply, or the failure, into a
 * TypeResponseData. A factory copies URL, parameters and timeout from a base HttpCommunication and
 * attaches the API name. ExecutePost then installs a certificate check, builds the body with
 * BuildPostData, sends it and reads the whole response as UTF-8 text. One static container keeps
 * cookies across all instances: each request is seeded from it, cookies present after the response
 * are merged back, and a URL_FORWARD_EMV request clears it first. Each call also changes
 * process-wide ServicePointManager settings.
 */
using EMVCore.TorvovanTerminal.Others.Http;

using BelmeTia.Common;
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Security;
using System.Reflection;
using System.Security.Cryptography.X509Certificates;
using System.Text;

namespace BelmeTia.Others.Http
{
    public class HttpCommunicationEx : HttpCommunication
    {
        /// <summary>
        /// API name that supplies the request value in the body and decides whether the shared
        /// cookies are cleared before sending.
        /// </summary>
        private PawAPINames pawApiName;
        /// <summary>
        /// Created on the first ExecutePost and then reused, so the same delegate instance can be
        /// removed from and re-added to the global validation chain.
        /// </summary>
        private static RemoteCertificateValidationCallback certificateValidationCallback;
        private HttpCommunicationEx()
            : base()
        {
        }

        /// <summary>
        /// Takes the URL, parameters and timeout of a base instance built by
        /// HttpCommunication.httpCommunicationWithURL, so the derived request carries the same
        /// settings plus the API name.
        /// </summary>
        private HttpCommunicationEx(HttpCommunication httpCommunication, PawAPINames pawApiName)
            : this()
        {
            _url = httpCommunication.Url;
            _dicParams = httpCommunication.DicParams;
            _timeout = httpCommunication.Timeout;
            this.pawApiName = pawApiName;
        }

        /// <summary>
        /// Only placeholders {0}, {3} and {5} appear, so appId and appPass come from the literal
        /// text and the other arguments BuildPostData passes are not written; requestDateTime is
        /// always sent empty.
        /// </summary>
        private static readonly string postDataFormat = "appId=BELMETIA_TERMINAL&appVer={0}&appPass=6&request={3}&requestDateTime=&language={5}";
        private static readonly string paramFormat = "&{0}={1}";
        private static readonly string appInfoKey = "appInfo";

        /// <summary>
        /// Shared by every instance and thread; null means not yet created, which
        /// GetCookieContainer turns into a new empty container.
        /// </summary>
        private static CookieContainer cookieContainer = null;
        protected PawAPINames PawApiName
        {
            get
            {
                return this.pawApiName;
            }
        }

        public PawAPINames GetPawApiName()
        {
            return PawApiName;
        }
        public static HttpCommunicationEx httpCommunicationExWithURL(string url, Dictionary<string, string> dicParams, PawAPINames pawApiName)
        {
            return new HttpCommunicationEx(HttpCommunication.httpCommunicationWithURL(url, dicParams), pawApiName);
        }
        /// <summary>
        /// The timeout later goes to HttpWebRequest.Timeout, so it is in milliseconds.
        /// </summary>
        public static HttpCommunicationEx httpCommunicationExWithURL(string url, Dictionary<string, string> dicParams, PawAPINames pawApiName, int timeout)
        {
            HttpCommunicationEx httpCommunicationEx = httpCommunicationExWithURL(url, dicParams, pawApiName);
            httpCommunicationEx.Timeout = timeout;
            return httpCommunicationEx;
        }

        /// <summary>
        /// The body keeps a fixed order: header fields, then each parameter in dictionary
        /// enumeration order, then an empty appInfo field. Example: { "id": "a&amp;b" } gives
        /// "...&amp;language=L&amp;id=a&amp;amp;b&amp;appInfo=".
        /// </summary>
        private static string BuildPostData(Dictionary<string, string> dicParams, PawAPINames pawApiName)
        {
            StringBuilder stringBuilder = new StringBuilder();

            // PawAppDelegate.AppVersion is itself used as a format string, filled with the entry
            // assembly's title as {0} and its version as {1}.
            string appVer = string.Format(PawAppDelegate.AppVersion, ((AssemblyTitleAttribute)Attribute.GetCustomAttribute(System.Reflection.Assembly.GetEntryAssembly(), typeof(AssemblyTitleAttribute))).Title, System.Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString());
            stringBuilder.AppendFormat(postDataFormat, appVer, PawAppDelegate.AppId, PawAppDelegate.AppPass, PawConstant.GetApiName(pawApiName), string.Empty, PawAppDelegate.Language);
            foreach (KeyValuePair<string, string> param in dicParams)
            {
                // Values are not URL-encoded; only & becomes &amp; and each backslash is doubled.
                // Null or empty values are sent as an empty field, and keys are written unchanged.
                stringBuilder.AppendFormat(HttpCommunicationEx.paramFormat, param.Key, (!string.IsNullOrEmpty(param.Value)) ? param.Value.Replace("&", "&amp;").Replace("\\", "\\\\") : string.Empty);
            }
            stringBuilder.AppendFormat(HttpCommunicationEx.paramFormat, HttpCommunicationEx.appInfoKey, string.Empty);

            return stringBuilder.ToString();
        }

        private static void SetCookieContainer(CookieContainer container)
        {
            cookieContainer = container;
        }

        /// <summary>
        /// Creates the shared container on demand so callers never get null, including right after
        /// ExecutePost sets it to null.
        /// </summary>
        private static CookieContainer GetCookieContainer()
        {
            if (cookieContainer == null)
            {
                cookieContainer = new CookieContainer();
            }
            return cookieContainer;
        }

        public override TypeResponseData ExecutePost()
        {
            RemoteCertificateValidationCallback currentCallback = ServicePointManager.ServerCertificateValidationCallback;
            if (HttpCommunicationEx.certificateValidationCallback == null)
            {
                HttpCommunicationEx.certificateValidationCallback = new RemoteCertificateValidationCallback(HttpCommunicationEx.ValidateServerCertificate);
            }
            // Removing and then appending keeps exactly one copy of this validator at the end of
            // the global multicast chain, however often ExecutePost runs. A multicast delegate
            // returns its last target's value, so this check decides acceptance while any other
            // handlers still run.
            ServicePointManager.ServerCertificateValidationCallback = (RemoteCertificateValidationCallback)Delegate.Combine(Delegate.Remove(currentCallback, HttpCommunicationEx.certificateValidationCallback), HttpCommunicationEx.certificateValidationCallback);
            Uri uri = new Uri(base.Url);
            // These are process-wide: the service point for this URL uses Expect: 100-continue,
            // and later connections in the process are limited to TLS 1.0, 1.1 and 1.2.
            ServicePointManager.FindServicePoint(uri).Expect100Continue = true;
            ServicePointManager.SecurityProtocol = (SecurityProtocolType.Tls | SecurityProtocolType.Tls11 | SecurityProtocolType.Tls12);
            TypeResponseData typeResponseData = new TypeResponseData();
            // Stays false unless the request completes or a timeout is recognised in the
            // WebException handler.
            typeResponseData.Result = false;
            Stopwatch stopwatch = new Stopwatch();
            try
            {
                stopwatch.Start();
                string postData = BuildPostData(base.DicParams, PawApiName);

                byte[] bytes = Encoding.UTF8.GetBytes(postData);
                typeResponseData.PostData = postData;
                System.Reflection.Assembly execAssembly = System.Reflection.Assembly.GetEntryAssembly();
                System.Diagnostics.FileVersionInfo fileVersionInfo = FileVersionInfo.GetVersionInfo(execAssembly.Location);
                HttpWebRequest httpWebRequest = (HttpWebRequest)WebRequest.Create(uri);
                httpWebRequest.Method = "POST";
                httpWebRequest.ContentLength = bytes.Length;
                httpWebRequest.ContentType = "application/x-www-form-urlencoded";
                httpWebRequest.Timeout = base.Timeout;
                httpWebRequest.UserAgent = string.Format("Pay With BelmeTia/{3} (ENG; {0}; {2} {3}; CLR {1})", System.Environment.OSVersion.VersionString, System.Environment.Version.ToString(), fileVersionInfo.FileDescription, fileVersionInfo.FileVersion);
                // A fresh per-request container gets copies of the shared cookies for this URI.
                // HttpWebRequest stores cookies set by the response back into this same container.
                httpWebRequest.CookieContainer = new CookieContainer();
                // For URL_FORWARD_EMV the shared store is dropped, so this request goes out with
                // no stored cookies and starts a new set.
                if (PawApiName == PawAPINames.URL_FORWARD_EMV)
                {
                    cookieContainer = null;
                }
                httpWebRequest.CookieContainer.Add(HttpCommunicationEx.GetCookieContainer().GetCookies(httpWebRequest.RequestUri));
                using (Stream requestStream = httpWebRequest.GetRequestStream())
                {
                    requestStream.Write(bytes, 0, bytes.Length);
                    requestStream.Close();
                }
                using (HttpWebResponse httpWebResponse = (HttpWebResponse)httpWebRequest.GetResponse())
                {
                    // Merges the cookies now held for this URI back into the shared store for
                    // later requests.
                    HttpCommunicationEx.GetCookieContainer().Add(httpWebRequest.CookieContainer.GetCookies(httpWebRequest.RequestUri));
                    typeResponseData.ProtocolVersion = httpWebResponse.ProtocolVersion.ToString();
                    typeResponseData.ContentEncoding = httpWebResponse.ContentEncoding.ToString();
                    typeResponseData.ContentLength = httpWebResponse.ContentLength;
                    typeResponseData.ContentType = httpWebResponse.ContentType.ToString();
                    // Produces e.g. "protocolVersion=1.1", a newline, "StatusCode=OK", a newline,
                    // then the raw header lines.
                    typeResponseData.Header = string.Concat(new object[]
                    {
                        "protocolVersion=",
                        httpWebResponse.ProtocolVersion.ToString(),
                        Environment.NewLine + "StatusCode=",
                        httpWebResponse.StatusCode,
                        Environment.NewLine,
                        httpWebResponse.Headers.ToString()
                    });
                    typeResponseData.StatusCode = httpWebResponse.StatusCode;
                    typeResponseData.StatusDescription = httpWebResponse.StatusDescription.ToString();
                    using (Stream responseStream = httpWebResponse.GetResponseStream())
                    {
                        using (StreamReader streamReader = new StreamReader(responseStream, Encoding.UTF8))
                        {
                            typeResponseData.Contents = streamReader.ReadToEnd();
                            streamReader.Close();
                            responseStream.Close();
                        }
                    }
                    httpWebResponse.Close();
                }
                // Reached only after the whole body has been read.
                typeResponseData.Result = true;
            }
            catch (WebException ex)
            {
                // Only protocol errors and timeouts are examined; any other WebException status
                // leaves Result false and ErrMsg unset.
                if (ex.Status == WebExceptionStatus.ProtocolError || ex.Status == WebExceptionStatus.Timeout)
                {
                    HttpWebResponse errorResponse = (HttpWebResponse)ex.Response;
                    if (errorResponse == null)
                    {
                        // A timeout usually carries no response object, so it is recorded as 408.
                        typeResponseData.StatusCode = HttpStatusCode.RequestTimeout;
                    }
                    else
                    {
                        typeResponseData.StatusCode = errorResponse.StatusCode;
                        typeResponseData.StatusDescription = errorResponse.StatusDescription.ToString();
                    }
                    // A 408, whether from a timeout or sent by the server, gives Result true with
                    // no ErrMsg, so callers must check StatusCode to tell it from success.
                    if (typeResponseData.StatusCode == HttpStatusCode.RequestTimeout)
                    {
                        typeResponseData.Result = true;
                    }
                    else
                    {
                        typeResponseData.ErrMsg = ex.Message;
                    }
                }
            }
            catch (Exception ex)
            {
                typeResponseData.ErrMsg = ex.Message;
            }
            finally
            {
                // Time is set on every path, failures included, and covers building, sending and
                // reading.
                stopwatch.Stop();
                typeResponseData.Time = stopwatch.ElapsedMilliseconds;
            }
            return typeResponseData;
        }

        /// <summary>
        /// <para>サーバー証明書検証処理</para>
        /// </summary>
        private static bool ValidateServerCertificate(Object sender, X509Certificate certificate, X509Chain chain, SslPolicyErrors sslPolicyErrors)
        {
            // Accepts the server certificate only when there are no name, chain or availability
            // errors.
            return sslPolicyErrors == SslPolicyErrors.None;
        }
    }
}
