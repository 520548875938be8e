/*
 * Builds MPI command frames as byte arrays. The public CommandWithType and
 * CommandWithTypeHexString overloads fill in defaults and differ only in how the data field is
 * given: none, UTF-8 text, hex text or raw bytes. All of them end in the private six-argument
 * overload. That overload lays out a three-byte header and the command code derived from the
 * MPICommandType value, with p1 and p2 written into the code's third and fourth bytes. Then come
 * an optional length-prefixed data field and an optional Le byte, and finally an XOR checksum of
 * everything before it. The header's third byte starts at 4 and grows by the length of the
 * data-and-Le part.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Text;

using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Common;

namespace EMVCore.TorvovanTerminal.TorvovanManager
{

    /// <summary>
    /// MPIコマンド作成クラス
    /// </summary>
    public class MPICommandCreater
    {
        /// <summary>
        /// データフィールドのフォーマット
        /// </summary>
        private enum DataFormat : uint
        {
            /// <summary>
            /// データなし
            /// </summary>
            Null = 0,

            /// <summary>
            /// UTF8文字列データ
            /// </summary>
            UTF8FormatString = 1,

            /// <summary>
            /// Hex文字列データ
            /// </summary>
            HexStringFormat = 2,

            /// <summary>
            /// binaryデータ
            /// </summary>
            BinaryFormat = 3
        }

        /// <summary>
        /// コマンドタイプ
        /// </summary>
        private static readonly byte cmdType = 0x01;

        /// <summary>
        /// サービスID
        /// </summary>
        private static readonly byte cmdServiceID = 0x00;

        /// <summary>
        /// データフィールド以降のデータバイト数(初期値は必須データ項目数)
        /// </summary>
        private static readonly byte cmdDataByteCount = 0x04;

        /// <summary>
        /// コマンド作成クラス
        /// </summary>
        public MPICommandCreater()
        {
        }

        /// <summary>
        /// MPIコマンドの固定ヘッダー
        /// </summary>
        private static byte[] cmdHeader = new byte[] { cmdType, cmdServiceID, cmdDataByteCount };

        /// <summary>
        /// 送信コマンドのディヴァイスコマンドコードタイプ部分のフォーマット
        /// </summary>
        private static readonly string MPIDeviceCmdfmt = "%04d";

        /// <summary>
        /// ディヴァイスコマンドコードタイプ部分をバイナリへ変換
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <returns>コマンドヘッダー</returns>
        public static byte[] CommandWithType(MPICommandType type)
        {
            // Command with no parameters, data or Le; null p1 and p2 leave the code bytes exactly
            // as derived from the type.
            return MPICommandCreater.CommandWithType(type, (string)null);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithType(MPICommandType type, string p1)
        {
            return MPICommandCreater.CommandWithType(type, p1, (string)null);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithType(MPICommandType type, string p1, string p2)
        {
            // With no data and a null Le, the frame is just header, code field and checksum, and
            // the header's third byte stays 4.
            return MPICommandCreater.CommandWithType(type, p1, p2, (object)null,
                MPICommandCreater.DataFormat.Null, null);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MSRコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <param name="dataField">データフィールド</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithType(MPICommandType type, string p1, string p2, string dataField)
        {
            return MPICommandCreater.CommandWithType(type, p1, p2, dataField, (string)null);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <param name="dataField">データフィールド</param>
        /// <param name="le">レスポンスデータ長</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithType(MPICommandType type, string p1, string p2, string dataField, string le)
        {
            // A string data field given here is encoded as UTF-8 text.
            return MPICommandCreater.CommandWithType(type, p1, p2, (object)dataField,
                MPICommandCreater.DataFormat.UTF8FormatString, le);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <param name="dataField">データフィールド</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithTypeHexString(MPICommandType type, string p1, string p2, string dataField)
        {
            return CommandWithTypeHexString(type, p1, p2, dataField, (string)null);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <param name="dataField">データフィールド</param>
        /// <param name="le">レスポンスデータ長</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithTypeHexString(MPICommandType type, string p1, string p2, string dataField, string le)
        {
            // Here the string is converted by BinaryUtil.BytesWithHexString instead of being
            // encoded as UTF-8.
            return MPICommandCreater.CommandWithType(type, p1, p2, (object)dataField,
                MPICommandCreater.DataFormat.HexStringFormat, le);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <param name="dataField">データフィールド</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithType(MPICommandType type, string p1, string p2, byte[] dataField)
        {
            return MPICommandCreater.CommandWithType(type, p1, p2, dataField, (string)null);
        }

        /// <summary>
        /// 未作成のコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <param name="dataField">データフィールド</param>
        /// <param name="le">レスポンスデータ長</param>
        /// <returns>作成したMPIコマンド</returns>
        public static byte[] CommandWithType(MPICommandType type, string p1, string p2, byte[] dataField, string le)
        {
            // Raw bytes are used as given, without conversion.
            return MPICommandCreater.CommandWithType(type, p1, p2, (object)dataField,
                MPICommandCreater.DataFormat.BinaryFormat, le);
        }

        /// <summary>
        /// MPIコマンド生成
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="p1">パラメータ1</param>
        /// <param name="p2">パラメータ2</param>
        /// <param name="inputDataField">データフィールドのデータ</param>
        /// <param name="dataFormat">データフィールドのフォーマット</param>
        /// <param name="le">適正データ発生数</param>
        /// <returns>作成したMPIコマンド</returns>
        private static byte[] CommandWithType(MPICommandType type, string p1, string p2,
            object inputDataField, DataFormat dataFormat, string le)
        {
            byte[] dataChField;
            byte[] command;
            byte[] commandHeaderWithDataBefore;
            byte[] commandWithoutChecksum;
            byte[] cdField;
            byte paramByte;

            // The helper below leaves this false, so the data field always gets a one-byte length
            // prefix.
            bool useInputData = false;
                   
            //コマンド固定字
            commandHeaderWithDataBefore = new byte[] { cmdType, cmdServiceID, cmdDataByteCount };

            // コマンドコード
            cdField = MPICommandCreater.CommandWithType(type, ref useInputData);

            // パラメータ1
            if (string.IsNullOrEmpty(p1) == false)
            {
                paramByte = EMVCore.TorvovanTerminal.TLVParser.Parser.BinaryUtil.ByteWithHexString(p1);
                // p1 and p2 are each a hex string converted to one byte and written over the third
                // and fourth code bytes, so the code field must have at least four bytes.
                cdField[2] = paramByte;
            }
            
            // パラメータ2
            if (string.IsNullOrEmpty(p2) == false)
            {
                paramByte = EMVCore.TorvovanTerminal.TLVParser.Parser.BinaryUtil.ByteWithHexString(p2);
                cdField[3] = paramByte;
            }
            
            dataChField = null;
            if (inputDataField != null)
            {
                byte[] inputByteDataField = null;
                switch (dataFormat)
                {
                    // UTF8文字列データ
                    case DataFormat.UTF8FormatString:
                        inputByteDataField = System.Text.Encoding.UTF8.GetBytes((String)inputDataField);
                        break;

                    // Hex文字列データ
                    case DataFormat.HexStringFormat:
                        inputByteDataField = BinaryUtil.BytesWithHexString((String)inputDataField);
                        break;

                    // binaryデータ
                    case DataFormat.BinaryFormat:
                        inputByteDataField = (byte[])inputDataField;
                        break;
                }
                // The byte cast keeps only the low 8 bits, so data longer than 255 bytes records
                // its length modulo 256.
                byte nDataSize = (byte)inputByteDataField.Length;
                if (useInputData == false)
                {

                    // Example: the 3-byte field 41 42 43 becomes 03 41 42 43.
                    dataChField = new byte[inputByteDataField.Length + 1];
                    dataChField[0] = nDataSize;
                    inputByteDataField.CopyTo(dataChField, 1);
                }
                else
                {
                    dataChField = inputByteDataField;
                }
            }

            // Le is appended after the data field as one byte, or forms the whole field when there
            // is no data.
            if (string.IsNullOrEmpty(le) == false && le.Length != 0)
            {
                byte le_byte = BinaryUtil.ByteWithHexString(le);

                if(dataChField == null)
                {
                    dataChField = new byte[1];
                    dataChField[0] = le_byte;
                }
                else
                {
                    System.Array.Resize(ref dataChField, dataChField.Length + 1);
                    dataChField[dataChField.Length - 1] = le_byte;
                }
            }

            if (dataChField != null)
            {
	            // Example: 3 data bytes plus the prefix and Le make a 5-byte field, so the
	            // header's third byte goes from 4 to 9; the byte addition wraps past 255.
	            byte cmdTypeChField = commandHeaderWithDataBefore[2];
                cmdTypeChField += (byte)dataChField.Length;
	            commandHeaderWithDataBefore[2] = cmdTypeChField;
	        }
	        else
	        {
                // Without data or Le the header keeps its 4, and an empty array lets the copies
                // below run the same way.
                dataChField = Enumerable.Empty<byte>().ToArray();
	        }

            // Frame layout: header, code field and data field, followed by the checksum that
            // CreateCommandWithSum appends.
            commandWithoutChecksum = new byte[commandHeaderWithDataBefore.Length + cdField.Length + dataChField.Length];
            commandHeaderWithDataBefore.CopyTo(commandWithoutChecksum, 0);
            cdField.CopyTo(commandWithoutChecksum, commandHeaderWithDataBefore.Length);
            if (dataChField != null)
            {
                dataChField.CopyTo(commandWithoutChecksum,
                    commandHeaderWithDataBefore.Length + cdField.Length);
            }
            
            command = MPICommandCreater.CreateCommandWithSum(commandWithoutChecksum);

            return command;
        }

        /// <summary>
        /// コマンドコードタイプ
        /// </summary>
        /// <param name="type">MPIコマンド種別</param>
        /// <param name="useInputData">使用用途</param>
        /// <returns>基本コマンド</returns>
        private static byte[] CommandWithType(MPICommandType type, ref bool useInputData)
        {
            // The enum's numeric value, as hex text from BinaryUtil, is the source of the code
            // bytes.
            String stringTypeCode = BinaryUtil.HexStringWithInt((uint)type);
            if (stringTypeCode == null)
            {
                return null;
            }

            // コマンド定義4桁目合わせをする
            UInt64 stringTypeCodeLength = (UInt64)stringTypeCode.Length;
            // Left-pads the hex code with zeros to the format width, e.g. "A1" becomes "00A1".
            if (stringTypeCodeLength < (ulong)MPIDeviceCmdfmt.Length)
            {
                // Only short codes are padded and longer ones pass unchanged; the target width is
                // the length of the format string "%04d", which is 4.
                stringTypeCode = stringTypeCode.PadLeft(MPIDeviceCmdfmt.Length, '0');
            }

            // コマンド生成
            return BinaryUtil.BytesWithHexString(stringTypeCode);
        }

        /// <summary>
        /// チェックサムを付加したコマンドを生成する
        /// </summary>
        /// <param name="data">チェックサム付加データ</param>
        /// <returns>チェックサム付加コマンド</returns>
        static byte[] CreateCommandWithSum(byte[] data)
        {
            // チェックサムの取得
            byte checkSum = CreateChkSum(data);

            // データを1バイト伸ばす
            byte[] command = new byte[data.Length + 1];

            // 関連付け
            Array.Copy(data, command, data.Length);
            // The checksum becomes the last byte of the frame.
            command[data.Length] = checkSum;

            return command;
        }

        /// <summary>
        /// チェックサム取得
        /// </summary>
        /// <param name="data">データ</param>
        /// <returns>チェックサム</returns>
        private static byte CreateChkSum(byte[] data)
        {
            int lsb = 0x00;

            for (int i = 0; i < data.Length; i++)
            {
                // XOR of every byte, e.g. 01 00 04 gives 01 ^ 00 ^ 04 = 05; an empty array gives
                // 0.
                lsb = (lsb ^ data[i]) & 0xFF;
            }
            return (byte)lsb;
        }

        /// <summary>
        /// 送信コマンド初期化クラスの初期化をする
        /// </summary>
        /// <returns>送信コマンド初期化クラスのインスタンス</returns>
        private MPICommandCreater ForWriteCommand()
        {
            return null;
        }
    }
}
