namespace BelmeTia.Receipt
{
    /// <summary>
    /// Prints the e-money (Edy) receipt the same way as ReportPrint.
    /// </summary>
    public class BluePrint : ReportPrint
    {
        public void Print(dsReceiptEdy.dtReceiptEdyDataTable dt)
        {
            PrintTable(dt);
        }
    }
}
