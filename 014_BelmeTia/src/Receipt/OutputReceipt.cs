/*
 * Builds the single-row receipt table for a card payment and hands it to ReportPrint for printing,
 * or returns it to the caller. ReportStart and GetReceiptData choose the data source by m_Mode.
 * Mode 0 posts a pay-data request. Any other mode posts the commit request in ReportStart, but
 * builds a local sample row in GetReceiptData. Every source goes through SetCommon, which copies
 * matching columns into a dtReceiptDataTable and adds captions, title, message and image.
 * DetailFormat then rewrites that row's values into display text. SetCommon and DetailFormat both
 * write m_ContinueBilling and m_ACCancelDate, and DetailFormat reads them, so SetCommon has to run
 * first on the same instance.
 */
using System;
using System.Data;
using System.Text;
using System.Threading;
using System.Windows.Forms;
using EMVCore.TorvovanTerminal.Others.Http;
using BelmeTia.Common;
using BelmeTia.Logs;
using BelmeTia.Others.Http;
using BelmeTia.Receipt;
using BelmeTia.Utility;
using BelmeTia.Resources;

namespace BelmeTia.Receipt
{
    /// <summary>
    /// 印刷処理用クラスです。
    /// </summary>
    public class OutputReceipt
    {
        #region プライベートクラス変数
        /// <summary>
        /// Chooses the data source in ReportStart and GetReceiptData: 0 takes the pay-data request
        /// and any other value takes the commit path. The parameterless constructor leaves it at 1.
        /// </summary>
        private int  m_Mode = 1;
        /// <summary>
        /// Payment date as text. Both HTTP fetches pass it to Convert.ToDateTime and reformat it
        /// before sending, so it must parse as a date.
        /// </summary>
        private string m_RegistDate;
        /// <summary>
        /// Receipt number sent with both HTTP requests.
        /// </summary>
        private string m_ReceiptNum;
        /// <summary>
        /// Chooses the reprint title in SetCommon, and in DetailFormat adds the reprint note to
        /// ongoing continued billing.
        /// </summary>
        private bool m_Reprint;
        /// <summary>
        /// SetCommon sets this from the row's auto_charge value, and DetailFormat can raise it
        /// again. DetailFormat fills the continued-billing fields only when it is true and the
        /// status is the completed value.
        /// </summary>
        private bool m_ContinueBilling;
        /// <summary>
        /// Continued-billing cancel date copied from ac_cancel_date; empty means billing is still
        /// running. When it is not empty, DetailFormat reads characters 0-3, 4-5 and 6-7, so it
        /// needs at least eight characters.
        /// </summary>
        private string m_ACCancelDate;
        /// <summary>
        /// Read only by GetTEST, where it chooses between two transaction-type values.
        /// </summary>
        private bool m_IsSwipe;
        /// <summary>
        /// Status and status name copied from row 0 after each load, exposed through Status and
        /// StatusNm. Both stay empty until a load has run.
        /// </summary>
        private string m_ReceiptStatus = string.Empty;
        private string m_ReceiptStatusNm = string.Empty;
        #endregion

        #region コンストラクタ
        /// <summary>
        /// 印刷処理用コンストラクタ。
        /// </summary>
        public OutputReceipt()
        {

        }

        /// <summary>
        /// 印刷処理用コンストラクタ。
        /// </summary>
        /// <param name="mode">モード（支払い後表示：0，支払い確定後印刷：1）</param>
        /// <param name="registDate">決済日時</param>
        /// <param name="receiptNum">端末から送信された線形文字列ＢＡＲ文字列</param>
        public OutputReceipt(int mode, string registDate, string receiptNum, bool rePrint, bool isSwipe)
            : this(mode, registDate, receiptNum, rePrint)
        {
            this.m_IsSwipe = isSwipe;
        }

        /// <summary>
        /// 印刷処理用コンストラクタ。
        /// </summary>
        /// <param name="mode">モード（支払い後表示：0，支払い確定後印刷：1）</param>
        /// <param name="registDate">決済日時</param>
        /// <param name="receiptNum">端末から送信された線形文字列ＢＡＲ文字列</param>
        public OutputReceipt(int mode, string registDate, string receiptNum, bool rePrint)
            : this()
        {
            this.m_Mode = mode;
            this.m_RegistDate = registDate;
            this.m_ReceiptNum = receiptNum;
            this.m_Reprint = rePrint;

            // Clears the shared timeout message so one left by an earlier session-timeout response
            // does not carry over. The HTTP fetches set it again for those result codes.
            PawAppDelegate.TimeoutMsg = String.Empty;
        }
        #endregion

        #region 公開プロパティ
        /// <summary>
        /// 取消ステータス値
        /// </summary>
        public string Status
        {
            get { return this.m_ReceiptStatus; }
        }
        #region ステータス
        /// <summary>
        /// Display name of the status as DetailFormat built it.
        /// </summary>
        public string StatusNm
        {
            get { return this.m_ReceiptStatusNm; }
        }

        #endregion
        #endregion

