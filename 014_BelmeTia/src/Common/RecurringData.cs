/*
 * Holds the recurring-billing details of one transaction: member identity and contact fields, an
 * initial cost, the amount per cycle, and the billing schedule. An instance is either created
 * empty, with IsRecurring false, or filled from a TransactionStateArgs. Every property is a plain
 * get/set over its own backing field, with no checks and no parsing, so dates and unit fields stay
 * as whatever strings the caller supplied.
 */
namespace BelmeTia.Common
{
    public class RecurringData
    {
        /// <summary>
        /// One backing field per property; nothing outside the matching property touches them.
        /// </summary>
        private bool _isRecurring;
        private string _memberNameKana;
        private string _memberName;
        /// <summary>
        /// Both money fields are unsigned, so a negative cost or amount cannot be stored.
        /// InitialCost is 64-bit while RecurringAmount is 32-bit.
        /// </summary>
        private ulong _initialCost;
        private uint _recurringAmount;
        private string _firstBillingDate;
        private int _billingInterval;
        private string _billingUnit;
        private int _billingCount;
        private string _billingCountUnit;
        private string _recurringID;
        private string _recurringStopDate;
        private string _remarks;
        private string _useReceipt;
        private string _memberTel;
        private string _memberMail;

        /// <summary>
        /// Starts a record as not recurring. All other fields keep their defaults: null strings and
        /// zero numbers.
        /// </summary>
        public RecurringData()
        {
            this.IsRecurring = false;
        }

        /// <summary>
        /// Chains to the default constructor first and then copies fourteen values from the
        /// transaction state. MemberTel and MemberMail are not among them, so they stay null until
        /// set by hand.
        /// </summary>
        public RecurringData(EMVCore.TorvovanTerminal.FlowState.Common.TransactionStateArgs data)
            : this()
        {
            this.BillingCount = data.BillingCount;
            this.BillingCountUnit = data.BillingCountUnit;
            this.BillingInterval = data.BillingInterval;
            this.BillingUnit = data.BillingUnit;
            this.FirstBillingDate = data.FirstBillingDate;
            this.InitialCost = data.InitialCost;
            this.MemberName = data.MemberName;
            this.MemberNameKana = data.MemberNameKana;
            this.RecurringAmount = data.RecurringAmount;
            this.RecurringID = data.RecurringID;
            this.RecurringStopDate = data.RecurringStopDate;
            this.Remarks = data.Remarks;
            this.UseReceipt = data.UseReceipt;
            // IsRecurring is copied last and replaces the false set by this(), so the result
            // follows the source's flag whatever the other fields hold.
            this.IsRecurring = data.IsRecurring;
        }

        public bool IsRecurring
        {
            get
            {
                return this._isRecurring;
            }
            set
            {
                this._isRecurring = value;
            }
        }

        public string MemberNameKana
        {
            get
            {
                return this._memberNameKana;
            }
            set
            {
                this._memberNameKana = value;
            }
        }

        public string MemberName
        {
            get
            {
                return this._memberName;
            }
            set
            {
                this._memberName = value;
            }
        }

        public ulong InitialCost
        {
            get
            {
                return this._initialCost;
            }
            set
            {
                this._initialCost = value;
            }
        }

        public uint RecurringAmount
        {
            get
            {
                return this._recurringAmount;
            }
            set
            {
                this._recurringAmount = value;
            }
        }

        /// <summary>
        /// Kept as text. Its format is whatever the source supplied, and nothing here checks that
        /// it is a valid date.
        /// </summary>
        public string FirstBillingDate
        {
            get
            {
                return this._firstBillingDate;
            }
            set
            {
                this._firstBillingDate = value;
            }
        }

        /// <summary>
        /// No range check is made. Zero or negative values are stored as given, and what they mean
        /// depends on BillingUnit, which is also free text.
        /// </summary>
        public int BillingInterval
        {
            get
            {
                return this._billingInterval;
            }
            set
            {
                this._billingInterval = value;
            }
        }

        public string BillingUnit
        {
            get
            {
                return this._billingUnit;
            }
            set
            {
                this._billingUnit = value;
            }
        }

        /// <summary>
        /// Paired with BillingCountUnit. The count is stored without checking it against the unit
        /// or the interval.
        /// </summary>
        public int BillingCount
        {
            get
            {
                return this._billingCount;
            }
            set
            {
                this._billingCount = value;
            }
        }

        public string BillingCountUnit
        {
            get
            {
                return this._billingCountUnit;
            }
            set
            {
                this._billingCountUnit = value;
            }
        }

        public string RecurringID
        {
            get
            {
                return this._recurringID;
            }
            set
            {
                this._recurringID = value;
            }
        }

        public string RecurringStopDate
        {
            get
            {
                return this._recurringStopDate;
            }
            set
            {
                this._recurringStopDate = value;
            }
        }

        public string Remarks
        {
            get
            {
                return this._remarks;
            }
            set
            {
                this._remarks = value;
            }
        }

        public string UseReceipt
        {
            get
            {
                return this._useReceipt;
            }
            set
            {
                this._useReceipt = value;
            }
        }
        /// <summary>
        /// Contact fields are set only through their setters; neither constructor fills them.
        /// </summary>
        public string MemberTel
        {
            get
            {
                return this._memberTel;
            }
            set
            {
                this._memberTel = value;
            }
        }
        public string MemberMail
        {
            get
            {
                return this._memberMail;
            }
            set
            {
                this._memberMail = value;
            }
        }
    }
}
