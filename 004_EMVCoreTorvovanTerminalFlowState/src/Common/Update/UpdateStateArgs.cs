/*
 * Tracks which OS, MPI and configuration files a terminal update must download and then install.
 * It keeps two lists of string dictionaries, each walked by its own cursor. Version checks fill
 * the three fixed download slots with an id and a flag. Once files are in a folder,
 * SetUpdateInfoWithDownloadFileType sorts them into the four fixed update slots or appends extra
 * config slots. Callers then step each cursor with SeekValidDownloadFileType or
 * SeekValidUpdateFileType and read DownloadFileID or UpdateFilePath, while the once-a-day and
 * once-per-login flags can veto a slot. Confirm dates are kept per terminal serial in encrypted
 * application settings.
 */
using System;
using System.Collections.Generic;
using System.Collections.Specialized;
using System.IO;
using EMVCore.Common;
using EMVCore.TorvovanTerminal.FlowState.Common;
using EMVCore.TorvovanTerminal.TorvovanManager;
using EMVCore.TorvovanTerminal.TLVParser.Parser;
using EMVCore.Properties;
using EMVCore.Utility;

namespace EMVCore.TorvovanTerminal.FlowState.Common.Update
{
	/// <summary>
	/// The download cursor indexes downloadInfo and the update cursor indexes updateInfo; a cursor
	/// at or past its list's count means that phase is finished.
	/// </summary>
	public class UpdateStateArgs
	{
		/// <summary>
		/// Values double as indexes into downloadInfo: OS 0, MPI 1, Config 2; Limit marks a cursor
		/// that has run off the end.
		/// </summary>
		public enum UpdateStateDownloadFileType : uint
		{
			OS,
			MPI,
			Config,
			Limit = uint.MaxValue
		}

		/// <summary>
		/// OSCandidate through MPI (0 to 3) name the four fixed updateInfo slots; Configs (4) is
		/// the first index of config slots appended at run time, and casts of larger counts name
		/// further config slots.
		/// </summary>
		public enum UpdateStateUpdateFileType : uint
		{
			OSCandidate,
			OSUpdate,
			MPICandidate,
			MPI,
			Configs,
			Limit = uint.MaxValue
		}

		private UpdateStateArgs.UpdateStateDownloadFileType downloadFileType;

		private UpdateStateArgs.UpdateStateUpdateFileType updateFileType;

		private bool onceDayOS;

		private bool onceDayMPI;

		private bool onceLogin;

		private bool reconfirmConfig;

		private bool reconnect;

		private string displayedText;

		/// <summary>
		/// Each slot holds "DownloadFileId" and "IsDownload"; flags are stored as bool.ToString
		/// text ("True"/"False") and read back with Convert.ToBoolean.
		/// </summary>
		private List<Dictionary<string, string>> downloadInfo;

		/// <summary>
		/// Each slot holds "UpdateFilePath" and "IsUpdate", with flags stored as text in the same
		/// way as downloadInfo.
		/// </summary>
		private List<Dictionary<string, string>> updateInfo;

		private static readonly string DownloadFileIdKey = "DownloadFileId";

		private static readonly string UpdateFilePathKey = "UpdateFilePath";

		private static readonly string UpdateFlagKey = "IsUpdate";

		private static readonly string DownloadFlagKey = "IsDownload";

		public UpdateStateArgs()
		{
			Initialize();
		}

		public UpdateStateArgs.UpdateStateDownloadFileType DownloadFileType
		{
			get
			{
				return downloadFileType;
			}
			set
			{
				downloadFileType = value;
			}
		}

		public UpdateStateArgs.UpdateStateUpdateFileType UpdateFileType
		{
			get
			{
				return updateFileType;
			}
			set
			{
				updateFileType = value;
			}
		}

		public bool OnceDayOS
		{
			get
			{
				return onceDayOS;
			}
			set
			{
				onceDayOS = value;
			}
		}

		public bool IsOnceDayOS
		{
			get
			{
				return onceDayOS;
			}
		}

		public bool OnceDayMPI
		{
			get
			{
				return onceDayMPI;
			}
			set
			{
				onceDayMPI = value;
			}
		}

		public bool IsOnceDayMPI
		{
			get
			{
				return onceDayMPI;
			}
		}

