/*
 * Builds a one-row receipt table for an electronic-money payment from constructor values and
 * PawAppDelegate settings, then prints it with BluePrint. The full constructor strips the yen
 * label from the three amounts. The shorter constructor marks the receipt as a reprint and fills
 * both balances and the card number with fixed resource texts. ReportStart goes through TEST,
 * which creates a detached row, fills captions in SetTestData and values in SetCommon, and only
 * then adds the row to the table. No server call is made.
 */
using System;
using System.Text;
using System.Windows.Forms;
using BelmeTia.Others.Http;
using BelmeTia.Receipt;
using BelmeTia.Common;
using EMVCore.TorvovanTerminal.Others.Http;
using BelmeTia.Exceptions;
using BelmeTia.Utility;
using BelmeTia.Resources;

namespace BelmeTia.Receipt
{
    /// <summary>
    /// 印刷処理用クラスです。
    /// </summary>
    public class OutputReceiptEdy
    {
        #region プライベートフィールド項目
        /// <summary>
        /// Chooses the reprint title in SetCommon. The four-argument constructor always sets it
        /// true.
        /// </summary>
        private bool m_ReprintFlg;
        private string m_PaymentCompleteDay;
        private string m_ReceiptNum;
        /// <summary>
        /// Handwritten slip number. When the feature is on, an empty or null value prints a
        /// placeholder.
        /// </summary>
        private string m_ShopSlipNo;
        /// <summary>
        /// Amount and balances are kept as text with the yen label removed, and are placed into a
        /// format string without being parsed.
        /// </summary>
        private string m_Amount;
        private string m_BalanceBefore;
        private string m_BalanceAfter;
        /// <summary>
        /// Card number. It is printed only when it is 19 characters long, as a prefix plus its last
        /// four characters.
        /// </summary>
        private string m_EdyNumber;
        /// <summary>
        /// Both fixed texts are looked up once, when the class is first used, and feed the
        /// four-argument constructor.
        /// </summary>
        private static readonly string WITHOUTBAL = Strings.GetString("1686436961");
        private static readonly string WITHOUTEDYNUM = Strings.GetString("1686436977");
        #endregion

        #region コンストラクタ

        /// <summary>
        /// 印刷処理用コンストラクタ。
        /// </summary>
        public OutputReceiptEdy()
        {
        }

        /// <summary>
        /// 印刷処理用コンストラクタ。
        /// </summary>
        /// <param name="reprintFlg">モード（動作確認：true，再表示：false）</param>
        /// <param name="paymentCompleteDay">決済日時</param>
        /// <param name="receiptNum">レシート番号</param>
        /// <param name="amount">取引金額</param>
        public OutputReceiptEdy(Boolean reprintFlg, string paymentCompleteDay, string receiptNum, string amount, 
            string balanceBefore, string balanceAfter, string edyNumber, string shopslipno)
        {
            // Clears the shared timeout message before the receipt is built.
            PawAppDelegate.TimeoutMsg = String.Empty;
            this.m_ReprintFlg = reprintFlg;
            this.m_PaymentCompleteDay = paymentCompleteDay;
            this.m_ReceiptNum = receiptNum;
            this.m_ShopSlipNo = shopslipno;
            // Replace is called on amount and both balances, so none of them may be null, and
            // every occurrence of the yen label is removed.
            this.m_Amount = amount.Replace(PawMsg.MSGLBL_EDY_YEN, string.Empty);
            this.m_BalanceBefore = balanceBefore.Replace(PawMsg.MSGLBL_EDY_YEN, string.Empty);
            this.m_BalanceAfter = balanceAfter.Replace(PawMsg.MSGLBL_EDY_YEN, string.Empty);
            this.m_EdyNumber = edyNumber;
        }

