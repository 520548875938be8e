/*
 * Carries the terminal serial number that AuthTerminalGetDevice writes after the reset reply. The
 * value stays null until that write.
 */
using System;

namespace EMVCore.TorvovanTerminal.FlowState.Login
{
    public class AuthTerminalStateArgs
    {
        private String _terminalSerial; // Terminal Serial Number

        public AuthTerminalStateArgs()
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