		public bool OnceLogin
		{
			get
			{
				return onceLogin;
			}
			set
			{
				onceLogin = value;
			}
		}

		public bool IsOnceLogin
		{
			get
			{
				return onceLogin;
			}
		}

		public bool ReconfirmConfig
		{
			get
			{
				return reconfirmConfig;
			}
			set
			{
				reconfirmConfig = value;
			}
		}

		public bool IsReconfirmConfig
		{
			get
			{
				return reconfirmConfig;
			}
		}

		public bool Reconnect
		{
			get
			{
				return reconnect;
			}
			set
			{
				reconnect = value;
			}
		}

		public bool IsReconnect
		{
			get
			{
				return reconnect;
			}
		}

		public string DisplayedText
		{
			get
			{
				return displayedText;
			}
			set
			{
				displayedText = value;
			}
		}

		public List<Dictionary<string, string>> DownloadInfo
		{
			get
			{
				return downloadInfo;
			}
			set
			{
				downloadInfo = value;
			}
		}

		public List<Dictionary<string, string>> UpdateInfo
		{
			get
			{
				return updateInfo;
			}
			set
			{
				updateInfo = value;
			}
		}

		/// <summary>
		/// A slot is set only when the given version differs from the latest known one; a matching
		/// version leaves that slot as it was.
		/// </summary>
		public void SetDownloadFileInfoWithOSVersion(string osVersion, string mpiVersion)
		{
			// A null osVersion compares unequal here, so it also schedules the download.
			if (!AppDelegate.Latest_OS_Version.Equals(osVersion))
			{
				SetDownloadFileInfo(UpdateStateArgs.UpdateStateDownloadFileType.OS, AppDelegate.Latest_OS_Download_Id);
			}
			if (!AppDelegate.Latest_MPI_Version.Equals(mpiVersion))
			{
				SetDownloadFileInfo(UpdateStateArgs.UpdateStateDownloadFileType.MPI, AppDelegate.Latest_MPI_Download_Id);
			}
		}

		public void SetDownloadFileInfoWithConfigVersions(Dictionary<string, string> configVersions)
		{
			string lastConfigVersion;
			TripleDes tripleDes = new TripleDes();
			Dictionary<string, string> lastConfigVersions = new Dictionary<string, string>();
			// Last_Config_Version and each Last_Config_Versions entry are Base64 of Triple-DES
			// ciphertext; each entry decrypts to "name,version", only the first two comma fields
			// are used, and a later duplicate name overwrites an earlier one.
			lastConfigVersion = tripleDes.Decryptor(Convert.FromBase64String(MPISettingsXML.Value.TermInfo.Last_Config_Version));
			string decrypted;
			string[] parts;
			foreach (string encrypted in MPISettingsXML.Value.TermInfo.Last_Config_Versions)
			{
				decrypted = tripleDes.Decryptor(Convert.FromBase64String(encrypted));
				parts = decrypted.Split(new char[]
				{
					','
				});
				lastConfigVersions[parts[0]] = parts[1];
			}
			// Config is scheduled when the stored overall version is null or empty, differs from
			// the latest, or any stored per-config version changed.
			if (lastConfigVersion == null || lastConfigVersion.Length == 0 || !AppDelegate.Latest_Config_Version.Equals(lastConfigVersion) || IsConfigVersionChanged(lastConfigVersions, configVersions))
			{
				SetDownloadFileInfo(UpdateStateArgs.UpdateStateDownloadFileType.Config, AppDelegate.Latest_Config_Download_Id);
			}
		}

