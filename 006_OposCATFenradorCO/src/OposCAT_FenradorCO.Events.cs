/*
 * Receives events raised by a COM object through the IDispatch event interface below and relays
 * each one to a managed delegate. The sink helper implements every interface method by checking
 * the matching delegate field and calling it when set, so an event with no handler is dropped. Ref
 * parameters are passed straight through, so a handler's changes flow back to the raiser.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Security;

namespace OposCAT_FenradorCO
{
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable)]
	[InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	[Guid("CCB90053-B81E-11D2-AB74-0040054C3719")]
	public interface _IOPOSCATEvents
	{
		/// <summary>
		/// Dispatch IDs 2 through 6 are how the COM caller identifies each event, so they must stay
		/// fixed, whatever the method names are.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(2)]
		void DirectIOEvent([In] int EventNumber, [In, Out] ref int pData, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pString);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(3)]
		void ErrorEvent([In] int ResponseCodeInt, [In] int Reserved1, [In] int Reserved2, [In, Out] ref int pErrorResponse);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(4)]
		void OutputCompleteEvent([In] int OutputID);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(5)]
		void StatusUpdateEvent([In] int Data);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		[DispId(6)]
		void ContinueEvent([In] int OutputID);
	}

	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed partial class _IOPOSCATEvents_SinkHelper : _IOPOSCATEvents
	{
		public void DirectIOEvent(int EventNumber, ref int pData, ref string pString)
		{
			// When no delegate is set, the event is ignored and pData and pString keep the values
			// the caller passed.
			if (m_DirectIOEventDelegate != null)
			{
				m_DirectIOEventDelegate(EventNumber, ref pData, ref pString);
			}
		}

		public void ErrorEvent(int ResponseCodeInt, int Reserved1, int Reserved2, ref int pErrorResponse)
		{
			if (m_ErrorEventDelegate != null)
			{
				// A handler may write pErrorResponse, which goes back by reference to the raiser.
				m_ErrorEventDelegate(ResponseCodeInt, Reserved1, Reserved2, ref pErrorResponse);
			}
		}

		public void OutputCompleteEvent(int OutputID)
		{
			if (m_OutputCompleteEventDelegate != null)
			{
				m_OutputCompleteEventDelegate(OutputID);
			}
		}

		public void StatusUpdateEvent(int Data)
		{
			if (m_StatusUpdateEventDelegate != null)
			{
				m_StatusUpdateEventDelegate(Data);
			}
		}

		public void ContinueEvent(int OutputID)
		{
			if (m_ContinueEventDelegate != null)
			{
				m_ContinueEventDelegate(OutputID);
			}
		}

		internal _IOPOSCATEvents_SinkHelper()
		{
			// Starts with a zero cookie and no handlers, so every event does nothing until a
			// delegate is assigned.
			m_dwCookie = 0;
			m_DirectIOEventDelegate = null;
			m_ErrorEventDelegate = null;
			m_OutputCompleteEventDelegate = null;
			m_StatusUpdateEventDelegate = null;
			m_ContinueEventDelegate = null;
		}
	}
}
