/*
 * Holds terminal status in static properties, so all code in the process shares one copy without
 * creating or passing an instance. The properties store values as given with no checks, and
 * InitializeStatus returns every one of them to its empty value.
 */
using System.Resources;

using System.Windows;
using System.Windows.Threading;
using System.Timers;

using EMVCore.Common;
using EMVCore.TorvovanTerminal.TLVParser.Parser;


namespace EMVCore.TorvovanTerminal.FlowState.TerminalStatus
{
	public class TerminalStatusInfo
	{
		public enum TerminalStatusFlows : int
		{
			GetStatus,
			UpdateTerminal,
			TechnicalConformity,
			None
		}

		/// <summary>
		/// Before InitializeStatus runs, the flow reads as GetStatus, the enum's zero value, and
		/// the strings are null; InitializeStatus changes them to None and empty strings.
		/// </summary>
		private static TerminalStatusFlows _flow;
		private static uint _battery = 0;
		private static string _serial;
		private static string _MPI;
		private static string _OS;
		private static bool _isRKI = false;
		private static string _bdkIndex;
		private static bool _isExistsUpdate = false;
		private static bool _isCompleted = false;

		public static TerminalStatusFlows TerminalStatusFlow
		{
			get { return _flow; }
			set { _flow = value; }
		}

		public static uint BatteryPercent
		{
			get { return _battery; }
			set { _battery = value; }
		}

		public static string SerialNo
		{
			get { return _serial; }
			set { _serial = value; }
		}

		public static string MPIVer
		{
			get { return _MPI; }
			set { _MPI = value; }
		}

		public static string OSVer
		{
			get { return _OS; }
			set { _OS = value; }
		}

		public static bool NeedsRKI
		{
			get { return _isRKI; }
			set { _isRKI = value; }
		}

		public static string BDKIndex
		{
			get { return _bdkIndex; }
			set { _bdkIndex = value; }
		}

		public static bool ExistsUpdate
		{
			get { return _isExistsUpdate; }
			set { _isExistsUpdate = value; }
		}

		public static bool IsCompleted
		{
			get { return _isCompleted; }
			set { _isCompleted = value; }
		}

		public static void InitializeStatus()
		{
			TerminalStatusFlow = TerminalStatusFlows.None;
			BatteryPercent = 0;
			SerialNo = string.Empty;
			MPIVer = string.Empty;
			OSVer = string.Empty;
			NeedsRKI = false;
			BDKIndex = string.Empty;
			ExistsUpdate = false;
			IsCompleted = false;
		}
	}
}
