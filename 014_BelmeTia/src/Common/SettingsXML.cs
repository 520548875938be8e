/*
 * Holds the application's settings as one shared static SettingsValue tree and stores it as UTF-8
 * XML through XmlSerializer, by default in a file next to the executable. Read resets the tree to
 * placeholder defaults with InitializeValue and then, only when the file exists, swaps in the
 * deserialized tree whole. TermInfo strings and most goods item strings are kept as Base64 text of
 * TripleDesEx ciphertext. EncryptorListData turns a list into that form in place, and
 * DecryptorListData builds plain copies from Value.Goods. The nested classes fix the XML element
 * names, so changing their attributes changes the file format.
 */
using System;
using System.Collections.ObjectModel;
using System.Text;

namespace BelmeTia.Common
{
    /// <summary>
    /// XML設定値
    /// </summary>
    public class SettingsXML
    {
        /// <summary>
        /// Backing field shared by the whole process. It stays null until Value is first read or
        /// assigned, and Save, Read, InitializeValue and DecryptorListData all reach it only
        /// through Value.
        /// </summary>
        private static SettingsValue _Value;

        /// <summary>
        /// コンストラクタ
        /// </summary>
        public SettingsXML()
        {
        }

        /// <summary>
        /// 設定値
        /// </summary>
        public static SettingsValue Value
        {
            // Lazily creates the tree on first access. A fresh SettingsValue has TermInfo,
            // BasicSettings and Goods all null, so callers that dereference them need
            // InitializeValue or Read to have run first.
            get
            {
                if (_Value == null)
                {
                    _Value = new SettingsValue();
                }
                return _Value;
            }
            // Replaces the whole tree. Assigning null is allowed and makes the next get build a
            // new empty instance.
            set { _Value = value; }
        }

        public static string SttingsFilePath
        {
            // Plain string concatenation with no separator inserted, so the file name is joined
            // directly onto the base directory string.
            get { return AppDomain.CurrentDomain.BaseDirectory + PawConstant.SETTING_FILE_NAME; }
        }

        /// <summary>
        /// The parameterless Save and Read overloads both use SttingsFilePath, so by default they
        /// write and read the same file.
        /// </summary>
        public static void Save()
        {
            Save(SttingsFilePath);
        }

        /// <summary>
        /// Writes whatever Value holds at the moment. If nothing was loaded yet, the getter
        /// supplies an empty tree, and its null members are left out of the XML.
        /// </summary>
        public static void Save(string path)
        {
            // A new serializer is built on each call, and it covers the whole SettingsValue graph,
            // including the nested TermInfo, BasicSettings and Goods classes.
            var xmlns = new System.Xml.Serialization.XmlSerializerNamespaces();
            var serializer = new System.Xml.Serialization.XmlSerializer(typeof(SettingsValue));
            // Mapping the empty prefix to the empty namespace keeps the serializer from writing
            // xmlns:xsi and xmlns:xsd declarations on the root. The writer below opens with append
            // set to false, so an existing file is truncated and rewritten. UTF8Encoding(false)
            // writes no byte-order mark.
            xmlns.Add(string.Empty, string.Empty);

            // XmlSerlializerで書き込みを行う
            using (var sw = new System.IO.StreamWriter(path, false, new System.Text.UTF8Encoding(false)))
            {
                //iniファイルをシリアル化
                serializer.Serialize(sw, Value, xmlns);
            }
        }

        public static void Read()
        {
            Read(SttingsFilePath);
        }

