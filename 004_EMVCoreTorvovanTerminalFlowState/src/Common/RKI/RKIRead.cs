/*
 * Reads one terminal file over the MPI link in chunks and passes it on to the next key-injection
 * step. Execute clears the buffer and takes the expected size from the shared RKIStateArgs.
 * EntryPoint then sends a read command and arms a timeout. Each solicited response appends its
 * body and advances the byte count, and EntryPoint repeats until the count reaches the expected
 * size. The finished buffer is stored in RKIStateArgs.ReadFile, and the read file type decides
 * whether another file is selected or the key request starts.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;
using System.Linq.Expressions;
using System.Security.Cryptography;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    public class RKIRead : MPIFlowState
    {
        /// <summary>
        /// Holds every chunk received so far and is grown by one resize per response.
        /// </summary>
        byte[] readFileData;
        /// <summary>
        /// ReadBinaryCommandWithFileSize sets this chunk length through ref when it builds a
        /// command, and it is added to fileBodySize once that command's response arrives.
        /// </summary>
        uint lastBinaryFileSize;
        RKIStateArgs rkiStateArgs;
        uint fileHeadSize;
        uint fileBodySize;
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
            
            // Appends the new body at the end: with 200 bytes held and a 100-byte body, the array
            // grows to 300 and the copy starts at index 200.
            Array.Resize<byte>(ref readFileData, readFileData.Count() + response.Body.Length);
            response.Body.CopyTo(readFileData, readFileData.Length - response.Body.Length);
            fileBodySize = fileBodySize + lastBinaryFileSize;
            
            // The read ends once the counted bytes reach the size taken from the select step;
            // until then another read is sent from the new offset.
            if (FileHeadSize <= FileBodySize)
            {
                TransitionNextFlow();
                return;
            }
            
            EntryPoint();
         }
        
        //flow
        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;
            
            rkiStateArgs = (RKIStateArgs)Args;
            readFileData = new byte[0];
            SetFileHeadSize(rkiStateArgs.CurrentReadFileSize);
            
            EntryPoint();
        }
        
        //memberMethod
        private void EntryPoint() {
            State  = FlowStateResult.RequestState.WaitResponse;
            TorvovanManager.WriteData(MPIUtil.ReadBinaryCommandWithFileSize(FileHeadSize, FileBodySize, ref lastBinaryFileSize));
            SetTimeout(MPIConstant.MPI_TIMEOUT_READ_BINARY);
        }
        
        private void TransitionNextFlow() {
            if (rkiStateArgs.ReadFile == null) {
                rkiStateArgs.ReadFile = new ArrayList();
            }
            rkiStateArgs.ReadFile.Add(readFileData);
            readFileData = null;
            
            FlowStateResult result = this.Result;
            // File types are read in enum order ProdSign, Terminal, TempKeyload, SuggestedIksn.
            // ReadFile therefore ends with four buffers at indexes 0 to 3, and RKIRequestRKI sends
            // them in that order.
            if (rkiStateArgs.ReadFileType == RKIStateArgs.RKIReadFileType.SuggestedIksn) {
                result.NextFlow = new RKIRequestRKI();
            } else {
                rkiStateArgs.ReadFileType = (RKIStateArgs.RKIReadFileType)((uint)rkiStateArgs.ReadFileType + 1);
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
        private uint FileHeadSize {
            get {
                return fileHeadSize;
            }
        }
        private void SetFileHeadSize(uint value) {
            fileHeadSize = value;
        }
        private uint FileBodySize {
            get {
                return fileBodySize;
            }
        }
        private void SetFileBodySize(uint value) {
            fileBodySize = value;
        }
    }
}
