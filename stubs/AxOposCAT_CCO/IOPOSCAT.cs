// Stand-in for the interop interface of the OPOS common control for CAT (OposCAT_CCO), with only
// the members AxOPOSCAT forwards. The terminal stand-in (stubs/CatTerminal) implements it.
namespace AxOposCAT_CCO {
    public interface IOPOSCAT {
        int State { get; }
        string AccountNumber { get; }
        string ApprovalCode { get; }
        decimal Balance { get; }
        string CardCompanyID { get; }
        string CenterResultCode { get; }
        int PaymentCondition { get; }
        string PaymentDetail { get; }
        int ResultCode { get; }
        int ResultCodeExtended { get; }
        int SequenceNumber { get; }
        decimal SettledAmount { get; }
        string SlipNumber { get; }
        string TransactionNumber { get; }
        int TransactionType { get; }
        string AdditionalSecurityInformation { get; set; }
        bool AsyncMode { get; set; }
        bool DeviceEnabled { get; set; }
        int PaymentMedia { get; set; }
        bool TrainingMode { get; set; }
        int Open(string deviceName);
        int Close();
        int ClaimDevice(int timeout);
        int ReleaseDevice();
        int AuthorizeSales(int sequenceNumber, decimal amount, decimal taxOthers, int timeout);
        int AuthorizeRefund(int sequenceNumber, decimal amount, decimal taxOthers, int timeout);
        int AuthorizeVoid(int sequenceNumber, decimal amount, decimal taxOthers, int timeout);
        int AccessDailyLog(int sequenceNumber, int type, int timeout);
    }
}
