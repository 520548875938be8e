namespace BelmeTia.Common
{
    /// <summary>
    /// 共通定数クラス
    /// </summary>
    public class CommonString
    {
        #region コンストラクタ

        /// <summary>
        /// Initializes a new instance of the <see cref="CommonString" /> class.
        /// </summary>
        public CommonString()
        { }

        #endregion

        /// <summary>
        /// Error Title
        /// </summary>
        public static readonly string strErrorTitle = "ERROR!!";
        /// <summary>
        /// Warning Title
        /// </summary>
        public static readonly string strWarningTitle = "WARNING!!";
        /// <summary>
        /// 一般メッセージ
        /// </summary>
        public static readonly string strCommonTitle = "INFO!!";
        /// <summary>
        /// REMISE
        /// </summary>
        public static readonly string strDeviceName_REMISE = "REMISE";
        /// <summary>
        /// PawEMV受領書番号ラベル
        /// </summary>
        public static readonly string strShopSlipNoLabel = "PawEMV受領書番号：";
    }
}