        /// <summary>
        /// 印刷処理用コンストラクタ。
        /// </summary>
        /// <param name="paymentCompleteDay">決済日時</param>
        /// <param name="receiptNum">端末から送信された線形文字列ＢＡＲ文字列</param>
        /// <param name="amount">端末から送信された取引金額</param>
        public OutputReceiptEdy(string paymentCompleteDay, string receiptNum, string amount, string addInfo)
            : this(true, paymentCompleteDay, receiptNum, amount, WITHOUTBAL, WITHOUTBAL, WITHOUTEDYNUM, addInfo)
        {

        }
        #endregion

        #region 公開メソッド
        /// <summary>
        /// 印刷開始処理
        /// </summary>
        public void ReportStart(int printKbn)
        {
            dsReceiptEdy.dtReceiptEdyDataTable dtData = null;
            // 帳票出力
            dtData = this.TEST();

            using (BluePrint rpt = new BluePrint())
            {
                // The using block disposes BluePrint after printing, even when Print throws.
                rpt.Print(dtData);
            }
        }
        #endregion

        #region プライベートメソッド
        /// <summary>
        /// レシート出力で表示されるレシートテストデータを返します。
        /// </summary>
        /// <returns></returns>
        private dsReceiptEdy.dtReceiptEdyDataTable TEST()
        {
            dsReceiptEdy.dtReceiptEdyDataTable dtData = new dsReceiptEdy.dtReceiptEdyDataTable();
            // The row is created detached from the table and is added only after both setters have
            // filled it.
            dsReceiptEdy.dtReceiptEdyRow dtRow = (dsReceiptEdy.dtReceiptEdyRow)dtData.NewRow();
            dtData.NewdtReceiptEdyRow();

            // テストデータでdtReceiptEdyRowを設定
            this.SetTestData(ref dtData, ref dtRow);
            // Captions are written first and values second, into the same row.
            this.SetCommon(ref dtData, ref dtRow);
            dtData.AdddtReceiptEdyRow(dtRow);

            return dtData;
        }

        /// <summary>
        /// テスト用データをデータセットに設定します
        /// </summary>
        /// <param name="dtData">レシート取引明細情報</param>
        /// <param name="dtRow">印刷テストデータ</param>
        private void SetTestData(ref dsReceiptEdy.dtReceiptEdyDataTable  dtData, ref dsReceiptEdy.dtReceiptEdyRow dtRow)
        {
            // レシート文言
            dtRow[dtData.Rpt_RefrainTypes1Column.ColumnName] = PawMsg.MSGLBL_RP_MERCHANT_RECEIPT;
            dtRow[dtData.Rpt_RefrainTypes2Column.ColumnName] = PawMsg.MSGLBL_RP_YOUR_RECEIPT;

            // 帳票項目名称
            dtRow[dtData.Rpt_MerchantNameColumn.ColumnName] = PawMsg.MSGLBL_RP_MERCHANT_COMPANYNAME;
            dtRow[dtData.Rpt_UserNameColumn.ColumnName] = PawMsg.MSGLBL_RP_ATTENDANT;
            dtRow[dtData.Rpt_RegistDateColumn.ColumnName] = PawMsg.MSGLBL_RP_EDY_REGIST_DATE;
            dtRow[dtData.Rpt_ReceiptNumColumn.ColumnName] = PawMsg.MSGLBL_RP_SLIP_NUMBER;

            // A flag other than the off value shows the configured slip-number caption; the off
            // value blanks it.
            if ( PawAppDelegate.ShopSlipNoFlg != HttpPawConstant.SHOP_SLIP_NO_FLG_OFF)
            {
                dtRow[dtData.Rpt_ShopSlipNoColumn.ColumnName] = PawAppDelegate.ShopSlipNoLabel;
            }
            else
            {
                dtRow[dtData.Rpt_ShopSlipNoColumn.ColumnName] = string.Empty;
            }

            dtRow[dtData.Rpt_TotalColumn.ColumnName] = PawMsg.MSGLBL_RP_TOTAL;
            dtRow[dtData.Rpt_EdyBalanceDescriptionColumn.ColumnName] = PawMsg.MSGLBL_RP_EDY_BALANCE_DESCRIPTION;
            dtRow[dtData.Rpt_BalanceBeforeColumn.ColumnName] = PawMsg.MSGLBL_RP_EDY_BALANCE_BEFORE;
            dtRow[dtData.Rpt_AmountColumn.ColumnName] = PawMsg.MSGLBL_RP_EDY_AMOUNT;
            dtRow[dtData.Rpt_BalanceAfterColumn.ColumnName] = PawMsg.MSGLBL_RP_EDY_BALANCE_AFTER;
            dtRow[dtData.Rpt_EdyNumberColumn.ColumnName] = PawMsg.MSGLBL_RP_EDY_NUMBER;
            // The footer uses the thank-you message; there is no cancel text here.
            dtRow[dtData.Rpt_FooterMessageColumn.ColumnName] = PawMsg.MSGLBL_THANKYOU;
        }

