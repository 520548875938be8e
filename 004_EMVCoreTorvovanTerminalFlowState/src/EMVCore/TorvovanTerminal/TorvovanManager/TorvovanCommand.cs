namespace EMVCore.TorvovanTerminal.TorvovanManager
{
    /// <summary>
    /// A command frame built by MPICommandCreater; converts to and from its bytes.
    /// </summary>
    public class TorvovanCommand
    {
        private byte[] bytes;

        public TorvovanCommand(byte[] bytes)
        {
            this.bytes = bytes;
        }

        public byte[] Bytes
        {
            get { return bytes; }
        }

        public static implicit operator TorvovanCommand(byte[] bytes)
        {
            return new TorvovanCommand(bytes);
        }

        public static implicit operator byte[](TorvovanCommand command)
        {
            return command == null ? null : command.bytes;
        }
    }
}
