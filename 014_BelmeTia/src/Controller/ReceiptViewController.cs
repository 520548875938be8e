/*
 * Completes a finished payment. If the transaction is recurring, it may first warn that the card
 * expires before billing ends. It then sends the terminal a dictionary holding a success code, the
 * receipt number, the pay id, the processed day and the session id.
 */
using System;
using System.Windows;
using BelmeTia.View;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.FlowState.Common;
using System.Collections.Generic;

namespace BelmeTia.Controller
{
    public class ReceiptViewController : AbstractViewController
    {
        #region Variable
        private string terminalSerial;
        private ulong amount;
        private string receiptNum;
        private string payId;
        private string payMethod;
        private string payTimes;
        private DateTime processDay;
        private string preAuthMode;
        private string authMode;
        private TransactionStateArgs transactionState;
        #endregion

        #region method
        public ReceiptViewController()
            : base()
        {
        }

        public string TerminalSerial
        {
            get { return this.terminalSerial; }
            set { terminalSerial = value; }
        }

        public ulong Amount
        {
            get { return this.amount; }
            set { amount = value; }
        }

        public string ReceiptNum
        {
            get { return this.receiptNum; }
            set { receiptNum = value; }
        }

        public string PayId
        {
            get { return this.payId; }
            set { payId = value; }
        }

        public string PayMethod
        {
            get { return this.payMethod; }
            set { payMethod = value; }
        }

        public string PayTimes
        {
            get { return this.payTimes; }
            set { payTimes = value; }
        }

        public DateTime ProcessDay
        {
            get { return this.processDay; }
            set { processDay = value; }
        }

        public string PreAuthMode
        {
            get { return this.preAuthMode; }
            set { preAuthMode = value; }
        }

        public string AuthMode
        {
            get { return this.authMode; }
            set { authMode = value; }
        }

        public TransactionStateArgs TransactionState
        {
            set { transactionState = value; }
            get { return transactionState; }
        }

        protected override void ExecuteController()
        {
            // The expiry check runs only for recurring transactions and always before the result
            // is sent.
            if (TransactionState != null && TransactionState.IsRecurring)
            {
                ShowExpiryDateAlert();
            }
            Dictionary<string, string> receiptDic = new Dictionary<string, string>();
            // The response code is always success here; all five keys are distinct, so the Add
            // calls cannot collide.
            receiptDic.Add("ResponseCode", CallBack.PayStatus.Success.ToString());
            receiptDic.Add("ReceiptNum", ReceiptNum);
            receiptDic.Add("PayId", PayId);
            // Formatted with TIMESHEET_FORMAT4, the same format the expiry check uses to normalize
            // its dates.
            receiptDic.Add("ProcessedDay", ProcessDay.ToString(MPIConstant.TIMESHEET_FORMAT4));
            receiptDic.Add("SessionId", AppDelegate.SessionId);
            CallBack.BackToTerminal(receiptDic);
            return;
        }

        /// <summary>
        /// Warns when the card expiry falls on or before one month after the processed day, and
        /// either the billing count is zero or the last billing date lies after the expiry.
        /// </summary>
        private void ShowExpiryDateAlert()
        {
            // Without an expiry date there is nothing to compare.
            if (string.IsNullOrEmpty(transactionState.ExpiryDate) == true)
                return;
            string dateFormat = string.Empty;
            
            // Formatting and then reparsing keeps only the parts that TIMESHEET_FORMAT4 writes, so
            // all compared dates share the same precision.
            DateTime processedDay = DateTime.Parse(ProcessDay.ToString(MPIConstant.TIMESHEET_FORMAT4));
            
            DateTime endMonthOfClosingDay = processedDay.AddMonths(1);
            dateFormat = MPIConstant.TIMESHEET_FORMAT5;
            // ParseExact with the invariant culture throws if the expiry text does not match
            // TIMESHEET_FORMAT5.
            DateTime cardExpiryDate = DateTime.ParseExact(transactionState.ExpiryDate, dateFormat, System.Globalization.DateTimeFormatInfo.InvariantInfo);
            cardExpiryDate = DateTime.Parse(cardExpiryDate.ToString(MPIConstant.TIMESHEET_FORMAT4));
            if (cardExpiryDate <= endMonthOfClosingDay)
            {
                bool showAlert = false;
                // A billing count of zero triggers the warning without computing an end date.
                if (transactionState.BillingCount == 0)
                {
                    showAlert = true;
                }
                else
                {
                    dateFormat = MPIConstant.RECURRING_FIRST_BILLINGDATE;
                    DateTime firstBillingDay = DateTime.ParseExact(transactionState.FirstBillingDate, dateFormat, System.Globalization.DateTimeFormatInfo.InvariantInfo);

                    DateTime endOfDateBilling = new DateTime();
                    // Counts the units between the first and last billing. Example: BillingCount 3
                    // and BillingInterval 2 give 4, so the last billing falls four units after the
                    // first.
                    int intervalPeriodCount = (transactionState.BillingCount - 1) * transactionState.BillingInterval;
                    if (transactionState.BillingUnit.Equals(MPIConstant.RECURRING_BILLINGUNIT_MONTH))
                    {
                        endOfDateBilling = firstBillingDay.AddMonths(intervalPeriodCount);
                    }
                    else
                    {
                        // Any unit other than the month constant is counted in days.
                        endOfDateBilling = firstBillingDay.AddDays(intervalPeriodCount);
                    }
                    endOfDateBilling = DateTime.Parse(endOfDateBilling.ToString(MPIConstant.TIMESHEET_FORMAT4));
                    // Example: a first billing on 1 March plus 4 months ends on 1 July; with an
                    // expiry of 30 June, the end date lies after the expiry and the alert is
                    // shown.
                    if (endOfDateBilling > cardExpiryDate)
                    {
                        showAlert = true;
                    }
                }
                if (showAlert)
                {
                    ShowMessages.ShowMessage(CoreMessage.GetMessage(CoreMessageType.M5003), CoreMessage.GetMessage(CoreMessageType.M2007), MessageBoxButton.OK, MessageBoxImage.Asterisk);
                }
            }
        }
        #endregion method
    }
}