        /// <summary>
        /// Defaults are applied before the file is looked at, so a missing file leaves Value
        /// holding InitializeValue's placeholders. When the file exists, the deserialized object
        /// replaces Value entirely rather than being merged. Any element absent from the file is
        /// null on the new tree, not the default.
        /// </summary>
        public static void Read(string path)
        {
            var serializer = new System.Xml.Serialization.XmlSerializer(typeof(SettingsValue));

            // Runs even when a file is found, and its result is then discarded by the assignment
            // below. It still guarantees usable values if the file is absent or deserialization
            // throws.
            InitializeValue();

            // A malformed file makes Deserialize throw before the assignment. The exception
            // reaches the caller while Value still holds the defaults set just above.
            if (System.IO.File.Exists(path))
            {
                // XmlSerlializerで読み込みを行い、ネストされたデータを取得、格納する
                using (var sr = new System.IO.StreamReader(path, new System.Text.UTF8Encoding(false)))
                {
                    // XMLファイルをデシリアライズ
                    Value = (SettingsValue)serializer.Deserialize(sr);
                }
            }
        }

        /// <summary>
        /// 設定ファイルの初期化
        /// </summary>
        public static void InitializeValue()
        {
            // Works on the existing Value object, created by the getter if needed, and replaces
            // its three children with new objects. Anything still holding the old TermInfo,
            // BasicSettings or Goods keeps seeing the old data. One TripleDesEx instance is reused
            // for every field.
            BelmeTia.Utility.TripleDesEx ted = new Utility.TripleDesEx();

            Value.TermInfo = new TermInfo();
            // Each TermInfo placeholder is the Base64 text of Encryptor applied to an empty
            // string. Code that decodes these fields with Convert.FromBase64String and Decryptor
            // can therefore treat a fresh tree like a loaded one.
            Value.TermInfo.BrandCd = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.AppId = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.AppPass = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.FrameworkURL = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.ShopCd = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.TermCd = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.CertificationCd = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.TermSerialCd = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.BrandLogo = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.BrandLogoExtension = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.ShopLogo = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.ShopLogoExtension = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.ServiceName = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.TermName = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.Identifier = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.ImportSettingsFilePath = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.InitialSetupProc = Convert.ToBase64String(ted.Encryptor(string.Empty));
            Value.TermInfo.AccountKeepTime = Convert.ToBase64String(ted.Encryptor(string.Empty));

            // Unlike TermInfo, basic settings are not wrapped in Base64 here. AppLoginMt and
            // SessionExpiryTime come from the Utility helpers, and the printer, paper size and
            // dialog timeout values start as plain empty strings.
            Value.BasicSettings = new BasicSettings();
            Value.BasicSettings.AppLoginMt = Utility.Utility.D(Utility.Utility.V.AppLogin);
            Value.BasicSettings.PaperSize = string.Empty;
            Value.BasicSettings.PrinterName = string.Empty;
            Value.BasicSettings.SessionExpiryTime = Utility.Utility.D(Utility.Utility.V.DefSessionExpiryTime);
            Value.BasicSettings.DialogCloseTimeWarning = string.Empty;
            Value.BasicSettings.DialogCloseTimeInformation = string.Empty;

            // MaxID starts at 0 and the goods list is empty but not null, so DecryptorListData on
            // a freshly initialized tree returns an empty list instead of failing.
            Value.Goods = new Goods();
            Value.Goods.MaxID = 0;
            Value.Goods.GoodsDitailes = new System.Collections.ObjectModel.ObservableCollection<GoodsDitailes>();
        }

