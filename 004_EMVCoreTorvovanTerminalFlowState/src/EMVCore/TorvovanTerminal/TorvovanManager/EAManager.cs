/*
 * Manages one serial-port session to a card reader and the choice of which port to use.
 * OpenSession configures and opens the port. Incoming bytes then reach ReceivedData, through the
 * DataReceived event or, on Unix, a polling thread. ReceivedData passes them to DataArrived, which
 * splits them into responses, gathers chained pieces in the shared responseData buffer and routes
 * finished replies to the solicited or unsolicited delegate according to receiveResponseType.
 * WriteData clears that buffer before each send, and a CTS or DSR drop closes the port and calls
 * the disconnect delegate. SelectPriorityDevice first tries the port and device saved encrypted in
 * application settings; if that fails it runs a static BackgroundWorker shared by all instances,
 * which lists devices, lets the UI pick one, saves the choice and reports through the static
 * SelectBlueToothCompleted.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;
using System.Timers;
using System.ComponentModel;
using System.Windows;
using System.Runtime.ExceptionServices;
using System.IO.Ports;

using Timer = System.Timers.Timer;
using EMVCore.Utility;
using EMVCore.Common;
using EMVCore.Properties;
using EMVCore.TorvovanTerminal.TLVParser.Parser;

namespace EMVCore.TorvovanTerminal.TorvovanManager
{
    /// <summary>
    /// MPI/MSR通信管理
    /// </summary>
    public class EAManager
    {
        /// <summary>
        /// 現状の処理内容
        /// </summary>
        private enum SearchProgress
        {
            // 検索開始
            Start = 0,
        
            // 検索終了
            SearchEnd = 1,
        
            // 終了
            End = 2,
        }

        /// <summary>
        /// Signature of the callback that gets each assembled solicited reply, reparsed from the
        /// accumulated buffer, together with the manager that received it.
        /// </summary>
        public delegate void DelegateSolicitedResponseDidReceive(EAManager manager, ResponseData response);

        /// <summary>
        /// Signature of the callback that gets each unsolicited response exactly as parsed from its
        /// own packet, without any chaining.
        /// </summary>
        public delegate void DelegateUnSolicitedResponseDidReceive(EAManager manager, ResponseData response);

        /// <summary>
        /// Signature of the callback raised after CTS or DSR drops and the port has already been
        /// closed; it receives the port that raised the pin event.
        /// </summary>
        public delegate void DelegateAccessoryDidDisConnect(SerialPort port);

        /// <summary>
        /// Signature of the completion callback for device selection; the flag is true when the
        /// user picked a device and did not cancel.
        /// </summary>
        public delegate void DelegateSelectBlueTooth(bool IsDeviceSelect);

        /// <summary>
        /// レスポンスルーティング
        /// </summary>
        public enum ReceiveResponseType : uint
        {
            /// <summary>
            /// レスポンスを受信しない
            /// </summary>
            None = 0,

            /// <summary>
            /// 要求レスポンスをループバックバッファで受ける
            /// 受信完了通知は行わない
            /// </summary>
            NoneOrError = 1,

            /// <summary>
            /// 要求レスポンスのみ受信
            /// 要求レスポンス受信完了後に受信完了通知を行う
            /// </summary>
            Solicited = 2,

            /// <summary>
            /// 要求レスポンスを受信
            /// エラー受信要求レスポンスは要求レスポンス受信後に通知
            /// </summary>
            SolicitedOrError = 3,

            /// <summary>
            /// 非要求レスポンスのみ受信
            /// 非要求レスポンス受信後に受信完了通知を行う
            /// </summary>
            Unsolicited = 4,

            /// <summary>
            /// 非要求レスポンスかエラーを受信
            /// 受信後に受信完了通知を行う
            /// </summary>
            UnsolicitedOrError = 5
        }

        /// <summary>
        /// Cleared by the ProgressChanged handler once the selection UI returns; the worker thread
        /// sleeps in a loop until then.
        /// </summary>
        private bool isSelectBluetoothDeviceSearching = true;

        /// <summary>
        /// Set by the indicator's cancel action or by a declined selection; the worker reads it
        /// after enumeration and again when it finishes.
        /// </summary>
        private bool isSelectBluetoothDeviceCancel = false;

        // 要求レスポンス受信デリゲート
        private DelegateSolicitedResponseDidReceive responseDidRecieveMethod;

        // 非要求レスポンス受信デリゲート
        private DelegateUnSolicitedResponseDidReceive unsolicitedResponseDidRecieveMethod;

        // 要求レスポンスと非要求レスポンスのルーティング
        public ReceiveResponseType receiveResponseType;

        // オープン切断処理デリゲート
        private DelegateAccessoryDidDisConnect accessoryDidDisConnectMethod;

        /// <summary>
        /// A single SerialPort object is reused for every session; CloseSession closes it and
        /// OpenSession reopens the same instance with fresh settings.
        /// </summary>
        private SerialPort port = new SerialPort();

        // 状態変数定義
        private bool openedSession;

        // Work
        private byte[] responseData;

        /// <summary>
        /// Write timeout in milliseconds, copied to the port by OpenSession; 0 leaves the port's
        /// own default in place.
        /// </summary>
        private int writeTimeout;


        /// <summary>
        /// Static, so all managers share one selection worker, and its handlers are bound to the
        /// instance that last started it.
        /// </summary>
        private static BackgroundWorker backgroundWorker;

        // 選択ワーカーのハンドラを持つインスタンス
        private static EAManager workerOwner;

        /// <summary>
        /// Public access to the shared selection worker; the constructor creates it only while this
        /// is still null.
        /// </summary>
        public static BackgroundWorker WokerBluetooth
        {
            get { return EAManager.backgroundWorker; }
            set { EAManager.backgroundWorker = value; }
        }

        /// <summary>
        /// Assigned as the port's NewLine in OpenSession; it is fixed text followed by the MPI end
        /// mark constant.
        /// </summary>
        private static readonly string restart_port = "ATR" + MPIConstant.MPI_COMMAND_END_MARK;
        
        private static readonly int writeBufferSize = 288;
        
        /// <summary>
        /// Bluetoothデバイス選択ワーカーの初期化
        /// </summary>
        public EAManager()
        {
            // Later instances reuse the existing worker; its handlers are bound by
            // SelectPriorityDevice to the instance that starts it.
            if (WokerBluetooth != null)
            {
                // Returning early keeps one worker for the whole process, so a selection already
                // started by another instance is not replaced.
                return;
            }

            // Created only for the first instance; its handlers are attached later, by
            // SelectPriorityDevice.
            WokerBluetooth = new BackgroundWorker();
            // Needed because DoWork sends its steps and the device list through ReportProgress,
            // which throws when progress reporting is off.
            WokerBluetooth.WorkerReportsProgress = true;
        }

        /// <summary>
        /// 要求レスポンス受信で呼ばれる関数のポインタを設定
        /// </summary>
        /// <param name="method"></param>
        public void SetSolicitedResponseDidReceive(DelegateSolicitedResponseDidReceive method)
        {
            // Invoked from DataArrived; while it is null, solicited replies are still assembled
            // but not delivered, and the buffer then stays until the next WriteData.
            this.responseDidRecieveMethod = method;
        }

        public void SetUnSolicitedResponseDidReceive(DelegateUnSolicitedResponseDidReceive method)
        {
            // Invoked from DataArrived for each routed unsolicited response; while it is null
            // those responses are dropped.
            this.unsolicitedResponseDidRecieveMethod = method;
        }

        public void SetAccessoryDidDisConnect(DelegateAccessoryDidDisConnect method)
        {
            // Invoked from configPort_PinChanged after the port has been closed on a CTS or DSR
            // drop.
            this.accessoryDidDisConnectMethod = method;
        }

        /// <summary>
        /// Saved alongside PortName by SetConfigInfo; SelectPriorityDevice tries a saved connection
        /// only when both values are non-empty.
        /// </summary>
        public string PriorityDeviceIdentify { get; set; }

        /// <summary>
        /// Port that the next OpenSession() opens; set directly, by OpenSession(string), or from
        /// the selection UI.
        /// </summary>
        public string PortName { get; set; }

        public int WriteTimeOut
        {
            get
            {
                return this.writeTimeout;
            }
            set
            {
                this.writeTimeout = value;
            }
        }

        /// <summary>
        /// デバイスが接続しているかどうか
        /// </summary>
        /// <returns></returns>
        public bool IsConnected()
        {
            // Uses only the port's open state, not openedSession, so it turns false as soon as a
            // pin change or CloseSession closes the port.
            return port.IsOpen;
        }

        /// <summary>
        /// 指定されたリーダーにセッションを生成する
        /// </summary>
        public bool OpenSession(string portName)
        {
            // Stored first because the parameterless overload reads PortName; if opening fails,
            // the new name stays set.
            PortName = portName;
            return OpenSession();
        }

        /// <summary>
        /// 選択されたリーダーにセッションを生成する
        /// </summary>
        public bool OpenSession()
        {
            // 接続済みチェック
            if (port.IsOpen || this.PortName == null || this.PortName.Length == 0)
            {
                // Returns false both when a session is already open and when no port name is set,
                // so callers cannot tell these cases from a failed open.
                return false;
            }
            
            //シリアルポート設定準備
            try
            {
                port.PortName = this.PortName;
                // Fixed line settings: 115200 baud, 8 data bits, no parity, one stop bit, with
                // RTS/CTS hardware flow control.
                port.BaudRate = 115200;
                port.Parity = System.IO.Ports.Parity.None;
                port.DataBits = 8;
                port.StopBits = System.IO.Ports.StopBits.One;
                port.Handshake = System.IO.Ports.Handshake.RequestToSend;
                // Encoding and NewLine affect only the string-based SerialPort calls; the byte
                // reads and writes in this class do not use them.
                port.Encoding = Encoding.UTF8;
                port.NewLine = EAManager.restart_port;
                // Zero means no explicit timeout, so the port keeps its default.
                if (WriteTimeOut != 0)
                {
                    port.WriteTimeout = WriteTimeOut;
                }

                //シリアルポート設定
                try
                {
                    // Open runs before the handlers are attached; if it fails, the inner catch
                    // returns false and openedSession is not set.
                    port.Open();

                    // ReceivedData reads incoming bytes and PinChanged watches CTS and DSR for a
                    // disconnect; the ErrorReceived handler does nothing.
                    port.DataReceived += this.ReceivedData;
                    port.ErrorReceived += this.configPort_ErrorReceived;
                    port.PinChanged += configPort_PinChanged;

                    // Mono path: Mono's SerialPort never raises DataReceived, so off Windows a
                    // background thread hands what arrives to ReceivedData until this opening of
                    // the port is closed.
                    if (Environment.OSVersion.Platform == PlatformID.Unix)
                    {
                        // Captured so that a polling thread from an earlier opening stops once a
                        // reopen gives the port a new BaseStream; any exception also ends the
                        // thread quietly.
                        System.IO.Stream opened = port.BaseStream;
                        new System.Threading.Thread(() =>
                        {
                            try
                            {
                                while (port.IsOpen && port.BaseStream == opened)
                                {
                                    // Polls every 10 ms; ReceivedData gets the port as sender and
                                    // null event args, which it does not read.
                                    if (port.BytesToRead > 0) ReceivedData(port, null); else System.Threading.Thread.Sleep(10);
                                }
                            }
                            catch (Exception) { }
                        }) { IsBackground = true }.Start();
                    }
                }
                catch (Exception)
                {
                    return false;
                }

                //PORT利用可能
                openedSession = true;
                // From here on ReceivedData accepts incoming bytes; CloseSession turns this off
                // again and WriteData turns it back on.
                return true;
            }
            catch (Exception)
            {
                // Errors while setting properties, such as an invalid port name, also end in
                // false.
                return false;
            }
        }

        /// <summary>
        /// PIN通知によるポート状態受信
        /// </summary>
        /// <param name="sender">送信するシリアルポート</param>
        /// <param name="e">イベント情報</param>
        private void configPort_PinChanged(object sender, SerialPinChangedEventArgs e)
        {
            //オープンしていない場合
            if (!port.IsOpen)
            {
                // Events that arrive after the port has closed are ignored, so Close and the
                // disconnect callback do not run on a closed port.
                return;
            }

            //サポートされていないケースがあるので実装可能な処理
            switch (e.EventType)
            {
                //CTS信号の状態が変化した
                case SerialPinChange.CtsChanged:
                    //CTS信号送信可能状態
                    if (port.CtsHolding)
                    {
                        // CTS still asserted means the device can receive, so the session stays as
                        // it is.
                        return;
                    }

                    //出力超過
                    port.Close();
                    accessoryDidDisConnectMethod((SerialPort)sender);
                    break;

                //DSR信号の状態が変化した
                case SerialPinChange.DsrChanged:
                    //ＤＳＲ信号状態確認
                    if (port.DsrHolding)
                    {
                        return;
                    }

                    //デバイス通知受信不可
                    port.Close();
                    // Same sequence as for CTS: close the port first, then notify the disconnect
                    // delegate.
                    accessoryDidDisConnectMethod((SerialPort)sender);
                    break;

                //BREAK信号を受信した
                case SerialPinChange.Break:
                    // Break, ring and carrier-detect changes are all ignored.
                    return;

                //リングインジケータの状態が変化した
                case SerialPinChange.Ring:
                    return;

                //CD信号の状態が変化した
                case SerialPinChange.CDChanged:
                    return;
            }
        }

        /// <summary>
        /// シリアルドライバのエラー受信通知が不要のため、実装を閉じる
        /// </summary>
        /// <param name="sender">使用しない</param>
        /// <param name="e">使用しない</param>
        private void configPort_ErrorReceived(object sender, SerialErrorReceivedEventArgs e)
        {
            return;
        }

        /// <summary>
        /// シリアルポートデータ受信通知
        /// </summary>
        /// <param name="sender">送信元シリアルポート</param>
        /// <param name="e">イベント情報</param>
        private void ReceivedData(object sender, SerialDataReceivedEventArgs e)
        {
            // Any exception while reading, including one thrown by DataArrived or a delegate it
            // calls, closes the session.
            try
            {
                //送信元のシリアルポートを受取る
                SerialPort commPort = (SerialPort)sender;

                //PORTステータス確認
                if (!commPort.IsOpen || !openedSession)
                {
                    //状態不正
                    return;
                }

                //受信データ長を取得
                int bufferLength = commPort.BytesToRead;

                //取得可能なだけデータ配列に格納
                byte[] inputData = new byte[bufferLength];
                // Reads exactly the bytes buffered at the check; bytes that arrive later raise
                // another event or are picked up by the next poll.
                commPort.Read(inputData, 0, bufferLength);

                //Do receive process
                DataArrived(inputData);
            }
            catch
            {
                //リセットを試行する
                CloseSession();
            }
        }

        /// <summary>
        /// 受信データを処理する
        /// 時間がかかると次のデータが受けられないため、このコールバックは必要以上の時間はかからないようにすること
        /// </summary>
        /// <param name="data">受信データ配列</param>
        private void DataArrived(byte[] data)
        {
            if (data == null)
            {
                return;
            }

            //分割受信に対応するためリサイズして実装
            Array responses = ResponseData.SplitResponse(data);

            //受信分割対応
            foreach (byte[] byteStr in responses)
            {
                //パケットデータを解析する
                ResponseData analysedData = ResponseData.ParseResponse(byteStr);

                // A solicited response completes a reply. If chained pieces were gathered before,
                // only its Body, Sw1, Sw2 and Lrc are appended; otherwise its Raw bytes start the
                // buffer. Example: a piece with 5 body bytes and 1-byte Sw1, Sw2 and Lrc adds 8
                // bytes to the chain.
                if (analysedData.IsSolicitedResponse())
                {
                    //要求レスポンスはチェイン処理可能
                    if (responseData != null)
                    {
                        //デコードしたデータを結合する
                        Array.Resize(ref responseData, responseData.Length + analysedData.Body.Length);
                        analysedData.Body.CopyTo(responseData, responseData.Length - analysedData.Body.Length);
                        Array.Resize(ref responseData, responseData.Length + analysedData.Sw1.Length);
                        analysedData.Sw1.CopyTo(responseData, responseData.Length - analysedData.Sw1.Length);
                        Array.Resize(ref responseData, responseData.Length + analysedData.Sw2.Length);
                        analysedData.Sw2.CopyTo(responseData, responseData.Length - analysedData.Sw2.Length);
                        Array.Resize(ref responseData, responseData.Length + analysedData.Lrc.Length);
                        analysedData.Lrc.CopyTo(responseData, responseData.Length - analysedData.Lrc.Length);
                    }
                    else
                    {
                        //最初のデータを格納
                        responseData = Enumerable.Empty<byte>().ToArray();
                        // First and only piece: the whole packet is copied unchanged into a buffer
                        // of exactly its length.
                        Array.Resize(ref responseData, analysedData.Raw.Length);
                        analysedData.Raw.CopyTo(responseData, responseData.Length - analysedData.Raw.Length);
                    }

                    //レスポンスルーティング設定
                    if ((this.receiveResponseType != ReceiveResponseType.Unsolicited) &&
                        (this.receiveResponseType != ReceiveResponseType.UnsolicitedOrError))
                    {
                        //要求レスポンス受信
                        if (this.responseDidRecieveMethod != null)
                        {
                            // Reparses the whole buffer so the delegate gets one response built
                            // from every piece. The check excludes only the two Unsolicited modes,
                            // so None and NoneOrError also deliver solicited replies.
                            this.responseDidRecieveMethod(this, ResponseData.ParseResponse(this.responseData));
                            // Cleared only after delivery; if routing or a null delegate blocks
                            // delivery, the buffer stays until WriteData clears it, and a later
                            // solicited piece is appended to it.
                            this.responseData = null;
                        }
                    }
                }
                else if (analysedData.IsChainResponse())
                {
                    //長いメッセージ受信
                    if (this.responseData == null)
                    {
                        //受信初期設定
                        this.responseData = Enumerable.Empty<byte>().ToArray();
                    }

                    //先頭データの場合
                    if (this.responseData.Length == 0)
                    {
                        //デコードしたデータを格納する
                        Array.Resize(ref responseData, responseData.Length + analysedData.Nad.Length);
                        // The first chain piece starts the buffer with its Nad followed by the two
                        // bytes 0x00 and 0xFF and then its body; later pieces append only their
                        // body.
                        analysedData.Nad.CopyTo(responseData, responseData.Length - analysedData.Nad.Length);
                        Array.Resize(ref responseData, responseData.Length + 1);
                        responseData[responseData.Length - 1] = 0x00;
                        Array.Resize(ref responseData, responseData.Length + 1);
                        responseData[responseData.Length - 1] = 0xFF;
                    }

                    //受信したデータを連結する
                    Array.Resize(ref responseData, responseData.Length + analysedData.Body.Length);
                    analysedData.Body.CopyTo(responseData, responseData.Length - analysedData.Body.Length);
                }
                else if (analysedData.IsUnsolicitedResponse())
                {
                    //レスポンスルーティング設定
                    if ((this.receiveResponseType != ReceiveResponseType.Solicited) &&
                        (this.receiveResponseType != ReceiveResponseType.SolicitedOrError))
                    {
                        //要求レスポンスルーティング内容を確認
                        //レスポンス処理通知
                        if (this.unsolicitedResponseDidRecieveMethod != null)
                        {
                            //非要求レスポンス通知を呼び出す
                            this.unsolicitedResponseDidRecieveMethod(this, analysedData);
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Static, so one handler serves every instance; RunWorkerCompleted calls it with whether
        /// selection ended without a cancel.
        /// </summary>
        public static DelegateSelectBlueTooth SelectBlueToothCompleted { get; set; }

        /// <summary>
        /// 非同期の処理を開始
        /// </summary>
        /// <param name="sender"></param>
        private void AsyncSelectBluetoothDevice_DoWork(object sender, DoWorkEventArgs e)
        {
            // Runs on a worker thread. Each progress report carries a step: 0 with Start shows the
            // indicator, 40 with SearchEnd closes it, 50 with the device list opens the selection
            // UI, and 100 with End closes the indicator.
            try
            {
                // Reset at the start of each run so flags left by an earlier selection do not end
                // this one early.
                isSelectBluetoothDeviceSearching = true;
                isSelectBluetoothDeviceCancel = false;
                BackgroundWorker bw = sender as BackgroundWorker;

                bw.ReportProgress(0, SearchProgress.Start);

                List<EMVCore.TorvovanTerminal.TorvovanManager.PortInfo> deviceList = new List<EMVCore.TorvovanTerminal.TorvovanManager.PortInfo>();
                
                // SelectDevice receives this manager; GetDevices runs here on the worker thread
                // while the indicator is showing.
                EMVCore.TorvovanTerminal.TorvovanManager.SelectDevice device = new EMVCore.TorvovanTerminal.TorvovanManager.SelectDevice(this);
                deviceList = device.GetDevices();

                bw.ReportProgress(40, SearchProgress.SearchEnd);

                // A cancel pressed during enumeration ends the run with false before the list is
                // offered.
                if (this.isSelectBluetoothDeviceCancel)
                {
                    e.Result = false;
                    return;
                }

                // Hands the list to ProgressChanged, which runs the selection UI and then clears
                // isSelectBluetoothDeviceSearching.
                bw.ReportProgress(50, deviceList);

                // Selected
                while (this.isSelectBluetoothDeviceSearching)
                {
                    // Polls once a second until ProgressChanged has finished the selection; this
                    // wait has no time limit.
                    System.Threading.Thread.Sleep(1000);
                }

                // True only when the selection UI returned a choice and nothing cancelled the run.
                e.Result = !this.isSelectBluetoothDeviceCancel;
                
                bw.ReportProgress(100, SearchProgress.End);

            }
            catch (Exception ex)
            {
                // Stored instead of thrown so that RunWorkerCompleted can rethrow it.
                e.Result = ex;
            }
        }

        /// <summary>
        /// 非同期の途中経過
        /// </summary>
        /// <param name="sender"></param>
        private void AsyncSelectBluetoothDevice_ProgressChanged(object sender, ProgressChangedEventArgs e)
        {
            // UserState holds either a SearchProgress step or the device list; each of the two
            // checks handles one of them.
            if (e.UserState is SearchProgress)
            {
                switch ((SearchProgress)e.UserState)
                {
                    case SearchProgress.Start:
                        // Shows the indicator with a message looked up by key; its cancel action
                        // is BlueToothDeviceCancel.
                        EMVCore.Common.CallBack.ShowIndicator(EMVCore.Common.CoreMessage.GetMessage("Context025"),
                            new EMVCore.Common.CallBack.CallCancelProcessingDelegate(this.BlueToothDeviceCancel));
                        break;

                    case SearchProgress.SearchEnd:
                        EMVCore.Common.CallBack.CloseIndicator();
                        break;

                    case SearchProgress.End:
                        EMVCore.Common.CallBack.CloseIndicator();
                        break;
                }
            }

            if (e.UserState is List<EMVCore.TorvovanTerminal.TorvovanManager.PortInfo>)
            {
                List<EMVCore.TorvovanTerminal.TorvovanManager.PortInfo> deviceList =
                    (List<EMVCore.TorvovanTerminal.TorvovanManager.PortInfo>)e.UserState;

                String portName = String.Empty;
                String priorityDeviceIdentify = String.Empty;

                //デバイス選択（デバイス選択UI呼び出し）
                if (EMVCore.Common.CallBack.SelectPriorityDevice(deviceList, ref portName, ref priorityDeviceIdentify))
                {
                    // The UI returned true, so the ref strings hold the chosen port and device
                    // identity.
                    this.isSelectBluetoothDeviceCancel = false;
                    this.PortName = portName;
                    this.PriorityDeviceIdentify = priorityDeviceIdentify;

                    // The choice is saved only when both values are non-empty; a partial choice
                    // still sets PortName for this session but is not remembered.
                    if (!string.IsNullOrEmpty(this.PortName) && !string.IsNullOrEmpty(this.PriorityDeviceIdentify))
                    {
                        SetConfigInfo();
                    }
                }
                else
                {
                    // Declining the list counts as a cancel, so the worker reports false.
                    this.isSelectBluetoothDeviceCancel = true;
                }

                // Releases the worker's wait loop; it comes after the cancel flag is set, so the
                // worker reads the final value.
                this.isSelectBluetoothDeviceSearching = false;
            }
        }

        /// <summary>
        /// 完了
        /// </summary>
        /// <param name="sender"></param>
        private void AsyncSelectBluetoothDevice_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
            // An exception caught in DoWork is rethrown here, and SelectBlueToothCompleted is then
            // not called.
            if (e.Result is Exception)
            {
                throw (Exception)e.Result;
            }

            if (SelectBlueToothCompleted != null)
            {
                // e.Result is a bool here, because DoWork stores either a bool or an Exception.
                SelectBlueToothCompleted((bool)e.Result);
            }
        }

        /// <summary>
        /// デバイス選択キャンセルを行う
        /// </summary>
        private void BlueToothDeviceCancel()
        {
            // Called from the indicator's cancel action; DoWork checks the flag once enumeration
            // has finished.
            this.isSelectBluetoothDeviceCancel = true;
            EMVCore.Common.CallBack.CloseIndicator();
        }

        /// <summary>
        /// デバイス選択結果を保存
        /// </summary>
        public void SetConfigInfo()
        {
            // Each value is encrypted with TripleDes and stored as Base64, and the settings are
            // saved at once; GetConfigInfo and SelectPriorityDevice reverse both steps.
            TripleDes des = new TripleDes();
            Settings.Default.PortName = Convert.ToBase64String(des.Encryptor(this.PortName));
            Settings.Default.PriorityDeviceIdentify = Convert.ToBase64String(des.Encryptor(this.PriorityDeviceIdentify));
            Settings.Default.Save();
        }

        /// <summary>
        /// デバイス選択結果を取得
        /// </summary>
        /// <returns>Bluetoothデバイス情報</returns>
        public Dictionary<string, string> GetConfigInfo()
        {
            // Both keys are always present; a value stays empty when nothing has been saved for
            // it.
            Dictionary<string, string> fromConfigInfo = new Dictionary<string, string>();

            fromConfigInfo.Add("PortName", String.Empty);
            fromConfigInfo.Add("PriorityDeviceIdentify", String.Empty);

            TripleDes des = new TripleDes();
            if (!String.IsNullOrEmpty(Settings.Default.PortName))
            {
                fromConfigInfo["PortName"] =
                    des.Decryptor(Convert.FromBase64String(Settings.Default.PortName));
            }

            if (!String.IsNullOrEmpty(Settings.Default.PriorityDeviceIdentify))
            {
                fromConfigInfo["PriorityDeviceIdentify"] = des.Decryptor(Convert.FromBase64String(Settings.Default.PriorityDeviceIdentify));
            }

            return fromConfigInfo;
        }

        #region デバイス選択

        /// <summary>
        /// デバイスを選択
        /// </summary>
        public bool SelectPriorityDevice(bool showSelectList)
        {
            // An open port counts as success without checking that it matches the saved device.
            if (this.IsConnected())
            {
                return true;
            }

            //ポートとデバイスをクリア
            this.PortName = null;
            // Both are cleared first, so a failed attempt leaves no stale choice before the list
            // is offered.
            this.PriorityDeviceIdentify = null;

            //保存してあるポートとデバイスを取得
            TripleDes des = new TripleDes();

            String portName = String.Empty;
            if (!string.IsNullOrEmpty(Settings.Default.PortName))
            {
                // Reverses SetConfigInfo: Base64 decode first, then TripleDes decrypt.
                portName = des.Decryptor(Convert.FromBase64String(Settings.Default.PortName));
            }

            String priorityDeviceIdentify = String.Empty;
            if (!string.IsNullOrEmpty(Settings.Default.PriorityDeviceIdentify))
            {
                priorityDeviceIdentify = des.Decryptor(Convert.FromBase64String(Settings.Default.PriorityDeviceIdentify));
            }

            //保存してあるポートとデバイスを指定して接続
            if (!string.IsNullOrEmpty(portName) && !string.IsNullOrEmpty(priorityDeviceIdentify))
            {
                // Only a complete saved pair is tried; if the port opens, the method returns true
                // without showing the list.
                this.PortName = portName;
                this.PriorityDeviceIdentify = priorityDeviceIdentify;

                //指定したポートとデバイスで接続できたら完了する
                if (this.OpenSession())
                {
                    return true;
                }
            }

            //デバイス選択リストを表示する場合、リストを表示して停止
            if (showSelectList && !EAManager.WokerBluetooth.IsBusy)
            {
                // The shared worker still holds the handlers of the last instance that started it.
                // They are moved to this instance so that the run updates this manager's fields.
                // If the worker is busy or no list is wanted, nothing starts and false is
                // returned.
                if (workerOwner != this)
                {
                    if (workerOwner != null)
                    {
                        // Removing the previous owner's handlers keeps exactly one set attached,
                        // so one run does not drive two managers.
                        WokerBluetooth.DoWork -= workerOwner.AsyncSelectBluetoothDevice_DoWork;
                        WokerBluetooth.ProgressChanged -= workerOwner.AsyncSelectBluetoothDevice_ProgressChanged;
                        WokerBluetooth.RunWorkerCompleted -= workerOwner.AsyncSelectBluetoothDevice_RunWorkerCompleted;
                    }

                    WokerBluetooth.DoWork += this.AsyncSelectBluetoothDevice_DoWork;
                    WokerBluetooth.ProgressChanged += this.AsyncSelectBluetoothDevice_ProgressChanged;
                    WokerBluetooth.RunWorkerCompleted += this.AsyncSelectBluetoothDevice_RunWorkerCompleted;
                    // Records the owner so the next call from the same instance skips rebinding.
                    workerOwner = this;
                }

                //非同期でSession生成
                WokerBluetooth.RunWorkerAsync();
            }

            //デバイスが見つからないか、正常で接続できなかった場合
            return false;
        }

        /// <summary>
        /// Bluetoothデバイスを取得する。
        /// </summary>
        /// <returns>Bluetoothリスト</returns>
        [HandleProcessCorruptedStateExceptions]
        public List<EMVCore.TorvovanTerminal.TorvovanManager.PortInfo> GetBluetoothList()
        {
            // Enumerates synchronously on the caller's thread with no indicator, unlike the worker
            // path.
            List<PortInfo> deviceList = new List<PortInfo>();
            
            SelectDevice device = new SelectDevice(this);
            deviceList = device.GetDevices();

            return deviceList;
        }
        #endregion

        /// <summary>
        /// セッションを切断する
        /// </summary>
        public void CloseSession()
        {
            //ポートを使用しない
            openedSession = false;

            //ポートオブジェクトを開放する
            port.Close();
        }

        /// <summary>
        /// シリアルポートへデータを送信する
        /// </summary>
        /// <param name="data">送信するデータ</param>
        public void WriteData(byte[] data)
        {
            //デバイス接続済みチェック
            if (!port.IsOpen || data == null || data.Length == 0)
            {
                return;
            }

            //データ受信可能
            openedSession = true;

            //受信しているデータをクリアする
            responseData = null;

            //指定されたデータの最初からデータ長まで送信する
            port.Write(data, 0, data.Length);
        }
    }
}