        #region 公開メソッド
        /// <summary>
        /// 印刷開始処理
        /// </summary>
        public void ReportStart(int printKbn)
        {
            // 帳票出力
            dsReceipt.dtReceiptDataTable dtData = null;
            // Mode 0 fetches the pay-data receipt and any other value fetches the
            // committed-payment receipt. Both fetches throw rather than return when the request or
            // the result code fails.
            if (this.m_Mode == 0)
            {
                // 支払い決済終了レシート用データ
                dtData = this.GetHTTPReceiptData();
            }
            else
            {
                // 支払い確定後レシート用データ
                dtData = this.GetHTTPReceiptDataForCommit();
            }
            // DetailFormat must run before the status is read back, because it builds statusNm
            // from status, tran_type and job. printKbn 0 also cuts the shop name to 13 characters;
            // other values keep it whole.
            this.DetailFormat(dtData, printKbn);

            this.m_ReceiptStatus = dtData[0].status;
            this.m_ReceiptStatusNm = dtData[0].statusNm;
            // Stores the mode as text in the row that goes to the printer.
            dtData[0].mode = m_Mode.ToString();

            // The using block disposes ReportPrint after Print returns or throws.
            using (ReportPrint rpt = new ReportPrint())
            {
                rpt.Print(dtData, printKbn);
            }
        }

        /// <summary>
        /// レシートデータ取得処理
        /// </summary>
        public dsReceipt.dtReceiptDataTable GetReceiptData()
        {
            dsReceipt.dtReceiptDataTable dtData = null;
            // Unlike ReportStart, a mode other than 0 takes the local sample row from GetTEST
            // instead of the commit request. That path blocks the calling thread for three
            // seconds.
            if (this.m_Mode == 0)
            {
                // 支払い決済終了レシート用データ
                dtData = this.GetHTTPReceiptData();
            }
            else
            {
                // 支払い確定後レシート用データ
                dtData = this.GetTEST();
            }
            // Called without printKbn, so the default 0 applies and the shop name is cut to 13
            // characters.
            this.DetailFormat(dtData);

            this.m_ReceiptStatus = dtData[0].status;
            this.m_ReceiptStatusNm = dtData[0].statusNm;
            dtData[0].mode = m_Mode.ToString();

            // Returns the formatted table without printing it.
            return dtData;
        }
        #endregion

        #region プライベートメソッド
        /// <summary>
        /// HTTP通信を介してレシート表示用データを取得する。
        /// </summary>
        /// <returns>レシート表示用のデータ</returns>
        private dsReceipt.dtReceiptDataTable GetHTTPReceiptData()
        {
            // 日付変換
            string strPayDate = System.Convert.ToDateTime(this.m_RegistDate).ToString(Strings.GetString("1686437341"));

            // カード決済取引番号取得
            HttpCommunicationEx httpCommunicationEx = HttpCommunicationAPIUtilEx.HttpCommunicationWithGetPayData(strPayDate, strPayDate , this.m_ReceiptNum, Strings.GetString("1686437346"), Strings.GetString("1686437420"));
            // The request carries the formatted payment date as both range ends, plus the receipt
            // number. The Result flag and the status code are checked before the body is parsed.
            TypeResponseData responseData = httpCommunicationEx.ExecutePost();

            // A false Result is reported as a communication error, before the status code is
            // looked at.
            if (!responseData.Result)
            {
                // 通信エラー
                throw new dranoNorPrintApplicationException(PawMsg.MSGERR_COMMERR);
            }

            // An HTTP 408 gets its own timeout message instead of going on to parsing.
            if (responseData.StatusCode == System.Net.HttpStatusCode.RequestTimeout)
            {
                throw new dranoNorPrintApplicationException(PawMsg.MSGERR_TIMEOUTERR);
            }

            XMLParserEx xmlParser = new XMLParserEx();
            // Parses the XML body into a result code, an error message and a DataSet of lists.
            TypeResultDataNest resultDataInfo = xmlParser.GetResponseDataNest(responseData.Contents);

            // This empty table is replaced on success. Every other outcome throws, so the method
            // never returns it empty.
            dsReceipt.dtReceiptDataTable dtData = new dsReceipt.dtReceiptDataTable();

            // 処理区分が「OK」の場合に画面表示
            if (resultDataInfo.ResultCd == HttpPawConstant.API_GET_PAY_CARD_DATA_OK &&
                resultDataInfo.ListData.Tables[Strings.GetString("1686437355")] != null)
            {
                // SetCommon copies the DataSet's first table into the typed receipt table and adds
                // the captions.
                dtData = this.SetCommon(resultDataInfo.ListData);
            }
            else
            {
                // 結果コードチェック
                if (resultDataInfo.ResultCd == HttpPawConstant.API_SESSION_TIMEOUT ||
                    resultDataInfo.ResultCd == HttpPawConstant.API_AUTH_SESSION_NG)
                {
                    // Session-timeout and authentication-session codes also leave the server
                    // message in the shared TimeoutMsg. Any code other than OK still throws below.
                    PawAppDelegate.TimeoutMsg = resultDataInfo.ErrorMessage;
                }
                // Passes the server's error message together with this type's full name.
                throw new dranoNorPrintApplicationException(resultDataInfo.ErrorMessage, this.GetType().FullName, Strings.GetString("1686437383"), true);
            }

            return dtData;
        }

