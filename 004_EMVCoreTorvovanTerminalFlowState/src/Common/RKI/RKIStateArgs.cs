/*
 * Holds the state that every RKI flow step shares through Args: the terminal serial, the file
 * being read or written, the buffers read from the terminal and the key material to write. The
 * numeric order of RKIReadFileType and RKIWriteFileType drives the sequence. RKIRead and RKIWrite
 * move to the next file by adding one to the current value, and RKIWrite also uses the write type
 * as an index into WriteFile.
 */
using System.Collections;

namespace EMVCore.TorvovanTerminal.FlowState.Common.RKI
{
    public class RKIStateArgs {
        public enum RKIFlowType : uint {
            PreSettlement,
            TerminalStatus
        };
        string terminalSerial;
        public string TerminalSerial {
            get {
                return terminalSerial;
            }
            set {
                terminalSerial = value;
            }
        }
        RKIFlowType flowType;
        public RKIFlowType FlowType {
            get {
                return flowType;
            }
            set {
                flowType = value;
            }
        }
        /// <summary>
        /// Reading runs from ProdSign through SuggestedIksn. After SuggestedIksn, RKIRead hands
        /// over to the key request instead of advancing, and RKIRequestRKI expects these four
        /// buffers at the start of ReadFile.
        /// </summary>
        public enum RKIReadFileType : uint
        {
            ProdSign,
            Terminal,
            TempKeyload,
            SuggestedIksn
        }
        RKIReadFileType readFileType ;
        public RKIReadFileType ReadFileType {
            get {
                return readFileType;
            }
            set {
                readFileType = value;
            }
        }

        /// <summary>
        /// RKISelect sets this from the select response, and RKIRead reads it as the number of
        /// bytes to fetch.
        /// </summary>
        uint fileSizeCurrent;
        public uint CurrentReadFileSize {
            get {
                return fileSizeCurrent;
            }
            set {
                fileSizeCurrent = value;
            }
        }
        
        ArrayList readFile;
        public ArrayList ReadFile {
            get {
                return readFile;
            }
            set {
                readFile = value;
            }
        }
        
        /// <summary>
        /// These values also serve as indexes into WriteFile, 0 for HSM through 4 for
        /// DukptSredIksn, which matches the order in which RKIRequestRKI adds the server's items.
        /// </summary>
        public enum RKIWriteFileType : uint
        {
            HSM,
            Kbpk,
            KbpkSig,
            DukptSred,
            DukptSredIksn
        }
        RKIWriteFileType writeFileType;
        public RKIWriteFileType WriteFileType {
            get {
                return writeFileType;
            }
            set {
                writeFileType = value;
            }
        }
        
        ArrayList writeFile;
        public ArrayList WriteFile {
            get {
                return writeFile;
            }
            set {
                writeFile = value;
            }
        }
        //読み出すときのファイル名
        public string RreadFileNameWithFileType(RKIStateArgs.RKIReadFileType fileType) {
            switch (fileType) {
                case RKIReadFileType.ProdSign:
                    return FileType.VSDCrecAuthSig;
                case RKIReadFileType.Terminal:
                    return FileType.VSDCrecAPDU;
                case RKIReadFileType.TempKeyload:
                    return FileType.VSDCrecTempKeyLoad;
                case RKIReadFileType.SuggestedIksn:
                    return FileType.VSDCrecSuggIKSN;
                // Any value outside the enum maps to an empty name.
                default :
                        return string.Empty;
            }
        }
        //書き込むときのファイル名
        public string WriteFileNameWithFileType(RKIStateArgs.RKIWriteFileType fileType) {
            switch (fileType) {
                case RKIWriteFileType.HSM:
                    return FileType.VSDCgenHSMCert;
                case RKIWriteFileType.Kbpk:
                    return FileType.VSDCgenKBPK;
                case RKIWriteFileType.KbpkSig:
                    return FileType.VSDCgenKBPKPKCS1WoOID;
                case RKIWriteFileType.DukptSred:
                    return FileType.TorvovanKeyContainerE12Device;
                case RKIWriteFileType.DukptSredIksn:
                    return FileType.VSDCgenDUKPTIKSN;
                default:
                        return string.Empty;
            }
        }
    }
}
