namespace BelmeTia.Resources
{
    /// <summary>
    /// Message and label texts of the receipts. The texts are not in the repository and none is
    /// made up: each constant holds its own name.
    /// </summary>
    public static class PawMsg
    {
        public const string MSGERR_CANCELAC = "MSGERR_CANCELAC";
        public const string MSGERR_COMMERR = "MSGERR_COMMERR";
        public const string MSGERR_NEXTPAYDATE_DAY = "MSGERR_NEXTPAYDATE_DAY";
        public const string MSGERR_NEXTPAYDATE_INFINITENESS = "MSGERR_NEXTPAYDATE_INFINITENESS";
        public const string MSGERR_NEXTPAYDATE_MONTH = "MSGERR_NEXTPAYDATE_MONTH";
        public const string MSGERR_NEXTPAYDATE_TIMES = "MSGERR_NEXTPAYDATE_TIMES";
        public const string MSGERR_PAYOK = "MSGERR_PAYOK";
        public const string MSGERR_TIMEOUTERR = "MSGERR_TIMEOUTERR";
        public const string MSGLBL_AC_STOPPING = "MSGLBL_AC_STOPPING";
        public const string MSGLBL_CANCEL_THANKYOU = "MSGLBL_CANCEL_THANKYOU";
        public const string MSGLBL_EDY_YEN = "MSGLBL_EDY_YEN";
        public const string MSGLBL_RECEIPT = "MSGLBL_RECEIPT";
        public const string MSGLBL_RECEIPT_AGAIN = "MSGLBL_RECEIPT_AGAIN";
        public const string MSGLBL_RP_ACCOUNTINGAMOUNT = "MSGLBL_RP_ACCOUNTINGAMOUNT";
        public const string MSGLBL_RP_ACCOUNTINGTIMES = "MSGLBL_RP_ACCOUNTINGTIMES";
        public const string MSGLBL_RP_ACCOUNT_NUMBER = "MSGLBL_RP_ACCOUNT_NUMBER";
        public const string MSGLBL_RP_AID = "MSGLBL_RP_AID";
        public const string MSGLBL_RP_APPROVAL_NUMBER = "MSGLBL_RP_APPROVAL_NUMBER";
        public const string MSGLBL_RP_ATTENDANT = "MSGLBL_RP_ATTENDANT";
        public const string MSGLBL_RP_AUTHORIZEDSIGNATURE = "MSGLBL_RP_AUTHORIZEDSIGNATURE";
        public const string MSGLBL_RP_CARDCOMPANY = "MSGLBL_RP_CARDCOMPANY";
        public const string MSGLBL_RP_CARDCOMPANY_RECEIPT = "MSGLBL_RP_CARDCOMPANY_RECEIPT";
        public const string MSGLBL_RP_CHARGINGINTERVAL = "MSGLBL_RP_CHARGINGINTERVAL";
        public const string MSGLBL_RP_CONTINUEBILLINGINFO = "MSGLBL_RP_CONTINUEBILLINGINFO";
        public const string MSGLBL_RP_CONTINUEBILLINGINFO_RE = "MSGLBL_RP_CONTINUEBILLINGINFO_RE";
        public const string MSGLBL_RP_DATE = "MSGLBL_RP_DATE";
        public const string MSGLBL_RP_DEPARTMENT = "MSGLBL_RP_DEPARTMENT";
        public const string MSGLBL_RP_EDY_AMOUNT = "MSGLBL_RP_EDY_AMOUNT";
        public const string MSGLBL_RP_EDY_BALANCE_AFTER = "MSGLBL_RP_EDY_BALANCE_AFTER";
        public const string MSGLBL_RP_EDY_BALANCE_BEFORE = "MSGLBL_RP_EDY_BALANCE_BEFORE";
        public const string MSGLBL_RP_EDY_BALANCE_DESCRIPTION = "MSGLBL_RP_EDY_BALANCE_DESCRIPTION";
        public const string MSGLBL_RP_EDY_NUMBER = "MSGLBL_RP_EDY_NUMBER";
        public const string MSGLBL_RP_EDY_REGIST_DATE = "MSGLBL_RP_EDY_REGIST_DATE";
        public const string MSGLBL_RP_EDY_TITLE = "MSGLBL_RP_EDY_TITLE";
        public const string MSGLBL_RP_EDY_TITLE_AGAIN = "MSGLBL_RP_EDY_TITLE_AGAIN";
        public const string MSGLBL_RP_LASTACCOUNTINGDATE = "MSGLBL_RP_LASTACCOUNTINGDATE";
        public const string MSGLBL_RP_MEMBERCODE = "MSGLBL_RP_MEMBERCODE";
        public const string MSGLBL_RP_MEMBERNAMEKANA = "MSGLBL_RP_MEMBERNAMEKANA";
        public const string MSGLBL_RP_MERCHANT_COMPANYNAME = "MSGLBL_RP_MERCHANT_COMPANYNAME";
        public const string MSGLBL_RP_MERCHANT_RECEIPT = "MSGLBL_RP_MERCHANT_RECEIPT";
        public const string MSGLBL_RP_MODETITLE = "MSGLBL_RP_MODETITLE";
        public const string MSGLBL_RP_NEXTBILLINGDATE = "MSGLBL_RP_NEXTBILLINGDATE";
        public const string MSGLBL_RP_PAYMENT_CLASSIFICATION = "MSGLBL_RP_PAYMENT_CLASSIFICATION";
        public const string MSGLBL_RP_SLIP_INVALID = "MSGLBL_RP_SLIP_INVALID";
        public const string MSGLBL_RP_SLIP_NUMBER = "MSGLBL_RP_SLIP_NUMBER";
        public const string MSGLBL_RP_SPLIT_TIMES = "MSGLBL_RP_SPLIT_TIMES";
        public const string MSGLBL_RP_TERMINALID = "MSGLBL_RP_TERMINALID";
        public const string MSGLBL_RP_TOTAL = "MSGLBL_RP_TOTAL";
        public const string MSGLBL_RP_TRANSACTION_CONTENT = "MSGLBL_RP_TRANSACTION_CONTENT";
        public const string MSGLBL_RP_YOUR_RECEIPT = "MSGLBL_RP_YOUR_RECEIPT";
        public const string MSGLBL_SEL_METHOD_BONUS = "MSGLBL_SEL_METHOD_BONUS";
        public const string MSGLBL_SEL_METHOD_BONUS_INSTALLMENT = "MSGLBL_SEL_METHOD_BONUS_INSTALLMENT";
        public const string MSGLBL_SEL_METHOD_CASH = "MSGLBL_SEL_METHOD_CASH";
        public const string MSGLBL_SEL_METHOD_INSTALLMENT = "MSGLBL_SEL_METHOD_INSTALLMENT";
        public const string MSGLBL_SEL_METHOD_ONECETIME = "MSGLBL_SEL_METHOD_ONECETIME";
        public const string MSGLBL_SEL_METHOD_REBOLVING = "MSGLBL_SEL_METHOD_REBOLVING";
        public const string MSGLBL_SEL_STATUS_CANCEL = "MSGLBL_SEL_STATUS_CANCEL";
        public const string MSGLBL_SEL_STATUS_CANCELED = "MSGLBL_SEL_STATUS_CANCELED";
        public const string MSGLBL_SEL_STATUS_COMMIT = "MSGLBL_SEL_STATUS_COMMIT";
        public const string MSGLBL_SEL_STATUS_COMPLETED = "MSGLBL_SEL_STATUS_COMPLETED";
        public const string MSGLBL_THANKYOU = "MSGLBL_THANKYOU";
        public const string TEST_SAMPLE_IMAGE = "TEST_SAMPLE_IMAGE";
    }
}
