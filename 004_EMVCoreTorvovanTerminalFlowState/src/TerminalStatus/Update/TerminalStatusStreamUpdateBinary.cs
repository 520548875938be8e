/*
 * Uploads an update file to the terminal as a stream of binary chunks, one chunk per solicited
 * reply, and then chooses the next flow state. Execute sets the manager to deliver only solicited
 * replies, takes the arguments carried over from the previous state, records the config revision
 * for config files, loads the whole file into memory and sends the first chunk. RetryCommand
 * writes a stream header built by MPIUtil for the current offset, which also sets availableBytes,
 * then writes that many bytes of the file and starts a timeout. Each reply cancels the timeout and
 * advances the offset. It then either sends the next chunk or, once the offset reaches the file
 * length, hands on to a reboot, the next update file or RKI.
 */
using System;
using System.IO;
using System.Windows;
using System.Text;
using System.Linq;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.TorvovanTerminal.FlowState;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.FlowState.Common.Update;
using EMVCore.Utility;

using System.Text.RegularExpressions;

/// <summary>
/// MPIフロー(Streamアップデートバイナリモード)データ受信後クラス
/// </summary>
namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus.Update
{
    /// <summary>
    /// MPIフロー(Streamアップデートバイナリモード)クラス
    /// </summary>
    public class TerminalStatusStreamUpdateBinary : MPIFlowState
    {
        /// <summary>
        /// オフセットから送信可能なデータ長
        /// </summary>
        private UInt64 availableBytes;

        /// <summary>
        /// コアから引き渡された引数
        /// </summary>
        private TerminalStatusStateArgs args { get; set; }

        /// <summary>
        /// ファイルデータ
        /// </summary>
        private byte[] data { get; set; }

        /// <summary>
        /// ファイルの長さ（Byte）
        /// </summary>
        private UInt64 dataLength { get; set; }

        /// <summary>
        /// ファイルデータの送信済み位置
        /// </summary>
        private UInt64 dataOffset { get; set; }

        /// <summary>
        /// StreamアップデートバイナリモードのMPIフロー
        /// </summary>
        public TerminalStatusStreamUpdateBinary()
        {
        }

        /// <summary>
        /// ストリームアップデートバイナリ モード データ受信後処理
        /// </summary>
        /// <param name="response">レスポンスデータ</param>
        public override void SolicitedResponseDidReceive(ResponseData response)
        {
            //タイムアウトキャンセル
            CancelTimeout();

            //通信中断
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.WAIT)
            {
                CancelStatusWait();
            }

            //通信中止
            if (FlowState.CancelStatus == FlowState.FlowStateCancelStatus.CANCEL)
            {
                // On cancel the reply is dropped, the offset does not advance and no further chunk
                // is sent.
                return;
            }

            //受信MPIコマンドの処理中へMPIコマンド(受信状態)
            State = FlowStateResult.RequestState.ReceivedResponse;

            //送信した位置を進める
            dataOffset = dataOffset + availableBytes;

            //データを最後まで送信が完了しているかチェック
            if (this.dataLength <= this.dataOffset)
            {
                //送信完了時の処理
                ExitUpdate();
            }
            else
            {
                //未送信時の処理
                RetryCommand();
            }
        }


        /// <summary>
        /// ストリームアップデートバイナリ モード処理
        /// </summary>
        public override void Execute()
        {
            //レスポンスルーティング方式MPIフロー
            this.TorvovanManager.receiveResponseType = EAManager.ReceiveResponseType.Solicited;

            //前の状態から引き継いでいるパラメータを受取る
            args = (TerminalStatusStateArgs)Args;

            // アップデートファイルのパスを作る
            string filepath = args.UpdateState.UpdateFilePath();
            // Reads the file as text first; only config-type files that are not .tgz archives are
            // scanned for a revision.
            AnalyzeConfigFileData(filepath);

            // ファイル内のデータを取得する (BinariyDataで使用するデータを取得する)
            FileStream fs = new System.IO.FileStream(filepath, System.IO.FileMode.Open, System.IO.FileAccess.Read);
            // The whole file is held in memory; fs.Length sizes the array and a single Read fills
            // it.
            data = new byte[fs.Length];
            fs.Read(data, 0, data.Length);
            fs.Close();

            // Example: if a 600-byte file goes out in chunks of 256, 256 and 88 bytes, the offset
            // reaches 600 on the third reply, and ExitUpdate runs then.
            dataLength = (UInt64)data.Length;

            // 送信コマンドを作る
            RetryCommand();
        }

        /// <summary>
        /// Configファイルデータを解析する
        /// </summary>
        /// <param name="filepath">ファイルのパス</param>
        private void AnalyzeConfigFileData(String filepath)
        {
            // File types ordered below Configs skip the revision scan, as do paths containing
            // ".tgz".
            if (args.UpdateState.UpdateFileType < UpdateStateArgs.UpdateStateUpdateFileType.Configs)
            {
                return;
            }
            if (filepath.Contains(".tgz"))
            {
                return;
            }

            StreamReader sr = new StreamReader(filepath, System.Text.Encoding.UTF8);
            while (sr.Peek() > -1)
            {
                string line = sr.ReadLine();
                // A line holding the revision start key is split by the split string. If the
                // second part also holds the stop key, that key is removed and the rest is stored
                // under the file name. A later matching line overwrites an earlier one.
                if (line.Contains(MPIConstant.MPI_CONFIG_KEY_REVISION_START))
                {
                    string[] parts = Regex.Split(line, MPIConstant.MPI_CONFIG_SPLIT_STRING);
                    string value = parts[1];
                    if (value.Contains(MPIConstant.MPI_CONFIG_KEY_REVISION_STOP))
                    {
                        value = value.Replace(MPIConstant.MPI_CONFIG_KEY_REVISION_STOP, string.Empty);
                        string key = System.IO.Path.GetFileName(filepath);
                        args.LatestConfigVersions[key] = value;
                    }
                }
            }
            sr.Close();
        }

        /// <summary>
        /// 送信コマンドを作成
        /// コマンド送信とタイマーセットを行う
        /// </summary>
        private void RetryCommand()
        {
            //Streamコマンド作成
            TorvovanManager.WriteData(MPIUtil.StreamBinaryCommandWithBinary(data, dataOffset, ref availableBytes));

            //受信MPIコマンドの処理中
            State = FlowStateResult.RequestState.WaitResponse;

            //送信するSubBinaryをコピーする
            byte[] subBinary = new byte[availableBytes];
            // availableBytes was set by the MPIUtil call above, so the header must be built before
            // this copy; both writes go through WriteData, which also clears any partly received
            // reply.
            Array.Copy(data, (Int64)dataOffset, subBinary, 0, (Int64)availableBytes);

            //MPIコマンド送信
            TorvovanManager.WriteData(subBinary);

            //基本タイムアウトを設定
            SetTimeout(MPIConstant.MPI_TIMEOUT_STREAM_BINARY);
        }

        /// <summary>
        /// バイナリデータ送信完了時、次のフローへ
        /// </summary>
        private void ExitUpdate()
        {
            // Fills in the shared Result and raises it with the ReceivedResponse state, passing
            // Args unchanged to the next flow.
            FlowStateResult result = Result;
            UpdateStateArgs stateArgs = args.UpdateState;

            //次に行うフローを決める判定
            if (stateArgs.IsReboot())
            {
                //DEVICEリブート
                result.NextFlow = new TerminalStatusRebootDevice();
            }
            else if (stateArgs.SeekValidUpdateFileType())
            {
                //次の更新ファイルを選択
                result.NextFlow = new TerminalStatusSelectUpdateFile();
            }
            else
            {
                //RKI更新
                result.NextFlow = new TerminalStatusRKI();
            }
            result.NextArgs = Args;
            result.Continuation = true;
            RaiseResultWithLastState(FlowStateResult.RequestState.ReceivedResponse);
        }
    }
}