        /// <summary>
        /// HTTP通信を介してレシート表示用データを取得する。
        /// </summary>
        /// <returns>レシート表示用のデータ</returns>
        public dsReceipt.dtReceiptDataTable GetCommitReceiptData()
        {
            // カード決済取引番号取得
            dsReceipt.dtReceiptDataTable dtData = GetHTTPReceiptDataForCommit();
            // Formats with the default printKbn 0, so the shop name is cut to 13 characters.
            this.DetailFormat(dtData);

            this.m_ReceiptStatus = dtData[0].status;
            this.m_ReceiptStatusNm = dtData[0].statusNm;
            // Here mode is set from a fixed resource string, not from m_Mode as in ReportStart and
            // GetReceiptData.
            dtData[0].mode = Strings.GetString("1686437401");

            return dtData;
        }

        /// <summary>
        /// HTTP通信を介してレシート表示用データを取得する。
        /// </summary>
        /// <returns>レシート表示用のデータ</returns>
        private dsReceipt.dtReceiptDataTable GetHTTPReceiptDataForCommit()
        {
            // 日付変換
            string strPayDate = System.Convert.ToDateTime(this.m_RegistDate).ToString(Strings.GetString("1686437341"));

            // カード決済取引番号取得
            HttpCommunicationEx httpCommunicationEx = HttpCommunicationAPIUtilEx.HttpCommunicationWithGetCommitPayData(strPayDate, strPayDate, this.m_ReceiptNum, string.Empty);
            // Same flow as GetHTTPReceiptData but through the commit pay-data request with an
            // empty last argument. The error handling and the OK check below, including the OK
            // constant, are the same.
            TypeResponseData responseData = httpCommunicationEx.ExecutePost();

            if (!responseData.Result)
            {
                // 通信エラー
                throw new dranoNorPrintApplicationException(PawMsg.MSGERR_COMMERR);
            }

            if (responseData.StatusCode == System.Net.HttpStatusCode.RequestTimeout)
            {
                throw new dranoNorPrintApplicationException(PawMsg.MSGERR_TIMEOUTERR);
            }

            XMLParserEx xmlParser = new XMLParserEx();
            TypeResultDataNest resultDataInfo = xmlParser.GetResponseDataNest(responseData.Contents);

            dsReceipt.dtReceiptDataTable dtData = new dsReceipt.dtReceiptDataTable();

            // 処理区分が「OK」の場合に画面表示
            if (resultDataInfo.ResultCd == HttpPawConstant.API_GET_PAY_CARD_DATA_OK &&
                resultDataInfo.ListData.Tables[Strings.GetString("1686437355")] != null)
            {
                dtData = this.SetCommon(resultDataInfo.ListData);
            }
            else
            {
                // 結果コードチェック
                if (resultDataInfo.ResultCd == HttpPawConstant.API_SESSION_TIMEOUT ||
                    resultDataInfo.ResultCd == HttpPawConstant.API_AUTH_SESSION_NG)
                {
                    PawAppDelegate.TimeoutMsg = resultDataInfo.ErrorMessage;
                }
                throw new dranoNorPrintApplicationException(resultDataInfo.ErrorMessage, this.GetType().FullName, Strings.GetString("1686437383"), true);
            }

            return dtData;
        }

        /// <summary>
        /// HTTP通信を介してレシート表示用データを取得する。
        /// </summary>
        /// <returns>レシート表示用のデータ</returns>
        private dsReceipt.dtReceiptDataTable GetHTTPReceiptData(DataTable dtSrc)
        {

            // Copies each source row into a new typed row by column name. Source columns with no
            // same-named receipt column are dropped, and receipt columns absent from the source
            // keep their defaults.
            dsReceipt.dtReceiptDataTable dtDest = new dsReceipt.dtReceiptDataTable();
            dsReceipt.dtReceiptRow row = null;

            foreach (DataRow srcRow in dtSrc.Rows)
            {
                row = dtDest.NewdtReceiptRow();
                foreach (DataColumn col_src in dtSrc.Columns)
                {
                    // For each source column, scans the destination columns and stops at the first
                    // exact, case-sensitive name match.
                    foreach (DataColumn col_dest in dtDest.Columns)
                    {
                        if (col_dest.ColumnName.Equals(col_src.ColumnName))
                        {
                            row[col_src.ColumnName] = srcRow[col_src.ColumnName];
                            break;
                        }
                        else
                        {
                            continue;
                        }
                    }
                }
                // Each source row becomes one row, so an empty source gives an empty table, while
                // callers read row 0.
                dtDest.AdddtReceiptRow(row);
            }

            return dtDest;
        }

