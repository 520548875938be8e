/*
 * Fetches the terminal's brand receipt image data from the server on a background thread and
 * stores it in PawAppDelegate. GetBrandReceiptMessage starts the worker unless it is already
 * running. The worker posts a request, parses the XML reply into a TypeResultDataNest, and copies
 * each LIST_DATA row's BASE64_DATA into one of two static properties chosen by TYPE.
 */
using System;
using System.ComponentModel;

namespace BelmeTia.Receipt
{
    public class BrandReceiptMessage
    {
        /// <summary>
        /// No RunWorkerCompleted handler is attached, so an exception thrown in the work method is
        /// caught by BackgroundWorker and this class does not report it.
        /// </summary>
        private BackgroundWorker backgroundWorker = new BackgroundWorker();
        /// <summary>
        /// <para><see cref="BrandReceiptMessage"/> クラスの新しいインスタンスを初期化します</para>
        /// </summary>
        public BrandReceiptMessage()
        {
            this.backgroundWorker.DoWork += new DoWorkEventHandler(BackgroundWorker_DoWork);
        }

        /// <summary>
        /// <para>端末の加盟店ブランド画像取得用処理</para>
        /// </summary>
        public void GetBrandReceiptMessage()
        {

            // A call made while a fetch is running is dropped rather than queued; RunWorkerAsync
            // would throw if the worker were busy.
            if (this.backgroundWorker.IsBusy)
            {
                return;
            }
            this.backgroundWorker.RunWorkerAsync();
        }

        /// <summary>
        /// <para>端末の加盟店ブランド画像取得用処理のメイン処理</para>
        /// </summary>
        private void BackgroundWorker_DoWork(Object sender, DoWorkEventArgs e)
        {
            Others.Http.TypeResultDataNest resultData = null;
            EMVCore.TorvovanTerminal.Others.Http.TypeResponseData response;
            Utility.TripleDesEx tripleDes = new Utility.TripleDesEx();
            tripleDes.Decryptor(Convert.FromBase64String(Common.SettingsXML.Value.TermInfo.TermSerialCd));

            Others.Http.HttpCommunicationEx httpCommunication =
                Others.Http.HttpCommunicationAPIUtilEx.HttpCommunicationWithGetBrandReceiptMsgCPT(string.Empty, string.Empty);

            response = httpCommunication.ExecutePost();

            // ExecutePost reports a timeout as Result true with status 408, so both checks are
            // needed. In either case the stored image data is left unchanged.
            if (!response.Result || response.StatusCode == System.Net.HttpStatusCode.RequestTimeout)
            {
                return;
            }

            Utility.XMLParserEx xmlParserEx = new Utility.XMLParserEx();
            resultData = xmlParserEx.GetResponseDataNest(response.Contents);

            // The table is null when the reply contained no list, and then nothing is updated.
            if (resultData.ListData.Tables["LIST_DATA"] != null)
            {
                foreach (System.Data.DataRow dr in resultData.ListData.Tables["LIST_DATA"].Rows)
                {
                    // TYPE "0" sets MessageImageData and any other value sets MessageImageDataAc.
                    // If several rows share a kind, the last one wins.
                    if (dr["TYPE"].ToString() == "0")
                    {
                        Common.PawAppDelegate.MessageImageData = Utility.DataFormatUtility.NullOrEmptyToEmpty(dr["BASE64_DATA"]);
                    }
                    else
                    {
                        Common.PawAppDelegate.MessageImageDataAc = Utility.DataFormatUtility.NullOrEmptyToEmpty(dr["BASE64_DATA"]);
                    }
                }
            }
        }
    }
}