        /// <summary>
        /// Encrypts each item in place and returns the same collection instance, not a copy, so the
        /// caller's items are changed. Running it twice on the same list encrypts already encrypted
        /// text. IsAc and DisplayOrder are left untouched.
        /// </summary>
        public static System.Collections.ObjectModel.ObservableCollection<GoodsDitailes> EncryptorListData(System.Collections.ObjectModel.ObservableCollection<GoodsDitailes> lstGoodsItems)
        {
            // One TripleDesEx instance serves every field of every item. An empty input list falls
            // straight through to the return with nothing changed.
            BelmeTia.Utility.TripleDesEx ted = new Utility.TripleDesEx();
            foreach (var item in lstGoodsItems)
            {
                // ID, GCode, GName and GClass are encrypted unconditionally, so the matching
                // decrypt steps expect them to hold Base64 text.
                item.ID = Convert.ToBase64String(ted.Encryptor(item.ID));
                item.GCode = Convert.ToBase64String(ted.Encryptor(item.GCode));
                item.GName = Convert.ToBase64String(ted.Encryptor(item.GName));
                item.GClass = Convert.ToBase64String(ted.Encryptor(item.GClass));
                // Optional fields turn null or empty into string.Empty instead of encrypting them,
                // and DecryptorListData restores such fields as string.Empty. For example, an
                // AcDay of "" stays "", while an AcDay of "15" becomes the Base64 text of the
                // encrypted "15".
                item.Amount = !string.IsNullOrEmpty(item.Amount) ? Convert.ToBase64String(ted.Encryptor(item.Amount)) : string.Empty;
                item.AcAmount = !string.IsNullOrEmpty(item.AcAmount) ? Convert.ToBase64String(ted.Encryptor(item.AcAmount)) : string.Empty;
                item.AcNextMonth = !string.IsNullOrEmpty(item.AcNextMonth) ? Convert.ToBase64String(ted.Encryptor(item.AcNextMonth)) : string.Empty;
                item.AcDay = !string.IsNullOrEmpty(item.AcDay) ? Convert.ToBase64String(ted.Encryptor(item.AcDay)) : string.Empty;
                item.AcInterval = !string.IsNullOrEmpty(item.AcInterval) ? Convert.ToBase64String(ted.Encryptor(item.AcInterval)) : string.Empty;
                item.AcTimes = !string.IsNullOrEmpty(item.AcTimes) ? Convert.ToBase64String(ted.Encryptor(item.AcTimes)) : string.Empty;
                item.AmountDisp = !string.IsNullOrEmpty(item.AmountDisp) ? Convert.ToBase64String(ted.Encryptor(item.AmountDisp)) : string.Empty;
                item.AcAmountDisp = !string.IsNullOrEmpty(item.AcAmountDisp) ? Convert.ToBase64String(ted.Encryptor(item.AcAmountDisp)) : string.Empty;
                item.AcNextDateDisp = !string.IsNullOrEmpty(item.AcNextDateDisp) ? Convert.ToBase64String(ted.Encryptor(item.AcNextDateDisp)) : string.Empty;
                item.AcIntervalDisp = !string.IsNullOrEmpty(item.AcIntervalDisp) ? Convert.ToBase64String(ted.Encryptor(item.AcIntervalDisp)) : string.Empty;
                item.AcTimesDisp = !string.IsNullOrEmpty(item.AcTimesDisp) ? Convert.ToBase64String(ted.Encryptor(item.AcTimesDisp)) : string.Empty;
            }
            // The returned reference is the argument itself, so the input list already holds the
            // encrypted values whether or not the result is used.
            return lstGoodsItems;
        }

