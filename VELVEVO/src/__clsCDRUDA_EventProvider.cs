/*
 * Connects managed delegates to a COM source's events through a single connection point on the
 * wrapped container. Each add_ method runs Init on first use, advises a new sink helper, stores
 * the returned cookie and the delegate on it, and appends it to a list shared by both event kinds.
 * Each remove_ method unadvises the first helper whose delegate for its event equals the handler.
 * When that helper was the last one, the connection point is released and the list dropped, so the
 * next add starts again from Init. Every add and remove locks this instance.
 */
namespace VELVEVO {
    using System;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class __clsCDRUDA_EventProvider : __clsCDRUDA_Event, System.IDisposable {
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Sink helpers for both event kinds, in subscription order; null before the first add and
        /// again after the last helper is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Also serves as the initialized flag: null means Init must run before the next Advise.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // Fixed 16-byte interface id of the outgoing event interface, passed by ref as
            // FindConnectionPoint requires.
            System.Guid TempGuid = new System.Guid(new byte[] { 0x0F, 0x36, 220, 210, 248, 111, 65, 66, 187, 0xA8, 0x2E, 0xEA, 0x55, 0x6F, 0xDE, 0xE8 });
            m_ConnectionPointContainer.FindConnectionPoint(ref TempGuid, out pConnectionPoint);
            m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pConnectionPoint));
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_UDAObjectValueChanged(__clsCDRUDA_UDAObjectValueChangedEventHandler handler) {
            // Locking on this serializes every add and remove, so Init cannot run twice for the
            // same null connection point and list updates do not interleave.
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsCDRUDA_SinkHelper sinkHelper = new __clsCDRUDA_SinkHelper();
                int cookie = 0;
                // Advise runs before the helper is stored; if it throws, nothing is added and the
                // finally block still releases the lock.
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_UDAObjectValueChangedDelegate = handler;
                // Adding the same handler twice creates two helpers with two cookies, and each
                // must be removed separately.
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_UDAObjectValueChanged(__clsCDRUDA_UDAObjectValueChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsCDRUDA_SinkHelper sinkHelper = ((__clsCDRUDA_SinkHelper)(m_aEventSinkHelpers[index]));
                        // Equal delegates (same target and method) match; this class assigns the
                        // value-changed delegate only on helpers created by
                        // add_UDAObjectValueChanged, so other subscriptions cannot match here.
                        if ((((sinkHelper.m_UDAObjectValueChangedDelegate != null) 
                                    && sinkHelper.m_UDAObjectValueChangedDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // helperCount still holds the count before RemoveAt. With 1 helper the
                            // list is now empty, so the connection point is released and both
                            // fields reset. With 3 helpers and a match at index 1, two helpers
                            // remain and the connection stays.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        index = (index + 1);
                    }
                    // Reached whether or not a match was found; an unknown handler is ignored
                    // without an error.
                    return;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void add_UDAObjectValueMessage(__clsCDRUDA_UDAObjectValueMessageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsCDRUDA_SinkHelper sinkHelper = new __clsCDRUDA_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_UDAObjectValueMessageDelegate = handler;
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Checks only each helper's value-message delegate, so only subscriptions made through
        /// add_UDAObjectValueMessage can be removed here.
        /// </summary>
        public void remove_UDAObjectValueMessage(__clsCDRUDA_UDAObjectValueMessageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsCDRUDA_SinkHelper sinkHelper = ((__clsCDRUDA_SinkHelper)(m_aEventSinkHelpers[index]));
                        if ((((sinkHelper.m_UDAObjectValueMessageDelegate != null) 
                                    && sinkHelper.m_UDAObjectValueMessageDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        index = (index + 1);
                    }
                    return;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public __clsCDRUDA_EventProvider(object provider) {
            // The cast throws InvalidCastException if provider does not implement
            // IConnectionPointContainer; no connection point is looked up until the first add.
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(provider));
        }
        
        public void Dispose() {
            // Finalize declared on object is invoked on this instance through reflection, then
            // GC.SuppressFinalize tells the runtime not to finalize it later.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
