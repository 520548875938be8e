/*
 * Connects .NET delegates to the COM connection-point events of a wrapped object. The constructor
 * only stores the object as an IConnectionPointContainer; the first add_ call runs Init, which
 * looks up the connection point for the event interface and creates the helper list. Each add_
 * method creates its own sink helper, advises it on that shared connection point, and stores the
 * returned cookie and the one delegate on the helper before listing it. Each remove_ method finds
 * the first helper holding an equal delegate, unadvises it by cookie, and after the last one
 * releases the connection point and resets both fields to null. All add and remove calls lock on
 * the instance.
 */
using System;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Collections;
using System.Threading;

namespace torbeLix
{
	#region _DpCATWebConnectorActiveXEvents_EventProvider

	[ClassInterface(ClassInterfaceType.None)]
	internal sealed partial class _DpCATWebConnectorActiveXEvents_EventProvider : _DpCATWebConnectorActiveXEvents_Event, IDisposable
	{
		/// <summary>
		/// Only casts and stores the container; the cast throws InvalidCastException when obj does
		/// not implement IConnectionPointContainer, and no connection point is looked up until the
		/// first handler is added.
		/// </summary>
		public _DpCATWebConnectorActiveXEvents_EventProvider(Object obj)
		{
			m_ConnectionPointContainer = (IConnectionPointContainer) obj;
		}

