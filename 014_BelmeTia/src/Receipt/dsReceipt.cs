using System;
using System.Data;

namespace BelmeTia.Receipt
{
    /// <summary>
    /// Typed receipt data set read by OutputReceipt: one table "dtReceipt" whose columns are the receipt fields
    /// the server sends (matched by name) plus the report labels. Hand-written in place of the
    /// designer-generated set; only the members the code uses are typed.
    /// </summary>
    public class dsReceipt : DataSet
    {
        public dsReceipt()
        {
            DataSetName = "dsReceipt";
            Tables.Add(new dtReceiptDataTable());
        }

        public dtReceiptDataTable dtReceipt { get { return (dtReceiptDataTable)Tables["dtReceipt"]; } }

        public class dtReceiptDataTable : DataTable
        {
            private static readonly string[] ColumnNames = { "ac_amount", "ac_cancel_date", "ac_count", "ac_countNm", "ac_interval", "ac_intervalNm", "ac_next_date", "ac_stop_date", "aid", "amount", "auto_charge", "branch_name", "ContinueBillingInfo", "destination", "image", "job", "message", "method", "methodNm", "mode", "name_kana", "part_of_card", "read_type", "receipt_num", "receipt_num_kaiinCd", "regist_date", "Rpt_AccountingAmount", "Rpt_AccountingTimes", "Rpt_AccountNumber", "Rpt_AID", "Rpt_ApprovalNnumber", "Rpt_Attendant", "Rpt_AuthorizedSignature", "Rpt_CardCompany", "Rpt_CardCompanyReceipt", "Rpt_ChargingInterval", "Rpt_Date", "Rpt_Department", "Rpt_LastAccountingDate", "Rpt_MemberCode", "Rpt_MemberNameKana", "Rpt_MerchantCompanyName", "Rpt_MerchantReceipt", "Rpt_ModeTitle", "Rpt_NextBillingDate", "Rpt_PaymentClassification", "Rpt_ShopSlipNo", "Rpt_SlipInvalid", "Rpt_SlipNumber", "Rpt_SplitTimes", "Rpt_TerminalID", "Rpt_Total", "Rpt_TransactionContent", "Rpt_YourReceipt", "shop_name", "shop_slip_no", "shop_tel", "status", "statusNm", "title", "tran_type", "user_name" };

            public dtReceiptDataTable()
                : base("dtReceipt")
            {
                foreach (string name in ColumnNames)
                {
                    Columns.Add(name, name == "image" ? typeof(byte[]) : typeof(string));
                }
            }

            public dtReceiptRow this[int index] { get { return (dtReceiptRow)Rows[index]; } }

            public DataColumn ContinueBillingInfoColumn { get { return Columns["ContinueBillingInfo"]; } }
            public DataColumn Rpt_AIDColumn { get { return Columns["Rpt_AID"]; } }
            public DataColumn Rpt_AccountNumberColumn { get { return Columns["Rpt_AccountNumber"]; } }
            public DataColumn Rpt_AccountingAmountColumn { get { return Columns["Rpt_AccountingAmount"]; } }
            public DataColumn Rpt_AccountingTimesColumn { get { return Columns["Rpt_AccountingTimes"]; } }
            public DataColumn Rpt_ApprovalNnumberColumn { get { return Columns["Rpt_ApprovalNnumber"]; } }
            public DataColumn Rpt_AttendantColumn { get { return Columns["Rpt_Attendant"]; } }
            public DataColumn Rpt_AuthorizedSignatureColumn { get { return Columns["Rpt_AuthorizedSignature"]; } }
            public DataColumn Rpt_CardCompanyColumn { get { return Columns["Rpt_CardCompany"]; } }
            public DataColumn Rpt_CardCompanyReceiptColumn { get { return Columns["Rpt_CardCompanyReceipt"]; } }
            public DataColumn Rpt_ChargingIntervalColumn { get { return Columns["Rpt_ChargingInterval"]; } }
            public DataColumn Rpt_DateColumn { get { return Columns["Rpt_Date"]; } }
            public DataColumn Rpt_DepartmentColumn { get { return Columns["Rpt_Department"]; } }
            public DataColumn Rpt_LastAccountingDateColumn { get { return Columns["Rpt_LastAccountingDate"]; } }
            public DataColumn Rpt_MemberCodeColumn { get { return Columns["Rpt_MemberCode"]; } }
            public DataColumn Rpt_MemberNameKanaColumn { get { return Columns["Rpt_MemberNameKana"]; } }
            public DataColumn Rpt_MerchantCompanyNameColumn { get { return Columns["Rpt_MerchantCompanyName"]; } }
            public DataColumn Rpt_MerchantReceiptColumn { get { return Columns["Rpt_MerchantReceipt"]; } }
            public DataColumn Rpt_ModeTitleColumn { get { return Columns["Rpt_ModeTitle"]; } }
            public DataColumn Rpt_NextBillingDateColumn { get { return Columns["Rpt_NextBillingDate"]; } }
            public DataColumn Rpt_PaymentClassificationColumn { get { return Columns["Rpt_PaymentClassification"]; } }
            public DataColumn Rpt_ShopSlipNoColumn { get { return Columns["Rpt_ShopSlipNo"]; } }
            public DataColumn Rpt_SlipInvalidColumn { get { return Columns["Rpt_SlipInvalid"]; } }
            public DataColumn Rpt_SlipNumberColumn { get { return Columns["Rpt_SlipNumber"]; } }
            public DataColumn Rpt_SplitTimesColumn { get { return Columns["Rpt_SplitTimes"]; } }
            public DataColumn Rpt_TerminalIDColumn { get { return Columns["Rpt_TerminalID"]; } }
            public DataColumn Rpt_TotalColumn { get { return Columns["Rpt_Total"]; } }
            public DataColumn Rpt_TransactionContentColumn { get { return Columns["Rpt_TransactionContent"]; } }
            public DataColumn Rpt_YourReceiptColumn { get { return Columns["Rpt_YourReceipt"]; } }
            public DataColumn ac_cancel_dateColumn { get { return Columns["ac_cancel_date"]; } }
            public DataColumn auto_chargeColumn { get { return Columns["auto_charge"]; } }
            public DataColumn branch_nameColumn { get { return Columns["branch_name"]; } }
            public DataColumn imageColumn { get { return Columns["image"]; } }
            public DataColumn messageColumn { get { return Columns["message"]; } }
            public DataColumn shop_nameColumn { get { return Columns["shop_name"]; } }
            public DataColumn shop_telColumn { get { return Columns["shop_tel"]; } }
            public DataColumn statusColumn { get { return Columns["status"]; } }
            public DataColumn titleColumn { get { return Columns["title"]; } }
            public DataColumn tran_typeColumn { get { return Columns["tran_type"]; } }