        /// <summary>
        /// 決済実行画面で表示されるレシートテストデータを返します。
        /// </summary>
        /// <returns></returns>
        private dsReceipt.dtReceiptDataTable GetTEST()
        {
            // Blocks the calling thread for three seconds before building the row.
            System.Threading.Thread.Sleep(3000);
            DataSet dataSet = new DataSet();
            // The table gets the same name the HTTP paths look up in the response DataSet, and it
            // is wrapped in a DataSet because SetCommon reads Tables[0].
            DataTable table = new DataTable(Strings.GetString("1686437355"));
            dataSet.Tables.Add(table);

            // Columns added by name only are of type string.
            table.Columns.Add(Strings.GetString("1686437403"));
            table.Columns.Add(Strings.GetString("1686437411"));
            table.Columns.Add(Strings.GetString("1686442555"));
            table.Columns.Add(Strings.GetString("1686437439"));
            table.Columns.Add(Strings.GetString("1686437427"));
            table.Columns.Add(Strings.GetString("1686437460"));
            table.Columns.Add(Strings.GetString("1686437426"));
            table.Columns.Add(Strings.GetString("1686437482"));
            table.Columns.Add(Strings.GetString("1686437496"));
            table.Columns.Add(Strings.GetString("1686437508"));
            table.Columns.Add(Strings.GetString("1686437545"));
            table.Columns.Add(Strings.GetString("1686437561"));
            table.Columns.Add(Strings.GetString("1686437559"));
            table.Columns.Add(Strings.GetString("1686437560"));
            table.Columns.Add(Strings.GetString("1686437558"));
            table.Columns.Add(Strings.GetString("1686437563"));
            table.Columns.Add(Strings.GetString("1686437564"));
            table.Columns.Add(Strings.GetString("1686437566"));
            table.Columns.Add(Strings.GetString("1686437600"));
            table.Columns.Add(Strings.GetString("1686437438"));
            table.Columns.Add(Strings.GetString("1686437609"));
            table.Columns.Add(Strings.GetString("1686437610"));
            table.Columns.Add(Strings.GetString("1686437640"));

            DataRow row = table.NewRow();
            row[Strings.GetString("1686437403")] = Strings.GetString("1686437794");
            row[Strings.GetString("1686437411")] = Strings.GetString("1686437794");
            // The user name comes from the current session rather than a fixed value.
            row[Strings.GetString("1686442555")] = PawAppDelegate.UserName;
            row[Strings.GetString("1686437439")] = Strings.GetString("1686437810");
            row[Strings.GetString("1686437427")] = Strings.GetString("1686437569");
            row[Strings.GetString("1686437460")] = Strings.GetString("1686437591");
            row[Strings.GetString("1686437426")] = Strings.GetString("1686437569");
            row[Strings.GetString("1686437482")] = Strings.GetString("1686437420");
            row[Strings.GetString("1686437496")] = Strings.GetString("1686437599");
            row[Strings.GetString("1686437508")] = Strings.GetString("1686437574");
            row[Strings.GetString("1686437545")] = Strings.GetString("1686437612");
            row[Strings.GetString("1686437561")] = Strings.GetString("1686437618");
            row[Strings.GetString("1686437559")] = PawMsg.TEST_SAMPLE_IMAGE;
            row[Strings.GetString("1686437560")] = Strings.GetString("1686437618");
            row[Strings.GetString("1686437558")] = Strings.GetString("1686437632");
            row[Strings.GetString("1686437563")] = Strings.GetString("1686437650");
            row[Strings.GetString("1686437564")] = Strings.GetString("1686437650");
            row[Strings.GetString("1686437566")] = string.Empty;
            // When AutoCharge is true, this writes the same value that SetCommon checks for
            // auto-charge, so the sample row turns on the continued-billing fields.
            row[Strings.GetString("1686437600")] = PawAppDelegate.AutoCharge ? Strings.GetString("1686437420") : Strings.GetString("1686437401");
            row[Strings.GetString("1686437438")] = string.Empty;
            // m_IsSwipe chooses between the two transaction types that DetailFormat handles
            // together when building statusNm.
            row[Strings.GetString("1686437609")] = this.m_IsSwipe ? Strings.GetString("1686437661") : Strings.GetString("1686437652");
            row[Strings.GetString("1686437610")] = Strings.GetString("1686437810");
            row[Strings.GetString("1686437640")] = Strings.GetString("1686437424");
            
            table.Rows.Add(row);

            // Goes through SetCommon like the HTTP data, so captions, title, message and image are
            // added the same way.
            return SetCommon(dataSet);
        }
        /// <summary>
        /// データセットから共通情報をＤＴに設定する
        /// </summary>
        /// <param name="dataSet"></param>
        /// <returns></returns>
        public dsReceipt.dtReceiptDataTable SetCommon(DataSet dataSet)
        {
            // Copy() hands GetHTTPReceiptData a separate copy of the first table. Only row 0 of
            // the result receives the captions below.
            dsReceipt.dtReceiptDataTable dtData = this.GetHTTPReceiptData(dataSet.Tables[0].Copy());
            dsReceipt.dtReceiptRow row = dtData[0];

            // タイトル文言
            row[dtData.Rpt_ModeTitleColumn.ColumnName] = PawMsg.MSGLBL_RP_MODETITLE;

            // レシート文言
            row[dtData.Rpt_CardCompanyReceiptColumn.ColumnName] = PawMsg.MSGLBL_RP_CARDCOMPANY_RECEIPT;
            row[dtData.Rpt_MerchantReceiptColumn.ColumnName] = PawMsg.MSGLBL_RP_MERCHANT_RECEIPT;
            row[dtData.Rpt_YourReceiptColumn.ColumnName] = PawMsg.MSGLBL_RP_YOUR_RECEIPT;

            // 帳票項目名称
            row[dtData.Rpt_MerchantCompanyNameColumn.ColumnName] = PawMsg.MSGLBL_RP_MERCHANT_COMPANYNAME;
            // Each field caption comes from PawMsg.
            row[dtData.Rpt_CardCompanyColumn.ColumnName] = PawMsg.MSGLBL_RP_CARDCOMPANY;
            row[dtData.Rpt_AttendantColumn.ColumnName] = PawMsg.MSGLBL_RP_ATTENDANT;
            row[dtData.Rpt_SlipNumberColumn.ColumnName] = PawMsg.MSGLBL_RP_SLIP_NUMBER;
            row[dtData.Rpt_TerminalIDColumn.ColumnName] = PawMsg.MSGLBL_RP_TERMINALID;
            row[dtData.Rpt_DateColumn.ColumnName] = PawMsg.MSGLBL_RP_DATE;
            row[dtData.Rpt_DepartmentColumn.ColumnName] = PawMsg.MSGLBL_RP_DEPARTMENT;
            row[dtData.Rpt_AccountNumberColumn.ColumnName] = PawMsg.MSGLBL_RP_ACCOUNT_NUMBER;
            row[dtData.Rpt_TransactionContentColumn.ColumnName] = PawMsg.MSGLBL_RP_TRANSACTION_CONTENT;
            row[dtData.Rpt_PaymentClassificationColumn.ColumnName] = PawMsg.MSGLBL_RP_PAYMENT_CLASSIFICATION;
            row[dtData.Rpt_SplitTimesColumn.ColumnName] = PawMsg.MSGLBL_RP_SPLIT_TIMES;
            row[dtData.Rpt_ApprovalNnumberColumn.ColumnName] = PawMsg.MSGLBL_RP_APPROVAL_NUMBER;
            row[dtData.Rpt_AIDColumn.ColumnName] = PawMsg.MSGLBL_RP_AID;
            //店舗手書伝票番号を設定
            if (PawAppDelegate.ShopSlipNoFlg != HttpPawConstant.SHOP_SLIP_NO_FLG_OFF)
            {
                // With handwritten slip numbers enabled, the caption is the configured label;
                // otherwise the caption is blank.
                row[dtData.Rpt_ShopSlipNoColumn.ColumnName] = PawAppDelegate.ShopSlipNoLabel;
            }
            else
            {
                row[dtData.Rpt_ShopSlipNoColumn.ColumnName] = string.Empty;
            }
            row[dtData.Rpt_TotalColumn.ColumnName] = PawMsg.MSGLBL_RP_TOTAL;
            row[dtData.ContinueBillingInfoColumn.ColumnName] = PawMsg.MSGLBL_RP_CONTINUEBILLINGINFO;
            row[dtData.Rpt_MemberCodeColumn.ColumnName] = PawMsg.MSGLBL_RP_MEMBERCODE;
            row[dtData.Rpt_MemberNameKanaColumn.ColumnName] = PawMsg.MSGLBL_RP_MEMBERNAMEKANA;
            row[dtData.Rpt_AccountingAmountColumn.ColumnName] = PawMsg.MSGLBL_RP_ACCOUNTINGAMOUNT;
            row[dtData.Rpt_NextBillingDateColumn.ColumnName] = PawMsg.MSGLBL_RP_NEXTBILLINGDATE;
            row[dtData.Rpt_ChargingIntervalColumn.ColumnName] = PawMsg.MSGLBL_RP_CHARGINGINTERVAL;
            row[dtData.Rpt_AccountingTimesColumn.ColumnName] = PawMsg.MSGLBL_RP_ACCOUNTINGTIMES;
            row[dtData.Rpt_LastAccountingDateColumn.ColumnName] = PawMsg.MSGLBL_RP_LASTACCOUNTINGDATE;
            row[dtData.Rpt_AuthorizedSignatureColumn.ColumnName] = PawMsg.MSGLBL_RP_AUTHORIZEDSIGNATURE;
            row[dtData.Rpt_SlipInvalidColumn.ColumnName] = PawMsg.MSGLBL_RP_SLIP_INVALID;

            // m_Reprint chooses the reprint title over the normal receipt title.
            row[dtData.titleColumn.ColumnName] = this.m_Reprint ? PawMsg.MSGLBL_RECEIPT_AGAIN : PawMsg.MSGLBL_RECEIPT;
            row[dtData.shop_nameColumn.ColumnName] = PawAppDelegate.ShopName;
            row[dtData.shop_telColumn.ColumnName] = PawAppDelegate.Tel;
            // Clears any branch name copied from the source.
            row[dtData.branch_nameColumn.ColumnName] = string.Empty;

            // 自動課金INFOの表示設定
            if (row[dtData.tran_typeColumn.ColumnName].ToString().Trim() == Strings.GetString("1686437661") || this.IsDbNull(row[dtData.tran_typeColumn.ColumnName].ToString().Trim()))
            {
                // Applies when tran_type is the swipe-style value used in GetTEST, or is empty or
                // null. A status equal to the completed value gives the thank-you text; any other
                // status gives the cancel thank-you text.
                row[dtData.messageColumn.ColumnName] =
                row[dtData.statusColumn.ColumnName].ToString().Equals(Strings.GetString("1686437420")) ? PawMsg.MSGLBL_THANKYOU : PawMsg.MSGLBL_CANCEL_THANKYOU;
            }
            else
            {
                // Other transaction types show the payment-OK message for a completed status and
                // the cancel thank-you text otherwise.
                row[dtData.messageColumn.ColumnName] =
                    row[dtData.statusColumn.ColumnName].ToString().Equals(Strings.GetString("1686437420")) ? PawMsg.MSGERR_PAYOK : PawMsg.MSGLBL_CANCEL_THANKYOU;
            }
            // The auto-charge value decides the billing state kept on the instance and which
            // configured message image is decoded.
            if (row[dtData.auto_chargeColumn.ColumnName].ToString().Equals(Strings.GetString("1686437420")))
            {
                // 自動課金対象
                this.m_ContinueBilling = true;
                // DetailFormat later chooses between running and cancelled continued-billing text
                // by whether this value is empty.
                this.m_ACCancelDate = row[dtData.ac_cancel_dateColumn.ColumnName].ToString();

                if (PawAppDelegate.MessageImageDataAc.Length > 0)
                {
                    // The setting holds Base64 text, and Convert.FromBase64String throws
                    // FormatException on malformed input. An empty setting leaves the image column
                    // unset.
                    row[dtData.imageColumn.ColumnName] = Convert.FromBase64String(PawAppDelegate.MessageImageDataAc);
                }
            }
            else
            {
                // Both fields are reset, so a reused instance does not keep state from an earlier
                // auto-charge receipt.
                this.m_ContinueBilling = false;
                this.m_ACCancelDate = string.Empty;
                if (PawAppDelegate.MessageImageData.Length > 0)
                {
                    row[dtData.imageColumn.ColumnName] = Convert.FromBase64String(PawAppDelegate.MessageImageData);
                }
            }

            return dtData;
        }

