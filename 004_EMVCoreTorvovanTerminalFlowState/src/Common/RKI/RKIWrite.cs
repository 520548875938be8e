/*
 * Streams one key item to the terminal in chunks, then either selects the next write file or
 * finishes with the import step. Execute picks the WriteFile entry whose index equals the current
 * WriteFileType. EntryPoint sends a stream command followed by the chunk it describes. Each
 * solicited response advances the offset by that chunk's length until the whole item is sent.
 */
using System;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.Common;
using System.Security.Cryptography;

namespace EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    public class RKIWrite : MPIFlowState
    {
        /// <summary>
        /// Length of the chunk last sent, which StreamBinaryCommandWithBinary sets through ref from
        /// the data and the current offset.
        /// </summary>
        ulong headSize;
        RKIStateArgs rkiStateArgs;
        byte[] writeFile;
        ulong writeFileSize;
        ulong writeFileOffset;
        
        //Solicited
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            CancelTimeout();
            if (CancelStatus == FlowState.FlowStateCancelStatus.WAIT) {
                this.CancelStatusWait();
            }
            
            if (CancelStatus == FlowState.FlowStateCancelStatus.CANCEL) {
                return;
            }

            State = FlowStateResult.RequestState.ReceivedResponse;

            // A chunk counts as sent only after the terminal has answered. For a 600-byte item
            // with 256-byte chunks, offsets 256 and 512 lead to a third send, after which the
            // offset is at least 600 and the loop ends.
            writeFileOffset = this.WriteFileOffset + headSize;

            
            if (this.WriteFileSize <= this.WriteFileOffset) {
                TransitionNextFlow();
                return;
            }

            EntryPoint();
         }
        
        // flow
        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            
            rkiStateArgs = (RKIStateArgs)Args;
            writeFile = (byte[])rkiStateArgs.WriteFile[(int)rkiStateArgs.WriteFileType];
            SetWriteFileSize((ulong)this.WriteFile.Length);

            EntryPoint();
        }
        void EntryPoint() {
            // The command must be built first because it sets headSize, which sizes the copy of
            // the data that follows.
            TorvovanManager.WriteData(MPIUtil.StreamBinaryCommandWithBinary(this.WriteFile, this.WriteFileOffset, ref headSize));
            
            State = FlowStateResult.RequestState.WaitResponse;
            byte[] fileDataTemp = new byte[headSize];
            
            Array.Copy(WriteFile, (long)WriteFileOffset, fileDataTemp, 0, (long)headSize);
            TorvovanManager.WriteData(fileDataTemp);
            SetTimeout(MPIConstant.MPI_TIMEOUT_STREAM_BINARY);
        }
        
        //common Method
        void TransitionNextFlow()
        {
            SetWriteFile(null);
            FlowStateResult result = this.Result;
                // Writes run HSM, Kbpk, KbpkSig, DukptSred, then DukptSredIksn, and after the last
                // one RKIImport takes over with the same args.
                if (rkiStateArgs.WriteFileType == RKIStateArgs.RKIWriteFileType.DukptSredIksn) {
                result.NextFlow = new RKIImport();
            } else {
                rkiStateArgs.WriteFileType = (RKIStateArgs.RKIWriteFileType)((uint)rkiStateArgs.WriteFileType + 1);
                result.NextFlow = new RKISelect();
            }
            result.NextArgs = this.Args;
            result.Continuation = true;
            RaiseResult();
        }
        //getter setter
        private RKIStateArgs RkiStateArgs() {
            return rkiStateArgs;
        }
        private void SetRkiStateArgs(RKIStateArgs value) {
            rkiStateArgs = value;
        }
        private byte[] WriteFile {
            get {
                return writeFile;
            }
        }
        private void SetWriteFile(byte[] value) {
            writeFile = value;
        }
        private ulong WriteFileSize {
            get {
                return writeFileSize;
            }
        }
        private void SetWriteFileSize(ulong value) {
            writeFileSize = value;
        }
        private ulong WriteFileOffset {
            get {
                return writeFileOffset;
            }
        }
        private void SetWriteFileOffset(ulong value) {
            writeFileOffset = value;
        }
    }
}