		/// <summary>
		/// Returns true only when a stored name is missing from the current map or maps to a
		/// different version; names found only in currentVersions do not count, and a null or empty
		/// map on either side gives false. Example: stored {A:1, B:2} and current {A:1, B:3} gives
		/// true.
		/// </summary>
		private bool IsConfigVersionChanged(Dictionary<string, string> lastVersions, Dictionary<string, string> currentVersions)
		{
			if (lastVersions == null || lastVersions.Count == 0)
			{
				return false;
			}
			if (currentVersions == null || currentVersions.Count == 0)
			{
				return false;
			}
			foreach (string key in lastVersions.Keys)
			{
				if (!currentVersions.ContainsKey(key))
				{
					return true;
				}
				if (currentVersions.ContainsKey(key) && !lastVersions[key].Equals(currentVersions[key]))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Returns null once the cursor is past the last slot or the slot lacks an id key;
		/// otherwise it returns the id, which is empty when no download was set for that slot.
		/// </summary>
		public string DownloadFileID()
		{
			if (IsAllDownloaded())
			{
				return null;
			}
			if (!downloadInfo[(int)downloadFileType].ContainsKey(UpdateStateArgs.DownloadFileIdKey))
			{
				return null;
			}
			return downloadInfo[(int)downloadFileType][UpdateStateArgs.DownloadFileIdKey];
		}

		/// <summary>
		/// The OS slot is vetoed by onceDayOS, MPI by onceDayMPI, and Config or any other index by
		/// onceLogin; otherwise the slot's stored flag decides.
		/// </summary>
		public bool IsDownload()
		{
			if (IsAllDownloaded())
			{
				return false;
			}
			switch (downloadFileType)
			{
			case UpdateStateArgs.UpdateStateDownloadFileType.OS:
				if (onceDayOS)
				{
					return false;
				}
				break;
			case UpdateStateArgs.UpdateStateDownloadFileType.MPI:
				if (onceDayMPI)
				{
					return false;
				}
				break;
			default:
				if (onceLogin)
				{
					return false;
				}
				break;
			}
			return downloadInfo[(int)downloadFileType].ContainsKey(UpdateStateArgs.DownloadFileIdKey) && Convert.ToBoolean(downloadInfo[(int)downloadFileType][UpdateStateArgs.DownloadFlagKey]);
		}

		public bool IsAllDownloaded()
		{
			// Casting both sides to long keeps Limit (uint.MaxValue, 4294967295) above any count,
			// so a cursor parked at Limit reads as finished.
			return (long)this.downloadFileType >= (long)this.downloadInfo.Count;
		}

		/// <summary>
		/// Advances first and tests afterward, so the current slot is never rechecked and callers
		/// must test the starting slot with IsDownload themselves. Example with three slots
		/// starting at OS: MPI is tried, then Config, then index 3 fails IsDownload and ends the
		/// loop, which parks the cursor at Limit. Once the cursor is at Limit, the method returns
		/// false at once.
		/// </summary>
		public bool SeekValidDownloadFileType()
		{
			if (downloadFileType == UpdateStateArgs.UpdateStateDownloadFileType.Limit)
			{
				return false;
			}
			ulong count = (ulong)this.downloadInfo.Count;
			while ((ulong)this.downloadFileType < count)
			{
				this.downloadFileType = this.downloadFileType + 1u;
				if (this.IsDownload())
				{
					return true;
				}
			}
			this.downloadFileType = UpdateStateArgs.UpdateStateDownloadFileType.Limit;
			return false;
		}

		/// <summary>
		/// Types past Config are ignored; a null id is stored as an empty string with its flag
		/// "False", so the slot exists but is skipped.
		/// </summary>
		private void SetDownloadFileInfo(UpdateStateArgs.UpdateStateDownloadFileType fileType, string downloadId)
		{
			bool boolValue = true;
			if (fileType > UpdateStateArgs.UpdateStateDownloadFileType.Config)
			{
				return;
			}
			if (downloadId == null)
			{
				downloadId = string.Empty;
				boolValue = false;
			}
			this.downloadInfo[(int)fileType][UpdateStateArgs.DownloadFileIdKey] = downloadId;
			this.downloadInfo[(int)fileType][UpdateStateArgs.DownloadFlagKey] = boolValue.ToString();
		}

		private uint DownloadFileCount()
		{
			return (uint)this.downloadInfo.Count;
		}

		public string UpdateFilePath()
		{
			if (IsAllUpdated())
			{
				return null;
			}
			if (!updateInfo[(int)updateFileType].ContainsKey(UpdateStateArgs.UpdateFilePathKey))
			{
				return null;
			}
			return updateInfo[(int)updateFileType][UpdateStateArgs.UpdateFilePathKey];
		}

		/// <summary>
		/// Both OS slots share onceDayOS, both MPI slots share onceDayMPI, and every config slot
		/// uses onceLogin.
		/// </summary>
		public bool IsUpdate()
		{
			if (IsAllUpdated())
			{
				return false;
			}
			switch (updateFileType)
			{
			case UpdateStateArgs.UpdateStateUpdateFileType.OSCandidate:
			case UpdateStateArgs.UpdateStateUpdateFileType.OSUpdate:
				if (onceDayOS)
				{
					return false;
				}
				break;
			case UpdateStateArgs.UpdateStateUpdateFileType.MPICandidate:
			case UpdateStateArgs.UpdateStateUpdateFileType.MPI:
				if (onceDayMPI)
				{
					return false;
				}
				break;
			default:
				if (onceLogin)
				{
					return false;
				}
				break;
			}
			return updateInfo[(int)updateFileType].ContainsKey(UpdateStateArgs.UpdateFlagKey) && Convert.ToBoolean(updateInfo[(int)updateFileType][UpdateStateArgs.UpdateFlagKey]);
		}

		/// <summary>
		/// Gives null until every download slot has been passed, then maps the update cursor to a
		/// message key and caches it in displayedText; appended config slots and Limit fall through
		/// to "UPDATE_CONFIG".
		/// </summary>
		public string DisplayText()
		{
			if (!IsAllDownloaded())
			{
				return null;
			}
			if (updateFileType >= UpdateStateArgs.UpdateStateUpdateFileType.OSCandidate && updateFileType <= UpdateStateArgs.UpdateStateUpdateFileType.OSUpdate)
			{
				displayedText = "UPDATE_OS";
			}
			else if (updateFileType >= UpdateStateArgs.UpdateStateUpdateFileType.MPICandidate && updateFileType <= UpdateStateArgs.UpdateStateUpdateFileType.MPI)
			{
				displayedText = "UPDATE_MPI";
			}
			else
			{
				displayedText = "UPDATE_CONFIG";
			}
			return displayedText;
		}

		/// <summary>
		/// Also false until downloads are finished. Candidates never reboot, OSUpdate and MPI
		/// always do, and a config slot reboots only if it is the last one and its index is above
		/// 4. Example: two config files fill indexes 4 and 5, so Count is 6 and index 5 reboots
		/// while index 4 does not; a single config file at index 4 never reboots.
		/// </summary>
		public bool IsReboot()
		{
			if (!IsAllDownloaded())
			{
				return false;
			}
			switch (updateFileType)
			{
			case UpdateStateArgs.UpdateStateUpdateFileType.OSCandidate:
			case UpdateStateArgs.UpdateStateUpdateFileType.MPICandidate:
				return false;
			case UpdateStateArgs.UpdateStateUpdateFileType.OSUpdate:
			case UpdateStateArgs.UpdateStateUpdateFileType.MPI:
				return true;
			default:
				if ((ulong)updateFileType > 4uL && (ulong)updateFileType == (ulong)updateInfo.Count - 1uL)
				{
					return true;
				}
				return false;
			}
		}

		public bool IsAllUpdated()
		{
			return (long)this.updateFileType >= (long)this.updateInfo.Count;
		}

		public bool SeekValidUpdateFileType()
		{
			if (updateFileType == UpdateStateArgs.UpdateStateUpdateFileType.Limit)
			{
				return false;
			}
			ulong count = (ulong)this.updateInfo.Count;
			while ((ulong)this.updateFileType < count)
			{
				this.updateFileType = this.updateFileType + 1u;
				if (this.IsUpdate())
				{
					return true;
				}
			}
			this.updateFileType = UpdateStateArgs.UpdateStateUpdateFileType.Limit;
			return false;
		}

		/// <summary>
		/// Lists the folder's files and classifies each one by name pattern into update slots for
		/// the given download type; the order follows Directory.GetFiles, which does not promise a
		/// sort.
		/// </summary>
		public void SetUpdateInfoWithDownloadFileType(UpdateStateArgs.UpdateStateDownloadFileType fileType, string filePath)
		{
			string[] files = Directory.GetFiles(filePath);
			string deferredConfigPath = null;
			foreach (string path in files)
			{
				string fileName = Path.GetFileName(path);
				switch (fileType)
				{
				case UpdateStateArgs.UpdateStateDownloadFileType.OS:
					if (BinaryUtil.MatchInString(fileName, "\\d\\.19\\.\\d{4}_candidate"))
					{
						SetUpdateFileInfo(UpdateStateArgs.UpdateStateUpdateFileType.OSCandidate, path);
					}
					else if (BinaryUtil.MatchInString(fileName, "\\d\\.19\\.\\d{4}_\\d{4}$"))
					{
						SetUpdateFileInfo(UpdateStateArgs.UpdateStateUpdateFileType.OSUpdate, path);
					}
					break;
				case UpdateStateArgs.UpdateStateDownloadFileType.MPI:
					// The candidate pattern is tried before the plain pattern below, which is
					// looser.
					if (BinaryUtil.MatchInString(fileName, "32.\\d{2}\\d{4}_.+_candidate*"))
					{
						SetUpdateFileInfo(UpdateStateArgs.UpdateStateUpdateFileType.MPICandidate, path);
					}
					else if (BinaryUtil.MatchInString(fileName, "32.\\d{2}\\d{4}_.+$"))
					{
						SetUpdateFileInfo(UpdateStateArgs.UpdateStateUpdateFileType.MPI, path);
					}
					break;
				// A config file matching this name is held back and appended after all other
				// config files, so it takes the last slot that IsReboot checks; if several match,
				// only the last one seen is kept. Every other config file is appended at the
				// current Count, one new slot each.
				case UpdateStateArgs.UpdateStateDownloadFileType.Config:
					if (BinaryUtil.MatchInString(fileName, "32.\\d{2}\\d{4}_.+$"))
					{
						deferredConfigPath = path;
					}
					else
					{
						SetUpdateFileInfo((UpdateStateArgs.UpdateStateUpdateFileType)this.UpdateFileCount(), path);
					}
					break;
				}
			}
			if (deferredConfigPath != null)
			{
				SetUpdateFileInfo((UpdateStateArgs.UpdateStateUpdateFileType)this.UpdateFileCount(), deferredConfigPath);
			}
		}

		/// <summary>
		/// Fixed slots below Configs are overwritten in place. For Configs and above, an index
		/// equal to Count appends a new slot, a larger index is ignored, and a smaller one
		/// overwrites. A null path becomes empty with its flag "False".
		/// </summary>
		private void SetUpdateFileInfo(UpdateStateArgs.UpdateStateUpdateFileType fileType, string path)
		{
			bool boolValue = true;
			bool isNew = false;
			if (fileType >= UpdateStateArgs.UpdateStateUpdateFileType.Configs)
			{
				ulong count = (ulong)this.updateInfo.Count;
				if ((ulong)fileType == count)
				{
					isNew = true;
				}
				else if ((ulong)fileType > count)
				{
					return;
				}
			}
			if (path == null)
			{
				path = string.Empty;
				boolValue = false;
			}
			if (isNew)
			{
				Dictionary<string, string> item = new Dictionary<string, string>
				{

					{
						UpdateStateArgs.UpdateFilePathKey,
						path
					},

					{
						UpdateStateArgs.UpdateFlagKey,
						boolValue.ToString()
					}
				};
				this.updateInfo.Add(item);
				return;
			}
			this.updateInfo[(int)fileType][UpdateStateArgs.UpdateFilePathKey] = path;
			this.updateInfo[(int)fileType][UpdateStateArgs.UpdateFlagKey] = boolValue.ToString();
		}

		private uint UpdateFileCount()
		{
			return (uint)this.updateInfo.Count;
		}

		/// <summary>
		/// True if any download slot's flag is set, regardless of the cursors or the once flags.
		/// </summary>
		public bool ExistsUpdate()
		{
			foreach (Dictionary<string, string> current in this.downloadInfo)
			{
				if (current.ContainsKey(UpdateStateArgs.DownloadFlagKey) && Convert.ToBoolean(current[UpdateStateArgs.DownloadFlagKey]))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Indexes 0, 1 and 2 in these three methods are the OS, MPI and Config download slots.
		/// </summary>
		public bool ExistsOSUpdate()
		{
			return downloadInfo[0].ContainsKey(UpdateStateArgs.DownloadFlagKey) && Convert.ToBoolean(downloadInfo[0][UpdateStateArgs.DownloadFlagKey]);
		}

		public bool ExistsMPIUpdate()
		{
			return downloadInfo[1].ContainsKey(UpdateStateArgs.DownloadFlagKey) && Convert.ToBoolean(downloadInfo[1][UpdateStateArgs.DownloadFlagKey]);
		}

		public bool ExistsConfigUpdate()
		{
			return downloadInfo[2].ContainsKey(UpdateStateArgs.DownloadFlagKey) && Convert.ToBoolean(downloadInfo[2][UpdateStateArgs.DownloadFlagKey]);
		}

		/// <summary>
		/// Resets both cursors to the first slot. The lists are built only when null, giving three
		/// download slots and the four fixed update slots, all with empty values and "False" flags.
		/// </summary>
		private void Initialize()
		{
			this.downloadFileType = UpdateStateArgs.UpdateStateDownloadFileType.OS;
			if (this.downloadInfo == null)
			{
				this.downloadInfo = new List<Dictionary<string, string>>();
				for (uint i = 0u; i <= 2u; i += 1u)
				{
					Dictionary<string, string> item = new Dictionary<string, string>
					{

						{
							UpdateStateArgs.DownloadFileIdKey,
							string.Empty
						},

						{
							UpdateStateArgs.DownloadFlagKey,
							false.ToString()
						}
					};
					this.downloadInfo.Add(item);
				}
			}
			this.updateFileType = UpdateStateArgs.UpdateStateUpdateFileType.OSCandidate;
			if (this.updateInfo == null)
			{
				this.updateInfo = new List<Dictionary<string, string>>();
				for (uint i = 0u; i < 4u; i += 1u)
				{
					Dictionary<string, string> item = new Dictionary<string, string>
					{

						{
							UpdateStateArgs.UpdateFilePathKey,
							string.Empty
						},

						{
							UpdateStateArgs.UpdateFlagKey,
							false.ToString()
						}
					};
					this.updateInfo.Add(item);
				}
			}
		}

		public void SetLastOSConfirmDateWithTerminalSerial(string terminalSerial, string confirmDate)
		{
			SetVersionConfirmDate(terminalSerial, confirmDate, MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_OS);
		}

		public void SetLastMPIConfirmDateWithTerminalSerial(string terminalSerial, string confirmDate)
		{
			SetVersionConfirmDate(terminalSerial, confirmDate, MPIConstant.DEFAULT_VERSION_CONFIRM_DATE_MPI);
		}

		/// <summary>
		/// Each stored setting is Base64 of Triple-DES ciphertext for "serial,type,date". Any entry
		/// whose text contains the serial anywhere is rebuilt, with its date replaced when the type
		/// matches. Other entries are kept unchanged, and the whole collection is re-encrypted,
		/// assigned back and saved.
		/// </summary>
		private void SetVersionConfirmDate(string terminalSerial, string confirmDate, string versionType)
		{
			StringCollection storedEntries = Settings.Default.VersionConfirmDate;
			if (storedEntries == null)
			{
				storedEntries = new StringCollection();
			}
			TripleDes tripleDes = new TripleDes();
			StringCollection plainEntries = new StringCollection();
			bool found = false;
			foreach (string encrypted in storedEntries)
			{
				string decrypted = tripleDes.Decryptor(Convert.FromBase64String(encrypted));
				if (decrypted.Contains(terminalSerial))
				{
					string[] fields = decrypted.Split(new char[]
					{
						','
					});
					string entryType = fields[1];
					string entryDate = fields[2];
					if (entryType.Equals(versionType))
					{
						entryDate = confirmDate;
						found = true;
					}
					plainEntries.Add(string.Concat(new string[]
					{
						terminalSerial,
						",",
						entryType,
						",",
						entryDate
					}));
				}
				else
				{
					plainEntries.Add(decrypted);
				}
			}
			// A serial and type with no stored entry yet gets a new entry.
			if (!found)
			{
				plainEntries.Add(string.Concat(new string[]
				{
					terminalSerial,
					",",
					versionType,
					",",
					confirmDate
				}));
			}
			storedEntries.Clear();
			foreach (string plain in plainEntries)
			{
				storedEntries.Add(Convert.ToBase64String(tripleDes.Encryptor(plain)));
			}
			Settings.Default.VersionConfirmDate = storedEntries;
			Settings.Default.Save();
		}

		/// <summary>
		/// The slash in this custom format is replaced by the current culture's date separator; the
		/// result is a four-digit year, then month and day.
		/// </summary>
		public string VersionConfirmDateWithToday()
		{
			return DateTime.Now.ToString("yyyy/MM/dd");
		}
	}
}
