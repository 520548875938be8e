/*
 * Holds the terminal serial number written by LoginGetDevice. The value is null until that write.
 */
using System;

namespace EMVCore.TorvovanTerminal.FlowState.Login
{
    public class LoginStateArgs
    {
        private String _terminalSerial; // Terminal Serial Number

        public LoginStateArgs()
        { }

        public String TerminalSerial
        {
            get
            {
                return _terminalSerial;
            }
            set
            {
                _terminalSerial = value;
            }
        }
    }
}
