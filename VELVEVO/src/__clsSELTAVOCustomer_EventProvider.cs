/*
 * Routes the customer events of a COM source to managed delegates through one connection point
 * found on the wrapped IConnectionPointContainer. Each of the four add_ methods runs Init on first
 * use and advises a new sink helper. It stores the cookie and the delegate on the helper, then
 * adds the helper to a list shared by all four events. Each remove_ method unadvises the first
 * helper whose delegate for its event equals the handler. Removing the last helper releases the
 * connection point and drops the list, so a later add starts again from Init. Every add and remove
 * holds the lock on this instance.
 */
namespace VELVEVO {
    using System;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class __clsSELTAVOCustomer_EventProvider : __clsSELTAVOCustomer_Event, System.IDisposable {
        
        /// <summary>
        /// The only source of the connection point; it is kept after a release so Init can query it
        /// again.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One list for all four events; each helper gets only the delegate of the event it was
        /// added for assigned by this class.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null before the first add and after the last remove; every add_ checks it to decide
        /// whether Init must run.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // Fixed interface id of the outgoing event interface requested from the container.
            System.Guid TempGuid = new System.Guid(new byte[] { 0x3D, 0x69, 0x89, 0x41, 0x8A, 0x52, 0x4C, 0x4B, 0xBD, 0x89, 0x27, 0x70, 0xFE, 0x30, 0xE7, 100 });
            m_ConnectionPointContainer.FindConnectionPoint(ref TempGuid, out pConnectionPoint);
            m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pConnectionPoint));
            // The list is replaced along with the connection point, so it never holds cookies
            // issued by an earlier, released one.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_CustomerARLineChange(__clsSELTAVOCustomer_CustomerARLineChangeEventHandler handler) {
            // Taking the lock before the null check keeps two concurrent first subscribers from
            // both running Init.
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOCustomer_SinkHelper sinkHelper = new __clsSELTAVOCustomer_SinkHelper();
                int cookie = 0;
                // Advise returns the cookie that Unadvise later needs, which is why it is stored
                // on the helper.
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_CustomerARLineChangeDelegate = handler;
                // The helper joins the list only after Advise succeeds, so a failed Advise leaves
                // the list as it was.
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_CustomerARLineChange(__clsSELTAVOCustomer_CustomerARLineChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    // Captured before any RemoveAt; the last-helper check below relies on it being
                    // the pre-removal count.
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOCustomer_SinkHelper sinkHelper = ((__clsSELTAVOCustomer_SinkHelper)(m_aEventSinkHelpers[index]));
                        // Only helpers created by add_CustomerARLineChange get this delegate
                        // assigned here, so subscriptions to the other three events are never
                        // touched.
                        if ((((sinkHelper.m_CustomerARLineChangeDelegate != null) 
                                    && sinkHelper.m_CustomerARLineChangeDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Example: one helper for CustomerARLineChange and one for
                            // CustomerARSumChange. Removing the first gives helperCount 2, so the
                            // connection point stays for the other.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first match is removed; a handler added twice needs two
                            // remove calls.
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
        
        /// <summary>
        /// Same steps as add_CustomerARLineChange, filling the CustomerARSumChange delegate
        /// instead.
        /// </summary>
        public void add_CustomerARSumChange(__clsSELTAVOCustomer_CustomerARSumChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOCustomer_SinkHelper sinkHelper = new __clsSELTAVOCustomer_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_CustomerARSumChangeDelegate = handler;
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_CustomerARSumChange(__clsSELTAVOCustomer_CustomerARSumChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOCustomer_SinkHelper sinkHelper = ((__clsSELTAVOCustomer_SinkHelper)(m_aEventSinkHelpers[index]));
                        if ((((sinkHelper.m_CustomerARSumChangeDelegate != null) 
                                    && sinkHelper.m_CustomerARSumChangeDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Reset happens only when the removed helper was the sole one left,
                            // whatever event it served.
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
        
        /// <summary>
        /// Each call advises a new helper, even for a handler that is already subscribed.
        /// </summary>
        public void add_CustomerARAddedQuickPay(__clsSELTAVOCustomer_CustomerARAddedQuickPayEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOCustomer_SinkHelper sinkHelper = new __clsSELTAVOCustomer_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_CustomerARAddedQuickPayDelegate = handler;
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_CustomerARAddedQuickPay(__clsSELTAVOCustomer_CustomerARAddedQuickPayEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOCustomer_SinkHelper sinkHelper = ((__clsSELTAVOCustomer_SinkHelper)(m_aEventSinkHelpers[index]));
                        if ((((sinkHelper.m_CustomerARAddedQuickPayDelegate != null) 
                                    && sinkHelper.m_CustomerARAddedQuickPayDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // With helperCount 1 the list is empty after RemoveAt, so
                            // ReleaseComObject drops the wrapper's reference to the connection
                            // point and both fields go null.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        index = (index + 1);
                    }
                    // A handler that matches no helper falls through to here and is ignored
                    // without an error.
                    return;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public __clsSELTAVOCustomer_EventProvider(object provider) {
            // Only casts and stores the container; a provider that does not implement
            // IConnectionPointContainer fails here with InvalidCastException.
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(provider));
        }
        
        public void Dispose() {
            // Finalize is looked up on object and invoked on this instance by reflection;
            // GC.SuppressFinalize then keeps the runtime from finalizing it again.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