        /// <summary>
        /// 商品情報の取得
        /// </summary>
        /// <returns></returns>
        public static ObservableCollection<GoodsDitailes> DecryptorListData()
        {
            // Reads Value.Goods.GoodsDitailes directly, so Value.Goods and its list must not be
            // null, as is the case after InitializeValue. A tree loaded from a file without a
            // Goods element has Goods null. Each stored item is copied into a new object, leaving
            // the encrypted list in Value unchanged.
            ObservableCollection<GoodsDitailes> output = new ObservableCollection<GoodsDitailes>();

            var gde = Value.Goods.GoodsDitailes;

            // A single TripleDesEx instance decrypts every field of every item, matching the
            // single instance used when encrypting.
            BelmeTia.Utility.TripleDesEx ted = new Utility.TripleDesEx();
            foreach (var item in gde)
            {
                var decryptedItem = new GoodsDitailes();

                // The four required fields are decoded without a check, so each must be valid
                // Base64. Null or malformed text makes Convert.FromBase64String throw, and the
                // whole call fails with no partial list returned.
                decryptedItem.ID = ted.Decryptor(Convert.FromBase64String(item.ID));
                decryptedItem.GCode = ted.Decryptor(Convert.FromBase64String(item.GCode));
                decryptedItem.GName = ted.Decryptor(Convert.FromBase64String(item.GName));
                decryptedItem.GClass = ted.Decryptor(Convert.FromBase64String(item.GClass));
                // Empty or null optional fields come back as string.Empty without decrypting,
                // mirroring the skip in EncryptorListData.
                decryptedItem.Amount = !string.IsNullOrEmpty(item.Amount) ? ted.Decryptor(Convert.FromBase64String(item.Amount)) : string.Empty;
                decryptedItem.AcAmount = !string.IsNullOrEmpty(item.AcAmount) ? ted.Decryptor(Convert.FromBase64String(item.AcAmount)) : string.Empty;
                decryptedItem.AcNextMonth = !string.IsNullOrEmpty(item.AcNextMonth) ? ted.Decryptor(Convert.FromBase64String(item.AcNextMonth)) : string.Empty;
                decryptedItem.AcDay = !string.IsNullOrEmpty(item.AcDay) ? ted.Decryptor(Convert.FromBase64String(item.AcDay)) : string.Empty;
                decryptedItem.AcInterval = !string.IsNullOrEmpty(item.AcInterval) ? ted.Decryptor(Convert.FromBase64String(item.AcInterval)) : string.Empty;
                decryptedItem.AcTimes = !string.IsNullOrEmpty(item.AcTimes) ? ted.Decryptor(Convert.FromBase64String(item.AcTimes)) : string.Empty;
                decryptedItem.AmountDisp = !string.IsNullOrEmpty(item.AmountDisp) ? ted.Decryptor(Convert.FromBase64String(item.AmountDisp)) : string.Empty;
                decryptedItem.AcAmountDisp = !string.IsNullOrEmpty(item.AcAmountDisp) ? ted.Decryptor(Convert.FromBase64String(item.AcAmountDisp)) : string.Empty;
                decryptedItem.AcNextDateDisp = !string.IsNullOrEmpty(item.AcNextDateDisp) ? ted.Decryptor(Convert.FromBase64String(item.AcNextDateDisp)) : string.Empty;
                decryptedItem.AcIntervalDisp = !string.IsNullOrEmpty(item.AcIntervalDisp) ? ted.Decryptor(Convert.FromBase64String(item.AcIntervalDisp)) : string.Empty;
                decryptedItem.AcTimesDisp = !string.IsNullOrEmpty(item.AcTimesDisp) ? ted.Decryptor(Convert.FromBase64String(item.AcTimesDisp)) : string.Empty;
                // IsAc and DisplayOrder are stored unencrypted, so they are copied across as they
                // are.
                decryptedItem.IsAc = item.IsAc;
                decryptedItem.DisplayOrder = item.DisplayOrder;

                output.Add(decryptedItem);
            }

            // The returned collection is new, so changes to it do not reach Value or the saved
            // file.
            return output;
        }

        #region メンバクラス

        /// <summary>
        /// 基本設定情報
        /// </summary>
        [System.Xml.Serialization.XmlRootAttribute("BasicSettings")]
        public class BasicSettings
        {
            /// <summary>
            /// Printer名
            /// </summary>
            private string _PrinterName;
            /// <summary>
            /// プリンタ用紙サイズ
            /// </summary>
            private string _PaperSize;
            /// <summary>
            /// Login画面表示フラグ
            /// </summary>
            private string _AppLoginMt;
            /// <summary>
            /// EMV処理の総合処理時間
            /// </summary>
            private string _SessionExpiryTime;
            /// <summary>
            /// 警告ダイアログのタイムアウト
            /// </summary>
            private string _DialogCloseTimeWarning;
            /// <summary>
            /// 情報ダイアログのタイムアウト
            /// </summary>
            private string _DialogCloseTimeInformation;

            /// <summary>
            /// コンストラクター
            /// </summary>
            public BasicSettings()
            {
            }