        /// <summary>
        /// 帳票表示用の情報に変換する。
        /// </summary>
        /// <param name="dtData">帳票表示データ</param>
        private void SetCommon(ref dsReceiptEdy.dtReceiptEdyDataTable dtData, ref dsReceiptEdy.dtReceiptEdyRow dtRow)
        {
            // The reprint flag chooses between the two title texts.
            dtRow[dtData.titleColumn.ColumnName] = this.m_ReprintFlg ? PawMsg.MSGLBL_RP_EDY_TITLE_AGAIN : PawMsg.MSGLBL_RP_EDY_TITLE;
            dtRow[dtData.shop_nameColumn.ColumnName] = PawAppDelegate.ShopName;
            dtRow[dtData.shop_telColumn.ColumnName] = PawAppDelegate.Tel;
            dtRow[dtData.user_nameColumn.ColumnName] = PawAppDelegate.UserName;
            dtRow[dtData.regist_dateColumn.ColumnName] = this.m_PaymentCompleteDay;
            dtRow[dtData.receipt_numColumn.ColumnName] = this.m_ReceiptNum;
            if (PawAppDelegate.ShopSlipNoFlg != HttpPawConstant.SHOP_SLIP_NO_FLG_OFF)//手書伝票番号を利用する場合
            {
                // With the slip-number feature on, an empty or null slip number prints the
                // placeholder.
                if (String.IsNullOrEmpty(this.m_ShopSlipNo))
                {
                    dtRow[dtData.shop_slip_noColumn.ColumnName] = Strings.GetString("1686437596");
                }
                else
                {
                    dtRow[dtData.shop_slip_noColumn.ColumnName] = this.m_ShopSlipNo;
                }
            }
            else
            {
                dtRow[dtData.shop_slip_noColumn.ColumnName] = string.Empty;
            }
            // Total and amount both show m_Amount, and all four values go through the same format
            // string.
            dtRow[dtData.totalColumn.ColumnName] = String.Format(Strings.GetString("1686436979"), this.m_Amount);
            dtRow[dtData.balance_beforeColumn.ColumnName] = String.Format(Strings.GetString("1686436979"), this.m_BalanceBefore);
            dtRow[dtData.amountColumn.ColumnName] = String.Format(Strings.GetString("1686436979"), this.m_Amount);
            dtRow[dtData.balance_afterColumn.ColumnName] = String.Format(Strings.GetString("1686436979"), this.m_BalanceAfter);

            // 電子マネー番号の設定
            if (this.m_EdyNumber.Length == 19)
            {
                // For a 19-character number, characters 15-18 follow a fixed prefix. Any other
                // length prints a fixed text instead of digits.
                dtRow[dtData.edy_numberColumn.ColumnName] = Strings.GetString("1686474125") + this.m_EdyNumber.Substring(this.m_EdyNumber.Length - 4, 4);
            }
            else
            {
                dtRow[dtData.edy_numberColumn.ColumnName] = Strings.GetString("1686474139");
            }
        }
        #endregion

    }
}
