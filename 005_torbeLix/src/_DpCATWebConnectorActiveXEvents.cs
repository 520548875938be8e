using System;
using System.Runtime.InteropServices;

namespace torbeLix
{
	/// <summary>
	/// Source interface of the pCAT web connector control. Its IID is the one the event provider
	/// looks up as the connection point.
	/// </summary>
	[ComImport, Guid("9955587C-5434-4D27-A84B-1FB0C2DFDDD4"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden)]
	public interface _DpCATWebConnectorActiveXEvents
	{
		[DispId(1)]
		void OnConnected();
		[DispId(2)]
		void OnDisConnected();
		[DispId(3)]
		void OnSuccess([In, MarshalAs(UnmanagedType.BStr)] string method);
		[DispId(4)]
		void OnError([In, MarshalAs(UnmanagedType.BStr)] string errorcd, [In, MarshalAs(UnmanagedType.BStr)] string message, [In, MarshalAs(UnmanagedType.BStr)] string method);
		[DispId(5)]
		void OnMessage([In, MarshalAs(UnmanagedType.BStr)] string statuscd, [In, MarshalAs(UnmanagedType.BStr)] string message);
		[DispId(-609)]
		void ReadyStateChange();
	}

	public delegate void _DpCATWebConnectorActiveXEvents_OnConnectedEventHandler();
	public delegate void _DpCATWebConnectorActiveXEvents_OnDisConnectedEventHandler();
	public delegate void _DpCATWebConnectorActiveXEvents_OnSuccessEventHandler([In, MarshalAs(UnmanagedType.BStr)] string method);
	public delegate void _DpCATWebConnectorActiveXEvents_OnErrorEventHandler([In, MarshalAs(UnmanagedType.BStr)] string errorcd, [In, MarshalAs(UnmanagedType.BStr)] string message, [In, MarshalAs(UnmanagedType.BStr)] string method);
	public delegate void _DpCATWebConnectorActiveXEvents_OnMessageEventHandler([In, MarshalAs(UnmanagedType.BStr)] string statuscd, [In, MarshalAs(UnmanagedType.BStr)] string message);
	public delegate void _DpCATWebConnectorActiveXEvents_ReadyStateChangeEventHandler();

	/// <summary>
	/// .NET view of the source interface: one event per callback, served by the event provider.
	/// </summary>
	[ComEventInterface(typeof(_DpCATWebConnectorActiveXEvents), typeof(_DpCATWebConnectorActiveXEvents_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden)]
	public interface _DpCATWebConnectorActiveXEvents_Event
	{
		event _DpCATWebConnectorActiveXEvents_OnConnectedEventHandler OnConnected;
		event _DpCATWebConnectorActiveXEvents_OnDisConnectedEventHandler OnDisConnected;
		event _DpCATWebConnectorActiveXEvents_OnSuccessEventHandler OnSuccess;
		event _DpCATWebConnectorActiveXEvents_OnErrorEventHandler OnError;
		event _DpCATWebConnectorActiveXEvents_OnMessageEventHandler OnMessage;
		event _DpCATWebConnectorActiveXEvents_ReadyStateChangeEventHandler ReadyStateChange;
	}

	/// <summary>
	/// One sink per added handler; only the delegate slot of that handler's event is set.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
	public sealed class _DpCATWebConnectorActiveXEvents_SinkHelper : _DpCATWebConnectorActiveXEvents
	{
		public _DpCATWebConnectorActiveXEvents_OnConnectedEventHandler m_OnConnectedDelegate;
		public _DpCATWebConnectorActiveXEvents_OnDisConnectedEventHandler m_OnDisConnectedDelegate;
		public _DpCATWebConnectorActiveXEvents_OnSuccessEventHandler m_OnSuccessDelegate;
		public _DpCATWebConnectorActiveXEvents_OnErrorEventHandler m_OnErrorDelegate;
		public _DpCATWebConnectorActiveXEvents_OnMessageEventHandler m_OnMessageDelegate;
		public _DpCATWebConnectorActiveXEvents_ReadyStateChangeEventHandler m_ReadyStateChangeDelegate;
		public int m_dwCookie;

		public void OnConnected() {
			if (m_OnConnectedDelegate != null) {
				m_OnConnectedDelegate();
				return;
			}
		}
		public void OnDisConnected() {
			if (m_OnDisConnectedDelegate != null) {
				m_OnDisConnectedDelegate();
				return;
			}
		}
		public void OnSuccess(string method) {
			if (m_OnSuccessDelegate != null) {
				m_OnSuccessDelegate(method);
				return;
			}
		}
		public void OnError(string errorcd, string message, string method) {
			if (m_OnErrorDelegate != null) {
				m_OnErrorDelegate(errorcd, message, method);
				return;
			}
		}
		public void OnMessage(string statuscd, string message) {
			if (m_OnMessageDelegate != null) {
				m_OnMessageDelegate(statuscd, message);
				return;
			}
		}
		public void ReadyStateChange() {
			if (m_ReadyStateChangeDelegate != null) {
				m_ReadyStateChangeDelegate();
				return;
			}
		}

		internal _DpCATWebConnectorActiveXEvents_SinkHelper() {
			m_dwCookie = 0;
			m_OnConnectedDelegate = null;
			m_OnDisConnectedDelegate = null;
			m_OnSuccessDelegate = null;
			m_OnErrorDelegate = null;
			m_OnMessageDelegate = null;
			m_ReadyStateChangeDelegate = null;
		}
	}

	/// <summary>
	/// C# cannot let add_/remove_ methods implement interface events, so each event of the _Event
	/// interface is implemented here and forwards to the provider's add_/remove_ methods.
	/// </summary>
	internal sealed partial class _DpCATWebConnectorActiveXEvents_EventProvider
	{
		event _DpCATWebConnectorActiveXEvents_OnConnectedEventHandler _DpCATWebConnectorActiveXEvents_Event.OnConnected { add { add_OnConnected(value); } remove { remove_OnConnected(value); } }
		event _DpCATWebConnectorActiveXEvents_OnDisConnectedEventHandler _DpCATWebConnectorActiveXEvents_Event.OnDisConnected { add { add_OnDisConnected(value); } remove { remove_OnDisConnected(value); } }
		event _DpCATWebConnectorActiveXEvents_OnSuccessEventHandler _DpCATWebConnectorActiveXEvents_Event.OnSuccess { add { add_OnSuccess(value); } remove { remove_OnSuccess(value); } }
		event _DpCATWebConnectorActiveXEvents_OnErrorEventHandler _DpCATWebConnectorActiveXEvents_Event.OnError { add { add_OnError(value); } remove { remove_OnError(value); } }
		event _DpCATWebConnectorActiveXEvents_OnMessageEventHandler _DpCATWebConnectorActiveXEvents_Event.OnMessage { add { add_OnMessage(value); } remove { remove_OnMessage(value); } }
		event _DpCATWebConnectorActiveXEvents_ReadyStateChangeEventHandler _DpCATWebConnectorActiveXEvents_Event.ReadyStateChange { add { add_ReadyStateChange(value); } remove { remove_ReadyStateChange(value); } }
	}
}