            /// <summary>
            /// Printer名
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("PrinterName")]
            public string PrinterName
            {
                // Written to XML as plain text. InitializeValue sets it to an empty string.
                get { return _PrinterName; }
                set { _PrinterName = value; }
            }

            /// <summary>
            /// プリンタ用紙サイズ
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("PaperSize")]
            public string PaperSize
            {
                get { return _PaperSize; }
                set { _PaperSize = value; }
            }

            /// <summary>
            /// Login画面表示フラグ
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AppLoginMt")]
            public string AppLoginMt
            {
                get { return _AppLoginMt; }
                set { _AppLoginMt = value; }
            }

            /// <summary>
            /// EMV処理の総合処理時間
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("SessionExpiryTime")]
            public string SessionExpiryTime
            {
                // Kept as a string like every basic setting. InitializeValue fills it from the
                // Utility helpers rather than leaving it empty.
                get { return _SessionExpiryTime; }
                set { _SessionExpiryTime = value; }
            }

            /// <summary>
            /// 警告ダイアログのタイムアウト
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("DialogCloseTimeWarning")]
            public string DialogCloseTimeWarning
            {
                get { return _DialogCloseTimeWarning; }
                set { _DialogCloseTimeWarning = value; }
            }

            /// <summary>
            /// 情報ダイアログのタイムアウト
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("DialogCloseTimeInformation")]
            public string DialogCloseTimeInformation
            {
                get { return _DialogCloseTimeInformation; }
                set { _DialogCloseTimeInformation = value; }
            }
        }

        /// <summary>
        /// 商品情報
        /// </summary>
        [System.Xml.Serialization.XmlRootAttribute("Goods")]
        public class Goods
        {
            /// <summary>
            /// 最大ID
            /// </summary>
            private int _MaxID;
            /// <summary>
            /// 商品
            /// </summary>
            private ObservableCollection<GoodsDitailes> _GoodsDitailes;

            /// <summary>
            /// コンストラクター
            /// </summary>
            public Goods()
            {
            }

            /// <summary>
            /// 最大ID
            /// </summary>
            public int MaxID
            {
                // Has no XmlElement attribute, so the element name defaults to MaxID. It is an int
                // stored in clear text, unlike the string IDs on the items.
                get { return _MaxID; }
                set { _MaxID = value; }
            }

            /// <summary>
            /// 商品
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("GoodsDitailes")]
            public ObservableCollection<GoodsDitailes> GoodsDitailes
            {
                // With XmlElement on a collection, each item is written as its own GoodsDitailes
                // element directly under Goods, with no wrapping array element. An empty list
                // therefore adds no item elements at all.
                get { return _GoodsDitailes; }
                set { _GoodsDitailes = value; }
            }
        }

        /// <summary>
        /// 商品情報
        /// </summary>
        [System.Xml.Serialization.XmlRootAttribute("GoodsDitailes")]
        public class GoodsDitailes
        {
            /// <summary>
            /// 番号
            /// </summary>
            private string _ID;
            /// <summary>
            /// 表示順
            /// </summary>
            private int _DisplayOrder;
            /// <summary>
            /// 商品コード
            /// </summary>
            private string _GCode;
            /// <summary>
            /// 商品名
            /// </summary>
            private string _GName;
            /// <summary>
            /// 税区分
            /// </summary>
            private bool _IsAc;
            /// <summary>
            /// 定期種別
            /// </summary>
            private string _GClass;
            /// <summary>
            /// 定額／初回定額金額
            /// </summary>
            private string _Amount;
            /// <summary>
            /// 変額初回金額
            /// </summary>
            private string _AcAmount;
            /// <summary>
            /// 変額継続時課金日
            /// </summary>
            private string _AcNextMonth;
            /// <summary>
            /// 変額継続時課金日
            /// </summary>
            private string _AcDay;
            /// <summary>
            /// 変額継続サイクル
            /// </summary>
            private string _AcInterval;
            /// <summary>
            /// 変額継続サイクル（0など
            /// </summary>
            private string _AcTimes;
            /// <summary>
            /// 表示用金額
            /// </summary>
            private string _AmountDisp;
            /// <summary>
            /// 表示用変額初回金額
            /// </summary>
            private string _AcAmountDisp;
            /// <summary>
            /// 表示用変額継続時課金日
            /// </summary>
            private string _AcNextDateDisp;
            /// <summary>
            /// 表示用変額継続サイクル
            /// </summary>
            private string _AcIntervalDisp;
            /// <summary>
            /// 表示用変額継続時課金日
            /// </summary>
            private string _AcTimesDisp;

            /// <summary>
            /// コンストラクター
            /// </summary>
            public GoodsDitailes()
            {
            }

            /// <summary>
            /// 番号
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("ID")]
            public string ID
            {
                // Held as text so it can carry the Base64 ciphertext produced by
                // EncryptorListData.
                get { return _ID; }
                set { _ID = value; }
            }

            /// <summary>
            /// 表示順
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("DisplayOrder")]
            public int DisplayOrder
            {
                // Plain int written as digits. Neither list method encrypts it.
                get { return _DisplayOrder; }
                set { _DisplayOrder = value; }
            }

            /// <summary>
            /// 商品コード
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("GCode")]
            public string GCode
            {
                get { return _GCode; }
                set { _GCode = value; }
            }

            /// <summary>
            /// 商品名
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("GName")]
            public string GName
            {
                get { return _GName; }
                set { _GName = value; }
            }

            /// <summary>
            /// 税区分
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("IsAc")]
            public bool IsAc
            {
                // Serialized as true or false and never encrypted by the list methods.
                get { return _IsAc; }
                set { _IsAc = value; }
            }

            /// <summary>
            /// 定期種別
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("GClass")]
            public string GClass
            {
                get { return _GClass; }
                set { _GClass = value; }
            }

            /// <summary>
            /// 定額／初回定額金額
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("Amount")]
            public string Amount
            {
                get { return _Amount; }
                set { _Amount = value; }
            }

            /// <summary>
            /// 変額初回金額
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcAmount")]
            public string AcAmount
            {
                get { return _AcAmount; }
                set { _AcAmount = value; }
            }

            /// <summary>
            /// 変額継続時課金日
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcNextMonth")]
            public string AcNextMonth
            {
                get { return _AcNextMonth; }
                set { _AcNextMonth = value; }
            }

            /// <summary>
            /// 変額継続時課金日
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcDay")]
            public string AcDay
            {
                get { return _AcDay; }
                set { _AcDay = value; }
            }

            /// <summary>
            /// 変額継続サイクル
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcIntervalNum")]
            public string AcInterval
            {
                // The XML element is named AcIntervalNum, not AcInterval. If the attribute name
                // changed, existing files would no longer fill this property.
                get { return _AcInterval; }
                set { _AcInterval = value; }
            }

            /// <summary>
            /// 変額継続サイクル（0など
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcTimes")]
            public string AcTimes
            {
                get { return _AcTimes; }
                set { _AcTimes = value; }
            }

            /// <summary>
            /// 表示用金額
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AmountDisp")]
            public string AmountDisp
            {
                get { return _AmountDisp; }
                set { _AmountDisp = value; }
            }

            /// <summary>
            /// 表示用変額初回金額
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcAmountDisp")]
            public string AcAmountDisp
            {
                get { return _AcAmountDisp; }
                set { _AcAmountDisp = value; }
            }

            /// <summary>
            /// 表示用変額継続時課金日
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcNextDateDisp")]
            public string AcNextDateDisp
            {
                get { return _AcNextDateDisp; }
                set { _AcNextDateDisp = value; }
            }

            /// <summary>
            /// 表示用変額継続サイクル
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcIntervalDisp")]
            public string AcIntervalDisp
            {
                get { return _AcIntervalDisp; }
                set { _AcIntervalDisp = value; }
            }

            /// <summary>
            /// 表示用変額継続時課金日
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AcTimesDisp")]
            public string AcTimesDisp
            {
                get { return _AcTimesDisp; }
                set { _AcTimesDisp = value; }
            }
        }

        /// <summary>
        /// 設定値管理クラス
        /// </summary>
        [System.Xml.Serialization.XmlRootAttribute("SettingsValue")]
        public class SettingsValue
        {
            /// <summary>
            /// Children stay null after construction. XmlSerializer uses the public parameterless
            /// constructor when reading, so only the elements present in the file get filled.
            /// </summary>
            private TermInfo _TermInfo;
            private BasicSettings _BasicSettings;
            private Goods _Goods;

            /// <summary>
            /// コンストラクター
            /// </summary>
            public SettingsValue()
            {
            }

            /// <summary>
            /// 端末情報
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("TermInfo")]
            public TermInfo TermInfo
            {
                // The XmlElement names here and on the children define the file layout: a
                // SettingsValue root with TermInfo, BasicSettings and Goods beneath it.
                get { return _TermInfo; }
                set { _TermInfo = value; }
            }

            /// <summary>
            /// 基本設定情報
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("BasicSettings")]
            public BasicSettings BasicSettings
            {
                get { return _BasicSettings; }
                set { _BasicSettings = value; }
            }

            /// <summary>
            /// 商品情報
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("Goods")]
            public Goods Goods
            {
                get { return _Goods; }
                set { _Goods = value; }
            }
        }

        /// <summary>
        /// 端末情報
        /// </summary>
        [System.Xml.Serialization.XmlRootAttribute("TermInfo")]
        public class TermInfo
        {

            /// <summary>
            /// ブランドコード
            /// </summary>
            private string _BrandCd;
            /// <summary>
            /// アプリID
            /// </summary>
            private string _AppId;
            /// <summary>
            /// アプリパスワード
            /// </summary>
            private string _AppPass;
            /// <summary>
            /// フレームワークURL
            /// </summary>
            private string _FrameworkURL;
            /// <summary>
            /// 店舗コード
            /// </summary>
            private string _ShopCd;
            /// <summary>
            /// 端末コード
            /// </summary>
            private string _TermCd;
            /// <summary>
            /// 端末認証コード
            /// </summary>
            private string _CertificationCd;
            /// <summary>
            /// 端末製造番号
            /// </summary>
            private string _TermSerialCd;
            /// <summary>
            /// ブランドロゴ
            /// </summary>
            private string _BrandLogo;
            /// <summary>
            /// ブランドロゴ拡張子
            /// </summary>
            private string _BrandLogoExtension;
            /// <summary>
            /// 店舗ロゴ
            /// </summary>
            private string _ShopLogo;
            /// <summary>
            /// 店舗ロゴ拡張子
            /// </summary>
            private string _ShopLogoExtension;
            /// <summary>
            /// サービス名
            /// </summary>
            private string _ServiceName;
            /// <summary>
            /// ダウンロードURL
            /// </summary>
            private string _DownloadURL;
            /// <summary>
            /// SettingsImportフラグ
            /// </summary>
            private string _Identifier;
            /// <summary>
            /// 端末名称
            /// </summary>
            private string _TermName;
            /// <summary>
            /// 端末設定取込めファイルパス
            /// </summary>
            private string _ImportSettingsFilePath;
            /// <summary>
            /// 端末初期処理
            /// </summary>
            private string _InitialSetupProc;
            /// <summary>
            /// Account引継ぎ時間
            /// </summary>
            private string _AccountKeepTime;

            /// <summary>
            /// コンストラクター
            /// </summary>
            public TermInfo()
            {
            }

            /// <summary>
            /// ブランドコード
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("BrandCd")]
            public string BrandCd
            {
                // Like the other TermInfo strings, InitializeValue sets this to Base64 text of
                // TripleDesEx ciphertext. Getting a clear value needs Convert.FromBase64String
                // followed by Decryptor, as Connect does for the URLs.
                get { return _BrandCd; }
                set { _BrandCd = value; }
            }

            /// <summary>
            /// アプリID
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AppId")]
            public string AppId
            {
                get { return _AppId; }
                set { _AppId = value; }
            }

            /// <summary>
            /// アプリパスワード
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AppPass")]
            public string AppPass
            {
                get { return _AppPass; }
                set { _AppPass = value; }
            }

            /// <summary>
            /// フレームワークURL
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("FrameworkURL")]
            public string FrameworkURL
            {
                get { return _FrameworkURL; }
                set { _FrameworkURL = value; }
            }

            /// <summary>
            /// 店舗コード
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("ShopCd")]
            public string ShopCd
            {
                get { return _ShopCd; }
                set { _ShopCd = value; }
            }

            /// <summary>
            /// 端末コード
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("TermCd")]
            public string TermCd
            {
                get { return _TermCd; }
                set { _TermCd = value; }
            }

            /// <summary>
            /// 端末認証コード
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("CertificationCd")]
            public string CertificationCd
            {
                get { return _CertificationCd; }
                set { _CertificationCd = value; }
            }

            /// <summary>
            /// 端末製造番号
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("TermSerialCd")]
            public string TermSerialCd
            {
                get { return _TermSerialCd; }
                set { _TermSerialCd = value; }
            }

            /// <summary>
            /// ブランドロゴ
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("BrandLogo")]
            public string BrandLogo
            {
                get { return _BrandLogo; }
                set { _BrandLogo = value; }
            }

            /// <summary>
            /// ブランドロゴ拡張子
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("BrandLogoExtension")]
            public string BrandLogoExtension
            {
                get { return _BrandLogoExtension; }
                set { _BrandLogoExtension = value; }
            }

            /// <summary>
            /// 店舗ロゴ
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("ShopLogo")]
            public string ShopLogo
            {
                get { return _ShopLogo; }
                set { _ShopLogo = value; }
            }

            /// <summary>
            /// 店舗ロゴ拡張子
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("ShopLogoExtension")]
            public string ShopLogoExtension
            {
                get { return _ShopLogoExtension; }
                set { _ShopLogoExtension = value; }
            }

            /// <summary>
            /// サービス名
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("ServiceName")]
            public string ServiceName
            {
                get { return _ServiceName; }
                set { _ServiceName = value; }
            }

            /// <summary>
            /// ダウンロードURL
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("DownloadURL")]
            public string DownloadURL
            {
                // InitializeValue gives this field no placeholder, so it is null on a fresh tree
                // and gets a value only from a loaded file or another assignment. Connect decodes
                // it with Convert.FromBase64String.
                get { return _DownloadURL; }
                set { _DownloadURL = value; }
            }

            /// <summary>
            /// SettingsImportフラグ
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("Identifier")]
            public string Identifier
            {
                get { return _Identifier; }
                set { _Identifier = value; }
            }

            /// <summary>
            /// 端末名称
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("TermName")]
            public string TermName
            {
                get { return _TermName; }
                set { _TermName = value; }
            }

            /// <summary>
            /// 端末設定取込めファイルパス
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("ImportSettingsFilePath")]
            public string ImportSettingsFilePath
            {
                get { return _ImportSettingsFilePath; }
                set { _ImportSettingsFilePath = value; }
            }

            /// <summary>
            /// 端末初期処理
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("InitialSetupProc")]
            public string InitialSetupProc
            {
                get { return _InitialSetupProc; }
                set { _InitialSetupProc = value; }
            }

            /// <summary>
            /// Account引継ぎ時間
            /// </summary>
            [System.Xml.Serialization.XmlElementAttribute("AccountKeepTime")]
            public string AccountKeepTime
            {
                get { return _AccountKeepTime; }
                set { _AccountKeepTime = value; }
            }
        }

        #endregion
    }
}
