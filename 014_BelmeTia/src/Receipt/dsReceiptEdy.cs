using System;
using System.Data;

namespace BelmeTia.Receipt
{
    /// <summary>
    /// Typed receipt data set read by OutputReceiptEdy: one table "dtReceiptEdy" whose columns are the receipt fields
    /// the server sends (matched by name) plus the report labels. Hand-written in place of the
    /// designer-generated set; only the members the code uses are typed.
    /// </summary>
    public class dsReceiptEdy : DataSet
    {
        public dsReceiptEdy()
        {
            DataSetName = "dsReceiptEdy";
            Tables.Add(new dtReceiptEdyDataTable());
        }

        public dtReceiptEdyDataTable dtReceiptEdy { get { return (dtReceiptEdyDataTable)Tables["dtReceiptEdy"]; } }

        public class dtReceiptEdyDataTable : DataTable
        {
            private static readonly string[] ColumnNames = { "amount", "balance_after", "balance_before", "edy_number", "receipt_num", "regist_date", "Rpt_Amount", "Rpt_BalanceAfter", "Rpt_BalanceBefore", "Rpt_EdyBalanceDescription", "Rpt_EdyNumber", "Rpt_FooterMessage", "Rpt_MerchantName", "Rpt_ReceiptNum", "Rpt_RefrainTypes1", "Rpt_RefrainTypes2", "Rpt_RegistDate", "Rpt_ShopSlipNo", "Rpt_Total", "Rpt_UserName", "shop_name", "shop_slip_no", "shop_tel", "title", "total", "user_name" };

            public dtReceiptEdyDataTable()
                : base("dtReceiptEdy")
            {
                foreach (string name in ColumnNames)
                {
                    Columns.Add(name);
                }
            }

            public dtReceiptEdyRow this[int index] { get { return (dtReceiptEdyRow)Rows[index]; } }

            public DataColumn Rpt_AmountColumn { get { return Columns["Rpt_Amount"]; } }
            public DataColumn Rpt_BalanceAfterColumn { get { return Columns["Rpt_BalanceAfter"]; } }
            public DataColumn Rpt_BalanceBeforeColumn { get { return Columns["Rpt_BalanceBefore"]; } }
            public DataColumn Rpt_EdyBalanceDescriptionColumn { get { return Columns["Rpt_EdyBalanceDescription"]; } }
            public DataColumn Rpt_EdyNumberColumn { get { return Columns["Rpt_EdyNumber"]; } }
            public DataColumn Rpt_FooterMessageColumn { get { return Columns["Rpt_FooterMessage"]; } }
            public DataColumn Rpt_MerchantNameColumn { get { return Columns["Rpt_MerchantName"]; } }
            public DataColumn Rpt_ReceiptNumColumn { get { return Columns["Rpt_ReceiptNum"]; } }
            public DataColumn Rpt_RefrainTypes1Column { get { return Columns["Rpt_RefrainTypes1"]; } }
            public DataColumn Rpt_RefrainTypes2Column { get { return Columns["Rpt_RefrainTypes2"]; } }
            public DataColumn Rpt_RegistDateColumn { get { return Columns["Rpt_RegistDate"]; } }
            public DataColumn Rpt_ShopSlipNoColumn { get { return Columns["Rpt_ShopSlipNo"]; } }
            public DataColumn Rpt_TotalColumn { get { return Columns["Rpt_Total"]; } }
            public DataColumn Rpt_UserNameColumn { get { return Columns["Rpt_UserName"]; } }
            public DataColumn amountColumn { get { return Columns["amount"]; } }
            public DataColumn balance_afterColumn { get { return Columns["balance_after"]; } }
            public DataColumn balance_beforeColumn { get { return Columns["balance_before"]; } }
            public DataColumn edy_numberColumn { get { return Columns["edy_number"]; } }
            public DataColumn receipt_numColumn { get { return Columns["receipt_num"]; } }
            public DataColumn regist_dateColumn { get { return Columns["regist_date"]; } }
            public DataColumn shop_nameColumn { get { return Columns["shop_name"]; } }
            public DataColumn shop_slip_noColumn { get { return Columns["shop_slip_no"]; } }
            public DataColumn shop_telColumn { get { return Columns["shop_tel"]; } }
            public DataColumn titleColumn { get { return Columns["title"]; } }
            public DataColumn totalColumn { get { return Columns["total"]; } }
            public DataColumn user_nameColumn { get { return Columns["user_name"]; } }

            public dtReceiptEdyRow NewdtReceiptEdyRow() { return (dtReceiptEdyRow)NewRow(); }

            public void AdddtReceiptEdyRow(dtReceiptEdyRow row) { Rows.Add(row); }

            protected override Type GetRowType() { return typeof(dtReceiptEdyRow); }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder) { return new dtReceiptEdyRow(builder); }
        }

        public class dtReceiptEdyRow : DataRow
        {
            internal dtReceiptEdyRow(DataRowBuilder builder)
                : base(builder)
            {
            }
        }
    }
}