        /// <summary>
        /// 帳票表示用の情報に変換する。
        /// </summary>
        /// <param name="dtData">帳票表示データ</param>
        public void DetailFormat(dsReceipt.dtReceiptDataTable dtData, int printKbn = 0)
        {
            // Changes row 0 in place, and several fields are rebuilt from their current text.
            // Running it twice on the same table would format them again, so call it once per
            // table.
            dsReceipt.dtReceiptRow row = (dsReceipt.dtReceiptRow)dtData.Rows[0];

            string nextDateInfo = string.Empty;
            string nextDateReceipt = string.Empty;
            decimal parsedAmount;

            // 店舗名
            string shopName = row.shop_name;
            // printKbn 0, the default, keeps at most 13 characters of the shop name; any other
            // value leaves it whole.
            if (printKbn == 0)
            {
                if (shopName.Length > 13)
                {
                    row.shop_name = shopName.Substring(0, 13);
                }
            }
            
            // 販社
            row.destination = string.Format( Strings.GetString("1686437416"), row.destination );

            // ユーザネーム
            string userName = row.user_name;
            // The user name is cut to 9 characters whatever printKbn is.
            if (userName.Length > 9)
            {
                row.user_name = userName.Substring(0, 9);
            }

            // 決済日
            string registDate = row.regist_date;
            // regist_date needs at least 14 characters, taken at positions 0-3, 4-5, 6-7, 8-9,
            // 10-11 and 12-13. For example, 12345678901234 splits into 1234, 56, 78, 90, 12, 34
            // before going into the format string.
            row.regist_date = string.Format(Strings.GetString("1686437389"), new object[]{
                registDate.Substring( 0, 4 ),
                registDate.Substring( 4, 2 ),
                registDate.Substring( 6, 2 ),
                registDate.Substring( 8, 2 ),
                registDate.Substring( 10, 2 ),
                registDate.Substring( 12, 2 ),
            });


            // カード番号読取条件
            string cardReadType = string.Empty;
            // read_type chooses a suffix appended after the card digits. An unmatched value leaves
            // the suffix empty.
            string readType = dtData[0].read_type;
            if (readType == Strings.GetString("1686437420"))
            {
                cardReadType = Strings.GetString("1686437395");
            }
            else if (readType == Strings.GetString("1686437424"))
            {
                cardReadType = Strings.GetString("1686437400");
            }
            // A fixed prefix goes in front of the card digits from the server.
            row.part_of_card = Strings.GetString("1686437409") + row.part_of_card + cardReadType;

            string tranType = row.tran_type;
            if (tranType == Strings.GetString("1686437652") || tranType == Strings.GetString("1686437661"))
            {
                // For these two transaction types the status-based name is set first, but every
                // branch below replaces it, so job decides statusNm.
                row.statusNm = row.status.Trim().Equals(Strings.GetString("1686437420")) ? PawMsg.MSGLBL_SEL_STATUS_COMPLETED : PawMsg.MSGLBL_SEL_STATUS_CANCELED;
                if (String.Equals(row.job, Strings.GetString("1686437636")) || String.Equals(row.job, Strings.GetString("1686437629")))
                {
                    row.statusNm = PawMsg.MSGLBL_SEL_STATUS_COMPLETED;
                }
                else if (String.Equals(row.job, Strings.GetString("1686437643")))
                {
                    row.statusNm = PawMsg.MSGLBL_SEL_STATUS_COMMIT;
                }
                else
                {
                    row.statusNm = PawMsg.MSGLBL_SEL_STATUS_CANCEL;
                }
            }
            else if (tranType == Strings.GetString("1686437415"))
            {
                // Other transaction types name the status from status alone: the completed value
                // gives completed, anything else gives cancelled.
                row.statusNm = row.status.Trim().Equals(Strings.GetString("1686437420")) ? PawMsg.MSGLBL_SEL_STATUS_COMPLETED : PawMsg.MSGLBL_SEL_STATUS_CANCELED;
            }
            else
            {
                row.statusNm = row.status.Trim().Equals(Strings.GetString("1686437420")) ? PawMsg.MSGLBL_SEL_STATUS_COMPLETED : PawMsg.MSGLBL_SEL_STATUS_CANCELED;
            }

            // method is trimmed before the comparison. An unmatched method leaves methodNm as it
            // was.
            string method = row.method.Trim();
            if (method == Strings.GetString("1686437599"))
            {
                row.methodNm = PawMsg.MSGLBL_SEL_METHOD_ONECETIME;
            }
            else if (method == Strings.GetString("1686437406"))
            {
                row.methodNm = PawMsg.MSGLBL_SEL_METHOD_BONUS;
            }
            else if (method == Strings.GetString("1686437412"))
            {
                row.methodNm = PawMsg.MSGLBL_SEL_METHOD_INSTALLMENT;
            }
            else if (method == Strings.GetString("1686437594"))
            {
                row.methodNm = PawMsg.MSGLBL_SEL_METHOD_REBOLVING;
            }
            else if (method == Strings.GetString("1686480824"))
            {
                row.methodNm = PawMsg.MSGLBL_SEL_METHOD_BONUS_INSTALLMENT;
            }
            else if (method == Strings.GetString("1686473968"))
            {
                row.methodNm = PawMsg.MSGLBL_SEL_METHOD_CASH;
            }

            // A non-completed status and a completed status use different amount formats. Text
            // that Decimal.TryParse rejects under the current culture is kept trimmed but
            // unformatted.
            if (!row.status.Trim().Equals(Strings.GetString("1686437420")))
            {
                row.amount = Decimal.TryParse(row.amount.Trim(), out parsedAmount) ?
                String.Format(Strings.GetString("1686437454"), parsedAmount) : row.amount.Trim();
            }
            else
            {
                row.amount = Decimal.TryParse(row.amount.Trim(), out parsedAmount) ?
                String.Format(Strings.GetString("1686437452"), parsedAmount) : row.amount.Trim();
            }

            // AID
            try
            {
                // Reading a typed column that holds DBNull throws StrongTypingException, so both
                // the empty check and the catch write the placeholder.
                if (String.IsNullOrEmpty(row.aid))
                {
                    row.aid = Strings.GetString("1686437596");
                }
            }
            catch (StrongTypingException)
            {
                row.aid = Strings.GetString("1686437596");
            }

            //店舗手書き番号の表示
            if (PawAppDelegate.ShopSlipNoFlg == HttpPawConstant.SHOP_SLIP_NO_FLG_OFF || string.IsNullOrEmpty( PawAppDelegate.ShopSlipNoFlg ))
            {
                // An off or empty flag blanks the slip number. SetCommon checks only the off value
                // when it sets the caption.
                row.shop_slip_no = string.Empty;
            }
            else
            {
                try
                {
                    // 店舗手書き番号
                    if (String.IsNullOrEmpty(row.shop_slip_no))
                    {
                        // Same placeholder rule as the AID above.
                        row.shop_slip_no = Strings.GetString("1686437596");
                    }
                }
                catch (StrongTypingException)
                {
                    row.shop_slip_no = Strings.GetString("1686437596");
                }
            }
            //自動課金対象の場合
            if (row.auto_charge.Trim().Equals(Strings.GetString("1686437420")))
            {
                // 自動課金対象
                this.m_ContinueBilling = true;
                // This only sets the flag; it never clears one that SetCommon set.
                this.m_ACCancelDate = row.ac_cancel_date.ToString();
            }
            //継続課金対象かつ購入
            if (row.status.Trim().Equals(Strings.GetString("1686437420")) && this.m_ContinueBilling)
            {
                //尚、継続課金対象が含まれている取引の場合は、自動継続課金情報の項目[会員コード]に対し、”【会員ＩＤ】"を表示する。
                row.receipt_num_kaiinCd = row.receipt_num;

                // An empty cancel date means billing continues, so the detail fields are
                // formatted. Otherwise every detail field gets one placeholder and the cancel text
                // carries the date.
                if (this.m_ACCancelDate.Length == 0)
                {
                    // 継続中の場合は取消メッセージ部分を表示しない
                    if (m_Reprint)
                    {
                        // The reprint note is appended only on a reprint. Otherwise
                        // ContinueBillingInfo keeps the caption that SetCommon wrote.
                        row.ContinueBillingInfo = PawMsg.MSGLBL_RP_CONTINUEBILLINGINFO + PawMsg.MSGLBL_RP_CONTINUEBILLINGINFO_RE;
                    }

                    //フォーマット
                    if (row.name_kana.Length > 10)
                    {
                        // The kana name is cut to 10 characters.
                        row.name_kana = row.name_kana.Substring(0, 10);
                    }
                    // The billing amount uses the same format string as a completed main amount.
                    row.ac_amount = Decimal.TryParse(row.ac_amount.Trim(), out parsedAmount) ?
                     String.Format(Strings.GetString("1686437452"), parsedAmount) : row.ac_amount.Trim();
                    string payDate = row.ac_next_date;
                    // ac_next_date needs at least eight characters, taken at positions 0-3, 4-5
                    // and 6-7.
                    row.ac_next_date = String.Format(Strings.GetString("1686437435"), new object[]{
                    payDate.Substring( 0, 4 ),
                    payDate.Substring( 4, 2 ),
                    payDate.Substring( 6, 2 )
                });
                    string interval = row.ac_interval;
                    // The last character of the interval is its unit and is dropped from the
                    // number. A value ending in the day marker gets the day label and any other
                    // ending gets the month label; for example, 3 followed by the day marker gives
                    // 3 with the day label.
                    if (interval.EndsWith(Strings.GetString("1686437414")))
                    {
                        row.ac_intervalNm = String.Format(Strings.GetString("1686437382"), new object[]{
                        interval.Substring( 0, interval.Length - 1 ),
                        PawMsg.MSGERR_NEXTPAYDATE_DAY
                    });
                    }
                    else
                    {
                        row.ac_intervalNm = String.Format(Strings.GetString("1686437382"), new object[]{
                        interval.Substring( 0, interval.Length - 1 ),
                        PawMsg.MSGERR_NEXTPAYDATE_MONTH
                    });
                    }
                    string ac_count = row.ac_count;
                    // An empty count shows the unlimited text instead of a number of times.
                    if (ac_count.Length > 0)
                    {
                        row.ac_countNm = String.Format(Strings.GetString("1686486705"), new object[]{
                        ac_count,
                        PawMsg.MSGERR_NEXTPAYDATE_TIMES
                    });
                    }
                    else
                    {
                        row.ac_countNm = PawMsg.MSGERR_NEXTPAYDATE_INFINITENESS;
                    }
                    string ac_stop_date = row.ac_stop_date;
                    // An empty stop date shows the still-running text. Otherwise it is split like
                    // ac_next_date.
                    if (ac_stop_date.Length > 0)
                    {
                        row.ac_stop_date = String.Format( Strings.GetString("1686437435"), new object[]{
                        ac_stop_date.Substring( 0, 4 ),
                        ac_stop_date.Substring( 4, 2 ),
                        ac_stop_date.Substring( 6, 2 )
                    });
                    }
                    else
                    {
                        row.ac_stop_date = PawMsg.MSGLBL_AC_STOPPING;
                    }
                }
                else
                {
                    // Three placeholder strings in the cancel template are replaced in turn with
                    // characters 0-3, 4-5 and 6-7 of m_ACCancelDate.
                    nextDateInfo = PawMsg.MSGERR_CANCELAC;
                    nextDateInfo = nextDateInfo.Replace(Strings.GetString("1686437442"), m_ACCancelDate.Substring(0, 4));
                    nextDateInfo = nextDateInfo.Replace(Strings.GetString("1686437446"), m_ACCancelDate.Substring(4, 2));
                    nextDateInfo = nextDateInfo.Replace(Strings.GetString("1686437453"), m_ACCancelDate.Substring(6, 2));

                    nextDateReceipt = Strings.GetString("1686437596");

                    // Cancelled billing shows the caption plus the cancel text, and every billing
                    // detail field gets the same placeholder.
                    row.ContinueBillingInfo = PawMsg.MSGLBL_RP_CONTINUEBILLINGINFO + nextDateInfo;
                    row.receipt_num_kaiinCd = nextDateReceipt;
                    row.name_kana = nextDateReceipt;
                    row.ac_amount = nextDateReceipt;
                    row.ac_next_date = nextDateReceipt;
                    row.ac_intervalNm = nextDateReceipt;
                    row.ac_countNm = nextDateReceipt;
                    row.ac_stop_date = nextDateReceipt;
                }
            }
        }

        /// <summary>
        /// DBNull判定
        /// </summary>
        /// <param name="value">判定元</param>
        /// <returns>true：NULL値false：NULL以外</returns>
        private bool IsDbNull(object value)
        {
            // Null, DBNull and a value whose ToString is empty all count as null. SetCommon passes
            // an already-converted string, so there only the empty check matters.
            if (value == null)
            {
                return true;
            }

            if (value == DBNull.Value)
            {
                return true;
            }

            return String.IsNullOrEmpty(value.ToString());
        }
        #endregion

    }
}
