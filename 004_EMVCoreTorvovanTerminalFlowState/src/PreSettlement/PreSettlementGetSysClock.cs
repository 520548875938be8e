/*
 * Reads the terminal's clock and records its offset from local time before handing off to
 * PreSettlementGetSystime. Execute sends SystemClock in solicited mode and arms a timeout. The
 * reply must carry non-empty raw data under both UNKNOWN_F and UNKNOWN_G; otherwise it is ignored
 * and the timeout keeps running. The two byte arrays are hex-encoded and joined into
 * Args.SystemClock.
 */
using System;
using System.Globalization;

using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.FlowState.PreSettlement
{
    public class PreSettlementGetSysClock : MPIFlowState
    {
        private PreSettlementStateArgs _args;

        public PreSettlementGetSysClock()
        {

        }

        #region Properties
        private PreSettlementStateArgs Args
        {
            get { return _args; }
            set { _args = value; }
        }
        #endregion

        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            TLVObject responseData = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.UNKNOWN_F);
            byte[] dateBytes = (responseData == null) ? null : responseData.RawData;
            if (dateBytes == null || dateBytes.Length == 0)
            {
                return;
            }

            responseData = MPIUtil.TlvObjectForDictionary(response.Tlv, TLVTag.UNKNOWN_G);
            byte[] timeBytes = (responseData == null) ? null : responseData.RawData;
            if (timeBytes == null || timeBytes.Length == 0)
            {
                return;
            }

            CancelTimeout();

            if (CancelStatus == FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            if (CancelStatus == FlowStateCancelStatus.CANCEL)
            {
                return;
            }

            // The hex of the date bytes comes first and the time bytes second.
            // PreSettlementGetSystime.OnSuccess later compares the first six and the next six
            // characters of this string with the server time.
            Args.SystemClock = BinaryUtil.HexStringWithBytes(dateBytes) + BinaryUtil.HexStringWithBytes(timeBytes);

            // "20" is put in front before parsing with the shared format constant; ParseExact
            // throws if the joined string does not match that format.
            long terminalClockTime = (long)DateTime.ParseExact("20" + Args.SystemClock, MPIConstant.DT_FORMAT_FOR_GET_SYSTEM_CLOCK, DateTimeFormatInfo.InvariantInfo).ToIntervalSince1970();
            // DateDiff is terminal time minus local time, both from ToIntervalSince1970, so a
            // positive value means the terminal is ahead. The next state overwrites it with a
            // difference based on the server time.
            long dateDiff = terminalClockTime - (long)DateTime.Now.ToIntervalSince1970();
            Args.TransactionState.DateDiff = dateDiff;

            /* Continue */
            var result = Result;
            result.NextFlow = new PreSettlementGetSystime();
            result.NextArgs = Args;
            result.Continuation = true;

            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }

        public override void Execute()
        {
            TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            Args = (PreSettlementStateArgs)base.Args;

            State = FlowStateResult.RequestState.WaitResponse;

            TorvovanManager.WriteData(MPICommandCreater.CommandWithType(MPICommandType.SystemClock));
            SetTimeout(MPIConstant.MPI_TIMEOUT_SYSTEM_CLOCK);
        }
    }
}
