/*
 * Bridges a COM connection point to .NET event subscriptions for five event kinds: DirectIO,
 * Error, OutputComplete, StatusUpdate and Continue. The constructor keeps the container object,
 * and the first add_ call looks up the connection point through Init and creates the sink list.
 * Each add_ call advises a new sink helper that holds one delegate and its cookie. Each remove_
 * call unadvises the first helper whose delegate of that kind equals the handler. When the last
 * helper goes, the connection point is released and both fields return to null, so a later add_
 * call starts over with Init. Every add_ and remove_ method locks on the instance, so they run one
 * at a time.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
namespace OposCAT_SO
{
    internal sealed partial class _IOPOSCATEvents_EventProvider : _IOPOSCATEvents_Event, System.IDisposable
    {
        // Member variables
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per subscription, shared by all five event kinds. It is null before the
        /// first add and after the last remove, and each entry keeps the cookie needed to Unadvise
        /// it.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means Init has not run yet or the connection point was released; every add_ method
        /// tests it to decide whether to call Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        // Implementation
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint;
            System.Guid tmpGUID;
            // Interface identifier passed by ref to FindConnectionPoint, which uses it to choose
            // the connection point to return.
            tmpGUID = new System.Guid(new byte[] { 0x53, 0x0, 0xb9, 0xcc, 0x1e, 0xb8, 0xd2, 0x11, 0xab, 0x74, 0x0, 0x40, 0x5, 0x4c, 0x37, 0x19 });
            // A failing HRESULT from the container surfaces as an exception, so m_ConnectionPoint
            // stays null and the next add_ call tries Init again.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpGUID, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            // Each Init builds a new empty list, so helpers advised before a release never mix
            // with later ones.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        /// <summary>
        /// Subscribes one DirectIO handler by advising its own new sink helper. Adding the same
        /// handler twice creates two helpers and two connections, and each needs its own remove
        /// call.
        /// </summary>
        public void add_DirectIOEvent(_IOPOSCATEvents_DirectIOEventEventHandler value)
        {
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            int dwCookie = default;
            bool lockTaken = false;
            try
            {
                // The lockTaken overload lets the finally block exit the monitor only if Enter
                // actually acquired it.
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (m_ConnectionPoint == null)
                {
                    // Runs on the first subscription, and again after the last subscription was
                    // removed.
                    Init();
                }
                tmpSinkHelper = new _IOPOSCATEvents_SinkHelper();
                // Advise runs before the helper is stored. If it throws, the list is unchanged and
                // finally still releases the lock.
                m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
                // The cookie lets the matching remove call Unadvise exactly this connection.
                tmpSinkHelper.m_dwCookie = dwCookie;
                tmpSinkHelper.m_DirectIOEventDelegate = value;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Unsubscribes one DirectIO handler. It does nothing when the list is null or when no
        /// helper holds an equal delegate. Helpers for other kinds have a null DirectIO delegate
        /// and are skipped.
        /// </summary>
        public void remove_DirectIOEvent(_IOPOSCATEvents_DirectIOEventEventHandler value)
        {
            int iEventSinkHelper;
            int nEventSinkHelpers;
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            try
            {
                System.Threading.Monitor.Enter(this);
                if (!(m_aEventSinkHelpers == null))
                {
                    // The count is read before any removal. The loop breaks right after RemoveAt,
                    // so the stale bound is never used after the list shifts.
                    nEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (iEventSinkHelper = 0; iEventSinkHelper < nEventSinkHelpers; iEventSinkHelper++)
                    {
                        tmpSinkHelper = (_IOPOSCATEvents_SinkHelper)m_aEventSinkHelpers[iEventSinkHelper];
                        // Delegate equality compares target and method, so a new delegate built
                        // from the same method on the same object still matches.
                        if (!(tmpSinkHelper.m_DirectIOEventDelegate == null) && tmpSinkHelper.m_DirectIOEventDelegate.Equals(value) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            // nEventSinkHelpers is the count before removal, so 1 means the list
                            // is now empty. Example: two handlers are added; the first remove sees
                            // 2 and keeps the connection point, the second sees 1 and releases it.
                            if (nEventSinkHelpers == 1)
                            {
                                // Releases the connection point wrapper. Setting both fields to
                                // null makes the next add_ call run Init, which queries the
                                // container kept by the constructor again.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_DirectIOEvent, but fills m_ErrorEventDelegate. The helper shares the
        /// list and connection point with the other kinds.
        /// </summary>
        public void add_ErrorEvent(_IOPOSCATEvents_ErrorEventEventHandler value)
        {
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            int dwCookie = default;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                tmpSinkHelper = new _IOPOSCATEvents_SinkHelper();
                m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
                tmpSinkHelper.m_dwCookie = dwCookie;
                tmpSinkHelper.m_ErrorEventDelegate = value;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Matches only on m_ErrorEventDelegate. The release on the last helper counts the whole
        /// list, so a remaining subscription of any kind keeps the connection point alive.
        /// </summary>
        public void remove_ErrorEvent(_IOPOSCATEvents_ErrorEventEventHandler value)
        {
            int iEventSinkHelper;
            int nEventSinkHelpers;
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            try
            {
                System.Threading.Monitor.Enter(this);
                if (!(m_aEventSinkHelpers == null))
                {
                    nEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (iEventSinkHelper = 0; iEventSinkHelper < nEventSinkHelpers; iEventSinkHelper++)
                    {
                        tmpSinkHelper = (_IOPOSCATEvents_SinkHelper)m_aEventSinkHelpers[iEventSinkHelper];
                        // A helper made by another add_ method has a null Error delegate, so the
                        // null check skips it without calling Equals.
                        if (!(tmpSinkHelper.m_ErrorEventDelegate == null) && tmpSinkHelper.m_ErrorEventDelegate.Equals(value) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (nEventSinkHelpers == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes an OutputComplete handler with its own helper and cookie, and calls Init
        /// first if no connection point is held.
        /// </summary>
        public void add_OutputCompleteEvent(_IOPOSCATEvents_OutputCompleteEventEventHandler value)
        {
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            int dwCookie = default;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                tmpSinkHelper = new _IOPOSCATEvents_SinkHelper();
                m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
                tmpSinkHelper.m_dwCookie = dwCookie;
                tmpSinkHelper.m_OutputCompleteEventDelegate = value;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes the first helper whose OutputComplete delegate equals the handler. The count and
        /// release rules are the same as in the other remove_ methods.
        /// </summary>
        public void remove_OutputCompleteEvent(_IOPOSCATEvents_OutputCompleteEventEventHandler value)
        {
            int iEventSinkHelper;
            int nEventSinkHelpers;
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            try
            {
                System.Threading.Monitor.Enter(this);
                if (!(m_aEventSinkHelpers == null))
                {
                    nEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (iEventSinkHelper = 0; iEventSinkHelper < nEventSinkHelpers; iEventSinkHelper++)
                    {
                        tmpSinkHelper = (_IOPOSCATEvents_SinkHelper)m_aEventSinkHelpers[iEventSinkHelper];
                        if (!(tmpSinkHelper.m_OutputCompleteEventDelegate == null) && tmpSinkHelper.m_OutputCompleteEventDelegate.Equals(value) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (nEventSinkHelpers == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a StatusUpdate handler. A failed Advise leaves the list unchanged.
        /// </summary>
        public void add_StatusUpdateEvent(_IOPOSCATEvents_StatusUpdateEventEventHandler value)
        {
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            int dwCookie = default;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                tmpSinkHelper = new _IOPOSCATEvents_SinkHelper();
                m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
                tmpSinkHelper.m_dwCookie = dwCookie;
                tmpSinkHelper.m_StatusUpdateEventDelegate = value;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes one StatusUpdate subscription. Calling it for a handler that was never added, or
        /// after everything was removed, changes nothing.
        /// </summary>
        public void remove_StatusUpdateEvent(_IOPOSCATEvents_StatusUpdateEventEventHandler value)
        {
            int iEventSinkHelper;
            int nEventSinkHelpers;
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            try
            {
                System.Threading.Monitor.Enter(this);
                if (!(m_aEventSinkHelpers == null))
                {
                    nEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (iEventSinkHelper = 0; iEventSinkHelper < nEventSinkHelpers; iEventSinkHelper++)
                    {
                        tmpSinkHelper = (_IOPOSCATEvents_SinkHelper)m_aEventSinkHelpers[iEventSinkHelper];
                        if (!(tmpSinkHelper.m_StatusUpdateEventDelegate == null) && tmpSinkHelper.m_StatusUpdateEventDelegate.Equals(value) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (nEventSinkHelpers == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Subscribes a Continue handler by advising a new helper and storing its cookie.
        /// </summary>
        public void add_ContinueEvent(_IOPOSCATEvents_ContinueEventEventHandler value)
        {
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            int dwCookie = default;
            bool lockTaken = false;
            try
            {
                System.Threading.Monitor.Enter(this, ref lockTaken);
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                tmpSinkHelper = new _IOPOSCATEvents_SinkHelper();
                m_ConnectionPoint.Advise(tmpSinkHelper, out dwCookie);
                tmpSinkHelper.m_dwCookie = dwCookie;
                tmpSinkHelper.m_ContinueEventDelegate = value;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                if (lockTaken)
                {
                    System.Threading.Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Removes one Continue subscription. If it was the only helper of any kind, the connection
        /// point is released as well.
        /// </summary>
        public void remove_ContinueEvent(_IOPOSCATEvents_ContinueEventEventHandler value)
        {
            int iEventSinkHelper;
            int nEventSinkHelpers;
            _IOPOSCATEvents_SinkHelper tmpSinkHelper;
            try
            {
                System.Threading.Monitor.Enter(this);
                if (!(m_aEventSinkHelpers == null))
                {
                    nEventSinkHelpers = m_aEventSinkHelpers.Count;
                    for (iEventSinkHelper = 0; iEventSinkHelper < nEventSinkHelpers; iEventSinkHelper++)
                    {
                        tmpSinkHelper = (_IOPOSCATEvents_SinkHelper)m_aEventSinkHelpers[iEventSinkHelper];
                        if (!(tmpSinkHelper.m_ContinueEventDelegate == null) && tmpSinkHelper.m_ContinueEventDelegate.Equals(value) == true)
                        {
                            m_aEventSinkHelpers.RemoveAt(iEventSinkHelper);
                            m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                            if (nEventSinkHelpers == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only stores the container; no Advise or FindConnectionPoint happens until the first add_
        /// call. The cast throws InvalidCastException if the object does not support
        /// IConnectionPointContainer.
        /// </summary>
        public _IOPOSCATEvents_EventProvider(object ContainerObject)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)ContainerObject;
        }

        /// <summary>
        /// Looks up Finalize as declared on object and invokes it on this instance by reflection.
        /// Reflection invokes a virtual method through the override, so a finalizer of this type
        /// runs here. SuppressFinalize then stops the GC from running it again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