		/// <summary>
		/// Called lazily under the instance lock by every add_ method whenever m_ConnectionPoint is
		/// null, so it runs on the first subscription and again after the last handler has been
		/// removed.
		/// </summary>
		private void Init()
		{
			IConnectionPoint tmpConnectionPoint = null;
			// IID of the outgoing event interface, given as a 16-byte array in the layout the
			// Guid(byte[]) constructor expects.
			Guid IID__DpCATWebConnectorActiveXEvents = new System.Guid(new byte[] {0x7c, 0x58, 0x55, 0x99, 0x34, 0x54, 0x27, 0x4d, 0xa8, 0x4b, 0x1f, 0xb0, 0xc2, 0xdf, 0xdd, 0xd4});
			// FindConnectionPoint returns a failing HRESULT as an exception when the object has no
			// such connection point, in which case m_ConnectionPoint stays null and the list is
			// not created.
			m_ConnectionPointContainer.FindConnectionPoint(ref IID__DpCATWebConnectorActiveXEvents, out tmpConnectionPoint);
			m_ConnectionPoint = tmpConnectionPoint;

			// A fresh list replaces the null left behind by the last removal, so helpers from an
			// earlier round never carry over.
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// Disposing does not unadvise listed helpers by itself; subscriptions are dropped only
		/// through the remove_ methods.
		/// </summary>
		public void Dispose()
		{
			// Invoking Object.Finalize through reflection dispatches virtually, so it runs this
			// instance's finalizer override, if any, on the calling thread.
			typeof(object).GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
			// Stops the garbage collector from running that finalizer a second time after Dispose
			// has already run it.
			GC.SuppressFinalize(this);
		}

		/// <summary>
		/// Subscribes one OnConnected handler; adding the same delegate twice advises two helpers
		/// with two cookies, and both will be called.
		/// </summary>
		public void add_OnConnected(_DpCATWebConnectorActiveXEvents_OnConnectedEventHandler eventSink)
		{
			_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
			int dwCookie = 0;
			bool lockTaken = false;

			try
			{
				// The ref lockTaken overload lets the finally block release the monitor only when
				// it was actually acquired, even if Enter itself is interrupted.
				Monitor.Enter(this, ref lockTaken);
				// Checking the connection point rather than the list keeps the two in step, since
				// Init sets both and removal clears both together.
				if (null == m_ConnectionPoint) Init();
				// One helper per subscription, so each delegate owns its own advise cookie and can
				// be unadvised alone.
				EventSinkHelper = new _DpCATWebConnectorActiveXEvents_SinkHelper();
				// Advise
				m_ConnectionPoint.Advise(EventSinkHelper, out dwCookie);
				// The cookie is kept so the matching remove_ call can pass it to Unadvise; if
				// Advise throws, the helper is never listed and the lock is still released.
				EventSinkHelper.m_dwCookie = dwCookie;
				EventSinkHelper.m_OnConnectedDelegate = eventSink;

				// Bookkeeping...
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
			finally
			{
				// Exits only if this call took the lock, which the finally guarantees on both
				// normal return and exceptions from Init or Advise.
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Does nothing when no handler was ever added or all were already removed, because the
		/// list is null then.
		/// </summary>
		public void remove_OnConnected(_DpCATWebConnectorActiveXEvents_OnConnectedEventHandler eventSink)
		{
			bool lockTaken = false;
			try
			{
				Monitor.Enter(this, ref lockTaken);
				// Null here means the connection point is also null, so no Unadvise can be
				// attempted on a released object.
				if (null != m_aEventSinkHelpers)
				{
					// Find the helper for this sink and drop the connection
					int i = 0;
					// Read once before the loop; after RemoveAt it is stale, which is why the loop
					// breaks right after a removal.
					int count = m_aEventSinkHelpers.Count;
					_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
					while (i < count)
					{
						EventSinkHelper = (_DpCATWebConnectorActiveXEvents_SinkHelper)m_aEventSinkHelpers[i];
						// Helpers made for other events hold null here and are skipped;
						// Delegate.Equals compares target and method, so a new delegate built for
						// the same method and object still matches.
						if ((null != EventSinkHelper.m_OnConnectedDelegate) && (EventSinkHelper.m_OnConnectedDelegate.Equals(eventSink)))
						{
							// remove this sink from the list
							m_aEventSinkHelpers.RemoveAt(i);

							// Unadvise this sink
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

							// free the connection point if this is the last sink
							if (1 == count)
							{
								// Because count was read before RemoveAt, 1 means the list is now
								// empty: with one OnConnected and one OnError handler, removing
								// OnConnected sees count 2 and keeps the connection, then removing
								// OnError sees 1 and releases it.
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}

							// Only the first matching helper is removed per call, so a delegate
							// added twice needs two remove calls.
							break;
						}
						i++;
					} // while (i < count)
				} // if (null != m_aEventSinkHelpers)
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Same advise pattern as add_OnConnected, but stores the delegate in the helper's
		/// OnDisConnected field, which is what remove_OnDisConnected matches on.
		/// </summary>
		public void add_OnDisConnected(_DpCATWebConnectorActiveXEvents_OnDisConnectedEventHandler eventSink)
		{
			_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
			int dwCookie = 0;
			bool lockTaken = false;

			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null == m_ConnectionPoint) Init();
				EventSinkHelper = new _DpCATWebConnectorActiveXEvents_SinkHelper();
				// Advise
				m_ConnectionPoint.Advise(EventSinkHelper, out dwCookie);
				EventSinkHelper.m_dwCookie = dwCookie;
				EventSinkHelper.m_OnDisConnectedDelegate = eventSink;

				// Bookkeeping...
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Matches only helpers whose OnDisConnected field is set, so removing a delegate that was
		/// added for another event leaves that subscription alone.
		/// </summary>
		public void remove_OnDisConnected(_DpCATWebConnectorActiveXEvents_OnDisConnectedEventHandler eventSink)
		{
			bool lockTaken = false;
			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null != m_aEventSinkHelpers)
				{
					// Find the helper for this sink and drop the connection
					int i = 0;
					int count = m_aEventSinkHelpers.Count;
					_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
					while (i < count)
					{
						EventSinkHelper = (_DpCATWebConnectorActiveXEvents_SinkHelper)m_aEventSinkHelpers[i];
						if ((null != EventSinkHelper.m_OnDisConnectedDelegate) && (EventSinkHelper.m_OnDisConnectedDelegate.Equals(eventSink)))
						{
							// remove this sink from the list
							m_aEventSinkHelpers.RemoveAt(i);

							// Unadvise this sink
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

							// free the connection point if this is the last sink
							if (1 == count)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}

							break;
						}
						i++;
					} // while (i < count)
				} // if (null != m_aEventSinkHelpers)
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnSuccess handler on the same shared connection point and helper list as
		/// the other events.
		/// </summary>
		public void add_OnSuccess(_DpCATWebConnectorActiveXEvents_OnSuccessEventHandler eventSink)
		{
			_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
			int dwCookie = 0;
			bool lockTaken = false;

			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null == m_ConnectionPoint) Init();
				EventSinkHelper = new _DpCATWebConnectorActiveXEvents_SinkHelper();
				// Advise
				m_ConnectionPoint.Advise(EventSinkHelper, out dwCookie);
				EventSinkHelper.m_dwCookie = dwCookie;
				EventSinkHelper.m_OnSuccessDelegate = eventSink;

				// Bookkeeping...
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// When no helper holds an equal OnSuccess delegate, the loop runs to the end and nothing
		/// changes.
		/// </summary>
		public void remove_OnSuccess(_DpCATWebConnectorActiveXEvents_OnSuccessEventHandler eventSink)
		{
			bool lockTaken = false;
			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null != m_aEventSinkHelpers)
				{
					// Find the helper for this sink and drop the connection
					int i = 0;
					int count = m_aEventSinkHelpers.Count;
					_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
					while (i < count)
					{
						EventSinkHelper = (_DpCATWebConnectorActiveXEvents_SinkHelper)m_aEventSinkHelpers[i];
						if ((null != EventSinkHelper.m_OnSuccessDelegate) && (EventSinkHelper.m_OnSuccessDelegate.Equals(eventSink)))
						{
							// remove this sink from the list
							m_aEventSinkHelpers.RemoveAt(i);

							// Unadvise this sink
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

							// free the connection point if this is the last sink
							if (1 == count)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}

							break;
						}
						i++;
					} // while (i < count)
				} // if (null != m_aEventSinkHelpers)
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnError handler; its helper is advised before its delegate field is set,
		/// all inside the lock.
		/// </summary>
		public void add_OnError(_DpCATWebConnectorActiveXEvents_OnErrorEventHandler eventSink)
		{
			_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
			int dwCookie = 0;
			bool lockTaken = false;

			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null == m_ConnectionPoint) Init();
				EventSinkHelper = new _DpCATWebConnectorActiveXEvents_SinkHelper();
				// Advise
				m_ConnectionPoint.Advise(EventSinkHelper, out dwCookie);
				EventSinkHelper.m_dwCookie = dwCookie;
				EventSinkHelper.m_OnErrorDelegate = eventSink;

				// Bookkeeping...
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Releasing the connection point here also affects the other event kinds, since all of
		/// them share it and the list.
		/// </summary>
		public void remove_OnError(_DpCATWebConnectorActiveXEvents_OnErrorEventHandler eventSink)
		{
			bool lockTaken = false;
			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null != m_aEventSinkHelpers)
				{
					// Find the helper for this sink and drop the connection
					int i = 0;
					int count = m_aEventSinkHelpers.Count;
					_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
					while (i < count)
					{
						EventSinkHelper = (_DpCATWebConnectorActiveXEvents_SinkHelper)m_aEventSinkHelpers[i];
						if ((null != EventSinkHelper.m_OnErrorDelegate) && (EventSinkHelper.m_OnErrorDelegate.Equals(eventSink)))
						{
							// remove this sink from the list
							m_aEventSinkHelpers.RemoveAt(i);

							// Unadvise this sink
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

							// free the connection point if this is the last sink
							if (1 == count)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}

							break;
						}
						i++;
					} // while (i < count)
				} // if (null != m_aEventSinkHelpers)
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes an OnMessage handler; if this is the first handler of any kind, Init runs
		/// first.
		/// </summary>
		public void add_OnMessage(_DpCATWebConnectorActiveXEvents_OnMessageEventHandler eventSink)
		{
			_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
			int dwCookie = 0;
			bool lockTaken = false;

			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null == m_ConnectionPoint) Init();
				EventSinkHelper = new _DpCATWebConnectorActiveXEvents_SinkHelper();
				// Advise
				m_ConnectionPoint.Advise(EventSinkHelper, out dwCookie);
				EventSinkHelper.m_dwCookie = dwCookie;
				EventSinkHelper.m_OnMessageDelegate = eventSink;

				// Bookkeeping...
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Removes one OnMessage subscription by delegate equality and cookie, freeing the
		/// connection point when it was the only helper left.
		/// </summary>
		public void remove_OnMessage(_DpCATWebConnectorActiveXEvents_OnMessageEventHandler eventSink)
		{
			bool lockTaken = false;
			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null != m_aEventSinkHelpers)
				{
					// Find the helper for this sink and drop the connection
					int i = 0;
					int count = m_aEventSinkHelpers.Count;
					_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
					while (i < count)
					{
						EventSinkHelper = (_DpCATWebConnectorActiveXEvents_SinkHelper)m_aEventSinkHelpers[i];
						if ((null != EventSinkHelper.m_OnMessageDelegate) && (EventSinkHelper.m_OnMessageDelegate.Equals(eventSink)))
						{
							// remove this sink from the list
							m_aEventSinkHelpers.RemoveAt(i);

							// Unadvise this sink
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

							// free the connection point if this is the last sink
							if (1 == count)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}

							break;
						}
						i++;
					} // while (i < count)
				} // if (null != m_aEventSinkHelpers)
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Subscribes a ReadyStateChange handler using the same per-handler helper and cookie
		/// scheme.
		/// </summary>
		public void add_ReadyStateChange(_DpCATWebConnectorActiveXEvents_ReadyStateChangeEventHandler eventSink)
		{
			_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
			int dwCookie = 0;
			bool lockTaken = false;

			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null == m_ConnectionPoint) Init();
				EventSinkHelper = new _DpCATWebConnectorActiveXEvents_SinkHelper();
				// Advise
				m_ConnectionPoint.Advise(EventSinkHelper, out dwCookie);
				EventSinkHelper.m_dwCookie = dwCookie;
				EventSinkHelper.m_ReadyStateChangeDelegate = eventSink;

				// Bookkeeping...
				m_aEventSinkHelpers.Add(EventSinkHelper);
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Last of the remove methods; it clears both shared fields under the same rule, when the
		/// removed helper was the only one in the list.
		/// </summary>
		public void remove_ReadyStateChange(_DpCATWebConnectorActiveXEvents_ReadyStateChangeEventHandler eventSink)
		{
			bool lockTaken = false;
			try
			{
				Monitor.Enter(this, ref lockTaken);
				if (null != m_aEventSinkHelpers)
				{
					// Find the helper for this sink and drop the connection
					int i = 0;
					int count = m_aEventSinkHelpers.Count;
					_DpCATWebConnectorActiveXEvents_SinkHelper EventSinkHelper;
					while (i < count)
					{
						EventSinkHelper = (_DpCATWebConnectorActiveXEvents_SinkHelper)m_aEventSinkHelpers[i];
						if ((null != EventSinkHelper.m_ReadyStateChangeDelegate) && (EventSinkHelper.m_ReadyStateChangeDelegate.Equals(eventSink)))
						{
							// remove this sink from the list
							m_aEventSinkHelpers.RemoveAt(i);

							// Unadvise this sink
							m_ConnectionPoint.Unadvise(EventSinkHelper.m_dwCookie);

							// free the connection point if this is the last sink
							if (1 == count)
							{
								Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}

							break;
						}
						i++;
					} // while (i < count)
				} // if (null != m_aEventSinkHelpers)
			}
			finally
			{
				if (lockTaken) Monitor.Exit(this);
			}
		}

		/// <summary>
		/// One helper per add_ call, across all event kinds; null before the first subscription and
		/// after the last removal.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers = null;
		/// <summary>
		/// Shared by every event kind; set by Init and released with Marshal.ReleaseComObject when
		/// the list empties.
		/// </summary>
		private IConnectionPoint m_ConnectionPoint = null;
		/// <summary>
		/// Set once by the constructor and never cleared, so Init can look up the connection point
		/// again after a release.
		/// </summary>
		private IConnectionPointContainer m_ConnectionPointContainer = null;
	}
	#endregion
}