            public dtReceiptRow NewdtReceiptRow() { return (dtReceiptRow)NewRow(); }

            public void AdddtReceiptRow(dtReceiptRow row) { Rows.Add(row); }

            protected override Type GetRowType() { return typeof(dtReceiptRow); }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new dtReceiptRow(builder); }
        }

        public class dtReceiptRow : DataRow
        {
            internal dtReceiptRow(DataRowBuilder builder)
                : base(builder)
            {
            }

            /// <summary>Typed-data-set behaviour: reading a DBNull field throws StrongTypingException.</summary>
            private string Get(string column)
            {
                try
                {
                    return (string)this[column];
                }
                catch (InvalidCastException e)
                {
                    throw new StrongTypingException("The value for column '" + column + "' is DBNull.", e);
                }
            }

            public string ContinueBillingInfo { get { return Get("ContinueBillingInfo"); } set { this["ContinueBillingInfo"] = value; } }
            public string ac_amount { get { return Get("ac_amount"); } set { this["ac_amount"] = value; } }
            public string ac_cancel_date { get { return Get("ac_cancel_date"); } set { this["ac_cancel_date"] = value; } }
            public string ac_count { get { return Get("ac_count"); } set { this["ac_count"] = value; } }
            public string ac_countNm { get { return Get("ac_countNm"); } set { this["ac_countNm"] = value; } }
            public string ac_interval { get { return Get("ac_interval"); } set { this["ac_interval"] = value; } }
            public string ac_intervalNm { get { return Get("ac_intervalNm"); } set { this["ac_intervalNm"] = value; } }
            public string ac_next_date { get { return Get("ac_next_date"); } set { this["ac_next_date"] = value; } }
            public string ac_stop_date { get { return Get("ac_stop_date"); } set { this["ac_stop_date"] = value; } }
            public string aid { get { return Get("aid"); } set { this["aid"] = value; } }
            public string amount { get { return Get("amount"); } set { this["amount"] = value; } }
            public string auto_charge { get { return Get("auto_charge"); } set { this["auto_charge"] = value; } }
            public string destination { get { return Get("destination"); } set { this["destination"] = value; } }
            public string job { get { return Get("job"); } set { this["job"] = value; } }
            public string method { get { return Get("method"); } set { this["method"] = value; } }
            public string methodNm { get { return Get("methodNm"); } set { this["methodNm"] = value; } }
            public string mode { get { return Get("mode"); } set { this["mode"] = value; } }
            public string name_kana { get { return Get("name_kana"); } set { this["name_kana"] = value; } }
            public string part_of_card { get { return Get("part_of_card"); } set { this["part_of_card"] = value; } }
            public string read_type { get { return Get("read_type"); } set { this["read_type"] = value; } }
            public string receipt_num { get { return Get("receipt_num"); } set { this["receipt_num"] = value; } }
            public string receipt_num_kaiinCd { get { return Get("receipt_num_kaiinCd"); } set { this["receipt_num_kaiinCd"] = value; } }
            public string regist_date { get { return Get("regist_date"); } set { this["regist_date"] = value; } }
            public string shop_name { get { return Get("shop_name"); } set { this["shop_name"] = value; } }
            public string shop_slip_no { get { return Get("shop_slip_no"); } set { this["shop_slip_no"] = value; } }
            public string status { get { return Get("status"); } set { this["status"] = value; } }
            public string statusNm { get { return Get("statusNm"); } set { this["statusNm"] = value; } }
            public string tran_type { get { return Get("tran_type"); } set { this["tran_type"] = value; } }
            public string user_name { get { return Get("user_name"); } set { this["user_name"] = value; } }
        }
    }
}
