/*
 * Bridges COM connection-point events to managed delegates for ProcessStart, SetProgress and
 * ProcessStop. The constructor only stores the source as an IConnectionPointContainer, and the
 * first add_ call runs Init to find the connection point and create the sink list. Each add_
 * advises a new _ICSEvents_SinkHelper per handler and keeps its cookie. Each remove_ unadvises the
 * first helper holding an equal delegate, and once the last helper is gone it releases the
 * connection point. All six accessors lock on this instance, so subscription changes from several
 * threads run one at a time.
 */
namespace CSCOMOBJECTLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    
    internal sealed partial class _ICSEvents_EventProvider : _ICSEvents_Event, IDisposable
    {
        /// <summary>
        /// Holds the event source from the constructor. It stays set, so Init can run again after a
        /// full teardown.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per subscribed handler across all three events. It is null before
        /// the first subscription and after the last removal.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means not connected, and the add_ methods test it to decide whether to run Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tmpConnectionPoint = null;
            // Interface id used to look up the connection point, given as 16 raw bytes. Every sink
            // advised on that connection point must implement this interface.
            System.Guid tmpIID = new System.Guid(new byte[] {60, 86, 89, 60, 44, 74, 189, 65, 190, 201, 172, 172, 33, 110, 176, 70});
            // Throws if the container has no connection point for this id, so an add_ call can
            // fail here before any sink exists.
            m_ConnectionPointContainer.FindConnectionPoint(ref tmpIID, out tmpConnectionPoint);
            m_ConnectionPoint = tmpConnectionPoint;
            // Init runs only when m_ConnectionPoint is null, and a teardown also leaves this list
            // null, so a new list is always needed.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_ProcessStart(CSCOMOBJECTLib._ICSEvents_ProcessStartEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null)) 
                {
                    Init();
                }
                CSCOMOBJECTLib._ICSEvents_SinkHelper tmpSinkHelper = new _ICSEvents_SinkHelper();
                int tmpCookie = 0;
                // Each handler gets its own Advise connection, so the source calls every helper on
                // every event, and a helper ignores events whose delegate it does not hold. If
                // Advise throws, nothing is added, and finally still releases the lock.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                // The cookie is kept so that remove_ can pass it to Unadvise.
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_ProcessStartDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_ProcessStart(CSCOMOBJECTLib._ICSEvents_ProcessStartEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means nothing is subscribed, so the removal does nothing.
                if ((m_aEventSinkHelpers != null)) 
                {
                    // Count taken before removal. The loop exits right after RemoveAt, so the
                    // shifted indices are never read.
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    while ((i < tmpCount))
                    {
                        CSCOMOBJECTLib._ICSEvents_SinkHelper tmpSinkHelper = ((CSCOMOBJECTLib._ICSEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if ((tmpSinkHelper.m_ProcessStartDelegate != null)) 
                        {
                            // Delegate equality compares target and method, so a new delegate for
                            // the same method on the same object matches. Only the first match is
                            // removed, so a handler added twice needs two removes.
                            if (tmpSinkHelper.m_ProcessStartDelegate.Equals(handler)) 
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                // tmpCount counts helpers for all three events. For example, one
                                // ProcessStart handler and one SetProgress handler give 2 on the
                                // first removal, so the connection stays. The second removal sees
                                // 1 and tears down.
                                if ((tmpCount > 1)) 
                                {
                                    break;
                                }
                                // Releasing the wrapper and nulling both fields makes the next
                                // add_ call run Init for a fresh connection point.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                        }
                        i = (i + 1);
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_ProcessStart, storing the handler in m_SetProgressDelegate.
        /// </summary>
        public void add_SetProgress(CSCOMOBJECTLib._ICSEvents_SetProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null)) 
                {
                    Init();
                }
                CSCOMOBJECTLib._ICSEvents_SinkHelper tmpSinkHelper = new _ICSEvents_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_SetProgressDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same as remove_ProcessStart but matches on m_SetProgressDelegate. The teardown check
        /// still counts helpers for every event.
        /// </summary>
        public void remove_SetProgress(CSCOMOBJECTLib._ICSEvents_SetProgressEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null)) 
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    while ((i < tmpCount))
                    {
                        CSCOMOBJECTLib._ICSEvents_SinkHelper tmpSinkHelper = ((CSCOMOBJECTLib._ICSEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if ((tmpSinkHelper.m_SetProgressDelegate != null)) 
                        {
                            if (tmpSinkHelper.m_SetProgressDelegate.Equals(handler)) 
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1)) 
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                        }
                        i = (i + 1);
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Same steps as add_ProcessStart, storing the handler in m_ProcessStopDelegate.
        /// </summary>
        public void add_ProcessStop(CSCOMOBJECTLib._ICSEvents_ProcessStopEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_ConnectionPoint == null)) 
                {
                    Init();
                }
                CSCOMOBJECTLib._ICSEvents_SinkHelper tmpSinkHelper = new _ICSEvents_SinkHelper();
                int tmpCookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out tmpCookie);
                tmpSinkHelper.m_dwCookie = tmpCookie;
                tmpSinkHelper.m_ProcessStopDelegate = handler;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Matches on m_ProcessStopDelegate, and the teardown rules are the same as in the other
        /// remove_ methods.
        /// </summary>
        public void remove_ProcessStop(CSCOMOBJECTLib._ICSEvents_ProcessStopEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((m_aEventSinkHelpers != null)) 
                {
                    int tmpCount = this.m_aEventSinkHelpers.Count;
                    int i = 0;
                    while ((i < tmpCount))
                    {
                        CSCOMOBJECTLib._ICSEvents_SinkHelper tmpSinkHelper = ((CSCOMOBJECTLib._ICSEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        if ((tmpSinkHelper.m_ProcessStopDelegate != null)) 
                        {
                            if (tmpSinkHelper.m_ProcessStopDelegate.Equals(handler)) 
                            {
                                this.m_aEventSinkHelpers.RemoveAt(i);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((tmpCount > 1)) 
                                {
                                    break;
                                }
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                                break;
                            }
                        }
                        i = (i + 1);
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public _ICSEvents_EventProvider(object container)
        {
            // The cast throws InvalidCastException if container does not implement
            // IConnectionPointContainer. No connection point is looked up until the first add_
            // call.
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        public void Dispose()
        {
            // Runs the finalizer logic now. SuppressFinalize afterwards keeps the garbage
            // collector from running it again.
            Finalize();
            System.GC.SuppressFinalize(this);
        }
    }
}
