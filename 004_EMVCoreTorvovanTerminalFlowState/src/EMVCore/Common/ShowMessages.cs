using System;
using System.Windows;

using EMVCore.EnumCollection;

namespace EMVCore.Common
{
    /// <summary>
    /// Message dialogs of the flow states. The host application hands in the dialog through
    /// ShowMessageProcessing; with none set nothing is shown and MessageBoxResult.None returns.
    /// </summary>
    public class ShowMessages
    {
        public delegate MessageBoxResult ShowMessageDelegate(string message, string caption, MessageBoxButton button, MessageBoxImage image);

        private static ShowMessageDelegate _showMessageProcessing;
        public static ShowMessageDelegate ShowMessageProcessing
        {
            get { return _showMessageProcessing; }
            set { _showMessageProcessing = value; }
        }

        /// <summary>
        /// Closes the dialog that is open, if any.
        /// </summary>
        private static Action _closeMessageProcessing;
        public static Action CloseMessageProcessing
        {
            get { return _closeMessageProcessing; }
            set { _closeMessageProcessing = value; }
        }

        public static MessageBoxResult ShowMessage(string message, string caption)
        {
            return ShowMessage(message, caption, MessageBoxButton.OK, MessageBoxImage.None);
        }

        public static MessageBoxResult ShowMessage(string message, string caption, MessageBoxButton button)
        {
            return ShowMessage(message, caption, button, MessageBoxImage.None);
        }

        public static MessageBoxResult ShowMessage(string message, string caption, MessageBoxImage image)
        {
            return ShowMessage(message, caption, MessageBoxButton.OK, image);
        }

        public static MessageBoxResult ShowMessage(string message, string caption, MessageBoxButton button, MessageBoxImage image)
        {
            if (ShowMessageProcessing == null)
            {
                return MessageBoxResult.None;
            }
            return ShowMessageProcessing(message, caption, button, image);
        }

        /// <summary>
        /// Error reply of a server API: the error code or status name it sent, under the API's
        /// message as caption.
        /// </summary>
        public static MessageBoxResult ShowApiErrorMessages(string api, string error)
        {
            return ShowMessage(CoreMessage.GetMessage(error), CoreMessage.GetMessage(api), MessageBoxButton.OK, MessageBoxImage.Exclamation);
        }

        public static MessageBoxResult ShowApiErrorMessages(API_Type api, string error)
        {
            return ShowApiErrorMessages(api.ToString(), error);
        }

        public static void CloseMessage()
        {
            if (CloseMessageProcessing != null)
            {
                CloseMessageProcessing();
            }
        }
    }
}
