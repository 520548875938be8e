using System;

namespace BelmeTia.Receipt
{
    /// <summary>
    /// Raised when a receipt cannot be produced (communication error, timeout, refused request).
    /// </summary>
    public class dranoNorPrintApplicationException : ApplicationException
    {
        public dranoNorPrintApplicationException(string message)
            : base(message)
        {
        }

        /// <param name="message">message of the server or the module</param>
        /// <param name="className">class that raised it</param>
        /// <param name="methodName">method that raised it</param>
        /// <param name="showMessage">whether the caller is to show the message</param>
        public dranoNorPrintApplicationException(string message, string className, string methodName, bool showMessage)
            : base(message)
        {
            Source = className;
            MethodName = methodName;
            ShowMessage = showMessage;
        }

        public string MethodName { get; private set; }

        public bool ShowMessage { get; private set; }
    }
}
