using System;
using System.Collections.Generic;
using System.Security.Principal;

using EMVCore.TorvovanTerminal.TorvovanManager;

namespace EMVCore.Common
{
    /// <summary>
    /// UI callbacks of the flow states. The host application hands in each handler through the
    /// static properties; a handler that is not set does nothing.
    /// </summary>
    public class CallBack
    {
        public delegate void CallCancelProcessingDelegate();

        /// <summary>
        /// Shows a progress indicator with a message; cancelProcessing (may be null) runs when the
        /// user cancels, canCancel says whether a cancel button is offered.
        /// </summary>
        public delegate void ShowIndicatorDelegate(string message, CallCancelProcessingDelegate cancelProcessing, bool canCancel, bool showProgressBar);

        /// <summary>
        /// Lets the user choose the reader's port from devices; false when nothing was chosen.
        /// </summary>
        public delegate bool SelectPriorityDeviceDelegate(List<PortInfo> devices, ref string portName, ref string priorityDeviceIdentify);

        private static ShowIndicatorDelegate _showIndicatorProcessing;
        public static ShowIndicatorDelegate ShowIndicatorProcessing
        {
            get { return _showIndicatorProcessing; }
            set { _showIndicatorProcessing = value; }
        }

        private static Action _closeIndicatorProcessing;
        public static Action CloseIndicatorProcessing
        {
            get { return _closeIndicatorProcessing; }
            set { _closeIndicatorProcessing = value; }
        }

        private static SelectPriorityDeviceDelegate _selectPriorityDeviceProcessing;
        public static SelectPriorityDeviceDelegate SelectPriorityDeviceProcessing
        {
            get { return _selectPriorityDeviceProcessing; }
            set { _selectPriorityDeviceProcessing = value; }
        }

        /// <summary>
        /// Told whether the reader is waiting for the PIN (true) or is done with it (false).
        /// </summary>
        private static Action<bool> _inputPinProcessing;
        public static Action<bool> InputPinProcessing
        {
            get { return _inputPinProcessing; }
            set { _inputPinProcessing = value; }
        }

        private static Action<bool> _swipeOrInsertNotificationProcessing;
        public static Action<bool> SwipeOrInsertNotificationProcessing
        {
            get { return _swipeOrInsertNotificationProcessing; }
            set { _swipeOrInsertNotificationProcessing = value; }
        }

        private static Action _confirmCardReaderInfoProcessing;
        public static Action ConfirmCardReaderInfoProcessing
        {
            get { return _confirmCardReaderInfoProcessing; }
            set { _confirmCardReaderInfoProcessing = value; }
        }

        /// <summary>
        /// Returns to the host's terminal (top) screen; called as CallBack.BackToTerminal(), or with
        /// the payment's result (receipt values) when one was made.
        /// </summary>
        public delegate void BackToTerminalDelegate(Dictionary<string, string> result = null);

        public enum PayStatus
        {
            Success
        }

        private static BackToTerminalDelegate _backToTerminal = (result) => { };
        public static BackToTerminalDelegate BackToTerminal
        {
            get { return _backToTerminal; }
            set { _backToTerminal = value; }
        }

        /// <summary>
        /// Whether the process may install updates; by default whether it runs as administrator.
        /// </summary>
        private static Func<bool> _isRunAdmin = () => new WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator);
        public static Func<bool> IsRunAdmin
        {
            get { return _isRunAdmin; }
            set { _isRunAdmin = value; }
        }

        /// <summary>
        /// Logs the user out in the host; called as CallBack.Logout().
        /// </summary>
        public static Action Logout { get; set; } = () => { };

        /// <summary>
        /// Host handlers: start the payment again, enable the reset button, and receive the
        /// controller's reset handler and pay-method handler (the host calls them).
        /// </summary>
        public static Action RetryPaymentProcessing { get; set; }
        public static Action<bool> ResetButtonEnableProcessing { get; set; }
        public static Func<bool> CallResetProcessing { get; set; }
        public static Action<Dictionary<string, string>> SelectedPayMethodProcessing { get; set; }

        public static void RetryPayment()
        {
            if (RetryPaymentProcessing != null)
            {
                RetryPaymentProcessing();
            }
        }

        public static void SetResetButtonEnable(bool enable)
        {
            if (ResetButtonEnableProcessing != null)
            {
                ResetButtonEnableProcessing(enable);
            }
        }

        public static void SetResetProcessing(Func<bool> processing)
        {
            CallResetProcessing = processing;
        }

        public static void SetSelectedPayMethodProcessing(Action<Dictionary<string, string>> processing)
        {
            SelectedPayMethodProcessing = processing;
        }

        public static void ShowIndicator(string message, CallCancelProcessingDelegate cancelProcessing)
        {
            if (ShowIndicatorProcessing != null)
            {
                ShowIndicatorProcessing(message, cancelProcessing, cancelProcessing != null, true);
            }
        }

        public static void ShowIndicator(string message, bool canCancel)
        {
            if (ShowIndicatorProcessing != null)
            {
                ShowIndicatorProcessing(message, null, canCancel, true);
            }
        }

        public static void ShowIndicatorNoPrgBar(string message, bool canCancel)
        {
            if (ShowIndicatorProcessing != null)
            {
                ShowIndicatorProcessing(message, null, canCancel, false);
            }
        }

        public static void CloseIndicator()
        {
            if (CloseIndicatorProcessing != null)
            {
                CloseIndicatorProcessing();
            }
        }

        public static bool SelectPriorityDevice(List<PortInfo> devices, ref string portName, ref string priorityDeviceIdentify)
        {
            if (SelectPriorityDeviceProcessing == null)
            {
                return false;
            }
            return SelectPriorityDeviceProcessing(devices, ref portName, ref priorityDeviceIdentify);
        }

        public static void InputPin(bool isWaiting)
        {
            if (InputPinProcessing != null)
            {
                InputPinProcessing(isWaiting);
            }
        }

        public static void SwipeOrInsertNotificationCallback(bool isNotified)
        {
            if (SwipeOrInsertNotificationProcessing != null)
            {
                SwipeOrInsertNotificationProcessing(isNotified);
            }
        }

        public static void ConfirmCardReaderInfo()
        {
            if (ConfirmCardReaderInfoProcessing != null)
            {
                ConfirmCardReaderInfoProcessing();
            }
        }
    }
}
