/*
 * Connects six sales order events of a COM source to managed delegates, all through one connection
 * point obtained lazily from the container given to the constructor. Each add_ method creates a
 * sink helper and advises it. It records the returned cookie and a single delegate on the helper,
 * then appends it to a shared list. Each remove_ method unadvises the first helper whose delegate
 * for the same event equals the handler. When that helper was the only one, the connection point
 * is released and the list discarded, ready for Init on the next add. All twelve methods lock this
 * instance.
 */
namespace VELVEVO {
    using System;
    using System.Runtime.InteropServices;
    
    
    internal sealed partial class __clsSELTAVOSalesOrder_EventProvider : __clsSELTAVOSalesOrder_Event, System.IDisposable {
        
        /// <summary>
        /// Stays assigned for the life of the object; it is the only way Init can find the
        /// connection point again after a release.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds sink helpers for all six events together, in the order they were added; null
        /// before the first add and after the last remove.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Released and set to null together with the list, which signals the next add_ to call
        /// Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // Fixed 16-byte interface id identifying the outgoing event interface to the
            // container.
            System.Guid TempGuid = new System.Guid(new byte[] { 0xA2, 0x6D, 0xA9, 0xA5, 0x60, 17, 0x35, 64, 0xA4, 131, 0x79, 4, 0x77, 0xE2, 0x16, 0xFD });
            // If this throws, m_ConnectionPoint stays null and the calling add_ leaves through its
            // finally, so a later add retries Init.
            m_ConnectionPointContainer.FindConnectionPoint(ref TempGuid, out pConnectionPoint);
            m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pConnectionPoint));
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Builds one sink helper per subscription; the helper keeps the delegate so
        /// remove_StatusChange can match it later.
        /// </summary>
        public void add_StatusChange(__clsSELTAVOSalesOrder_StatusChangeEventHandler handler) {
            // Lock on this, shared with the other eleven add and remove methods.
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrder_SinkHelper sinkHelper = new __clsSELTAVOSalesOrder_SinkHelper();
                int cookie = 0;
                // Advise registers the helper with the COM source and returns the cookie that
                // identifies this subscription for Unadvise.
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_StatusChangeDelegate = handler;
                // Appending last means the list only holds helpers whose Advise succeeded.
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_StatusChange(__clsSELTAVOSalesOrder_StatusChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    // Pre-removal count, kept for the last-helper test after RemoveAt.
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOSalesOrder_SinkHelper sinkHelper = ((__clsSELTAVOSalesOrder_SinkHelper)(m_aEventSinkHelpers[index]));
                        // Only helpers created by add_StatusChange get this delegate assigned
                        // here, so subscriptions to the other five events cannot match.
                        if ((((sinkHelper.m_StatusChangeDelegate != null) 
                                    && sinkHelper.m_StatusChangeDelegate.Equals(handler)) 
                                    == true)) {
                            // The helper leaves the list before Unadvise runs, so if Unadvise
                            // throws it is already gone from the list.
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Example: a list of 1 with a match gives helperCount 1, so the
                            // connection point is released. A list of 4 leaves it in place with 3
                            // helpers.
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
        /// Identical steps to add_StatusChange, except that the LineChange delegate is the one
        /// stored.
        /// </summary>
        public void add_LineChange(__clsSELTAVOSalesOrder_LineChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrder_SinkHelper sinkHelper = new __clsSELTAVOSalesOrder_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_LineChangeDelegate = handler;
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Looks only at each helper's LineChange delegate; the first equal one is unadvised, and
        /// the rest, including duplicates, stay.
        /// </summary>
        public void remove_LineChange(__clsSELTAVOSalesOrder_LineChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOSalesOrder_SinkHelper sinkHelper = ((__clsSELTAVOSalesOrder_SinkHelper)(m_aEventSinkHelpers[index]));
                        if ((((sinkHelper.m_LineChangeDelegate != null) 
                                    && sinkHelper.m_LineChangeDelegate.Equals(handler)) 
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
        
        /// <summary>
        /// Every call advises a separate helper, even for a handler already subscribed, so each
        /// subscription has its own cookie.
        /// </summary>
        public void add_SummaryChange(__clsSELTAVOSalesOrder_SummaryChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrder_SinkHelper sinkHelper = new __clsSELTAVOSalesOrder_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_SummaryChangeDelegate = handler;
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_SummaryChange(__clsSELTAVOSalesOrder_SummaryChangeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOSalesOrder_SinkHelper sinkHelper = ((__clsSELTAVOSalesOrder_SinkHelper)(m_aEventSinkHelpers[index]));
                        if ((((sinkHelper.m_SummaryChangeDelegate != null) 
                                    && sinkHelper.m_SummaryChangeDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // Release happens only when this helper was the last of all six
                            // events' helpers, not merely the last SummaryChange helper.
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                        index = (index + 1);
                    }
                    // Reached both after a removal and when no helper matched; the second case is
                    // not reported.
                    return;
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Registration for UpdateSummary; if Init or Advise throws, the finally still releases the
        /// lock and the list is unchanged.
        /// </summary>
        public void add_UpdateSummary(__clsSELTAVOSalesOrder_UpdateSummaryEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrder_SinkHelper sinkHelper = new __clsSELTAVOSalesOrder_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_UpdateSummaryDelegate = handler;
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_UpdateSummary(__clsSELTAVOSalesOrder_UpdateSummaryEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A null list means nothing is subscribed to any of the six events, and the call
                // does nothing.
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOSalesOrder_SinkHelper sinkHelper = ((__clsSELTAVOSalesOrder_SinkHelper)(m_aEventSinkHelpers[index]));
                        if ((((sinkHelper.m_UpdateSummaryDelegate != null) 
                                    && sinkHelper.m_UpdateSummaryDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            // The break limits removal to one helper per call, so the loop never
                            // continues over indices shifted by RemoveAt.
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
        /// Last of the six registrations; the helper joins the same list and uses the same
        /// connection point as the others.
        /// </summary>
        public void add_UpdateProgressBar(__clsSELTAVOSalesOrder_UpdateProgressBarEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrder_SinkHelper sinkHelper = new __clsSELTAVOSalesOrder_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(((object)(sinkHelper)), out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_UpdateProgressBarDelegate = handler;
                m_aEventSinkHelpers.Add(((object)(sinkHelper)));
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_UpdateProgressBar(__clsSELTAVOSalesOrder_UpdateProgressBarEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((m_aEventSinkHelpers != null)) {
                    int helperCount = m_aEventSinkHelpers.Count;
                    int index = 0;
                    while ((index < helperCount)) {
                        __clsSELTAVOSalesOrder_SinkHelper sinkHelper = ((__clsSELTAVOSalesOrder_SinkHelper)(m_aEventSinkHelpers[index]));
                        if ((((sinkHelper.m_UpdateProgressBarDelegate != null) 
                                    && sinkHelper.m_UpdateProgressBarDelegate.Equals(handler)) 
                                    == true)) {
                            m_aEventSinkHelpers.RemoveAt(index);
                            // The cookie saved by add_UpdateProgressBar identifies which advise to
                            // cancel.
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if ((helperCount == 1)) {
                                // Releases the runtime callable wrapper's reference to the
                                // connection point; the container field is kept for the next Init.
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
        
        public __clsSELTAVOSalesOrder_EventProvider(object provider) {
            // Only stores the container; the cast fails at once with InvalidCastException if
            // provider lacks IConnectionPointContainer, and the connection point waits for the
            // first add.
            m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(provider));
        }
        
        public void Dispose() {
            // Reflection finds Finalize declared on object and invokes it on this instance, then
            // GC.SuppressFinalize tells the runtime not to call its finalizer.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
