/*
 * Connects .NET handlers for the StatusChange, LineChange, SummaryChange and UpdateSummary events
 * to a COM object's connection point. The constructor stores the object as a connection point
 * container. On the first add_ call, Init finds the connection point and creates the helper list
 * that all four events share. Each add_ advises a new sink helper that holds one handler and its
 * cookie. Each remove_ unadvises the first helper with an equal handler, and releases the
 * connection point when that helper was the only one left. A lock on the provider instance
 * serializes every add and remove.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    
    
    internal sealed partial class __clsSELTAVOPurchaseOrder_EventProvider : __clsSELTAVOPurchaseOrder_Event, IDisposable
    {
        /// <summary>
        /// Assigned by the constructor and read only in Init, so the connection point can be looked
        /// up again after a teardown.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Shared by all four events. Each helper has exactly one of its handler fields set, which
        /// is how a remove_ method picks out its own entries. It is null before Init and after the
        /// last removal.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// Null means no subscription exists. Every add_ checks this to decide whether Init must
        /// run first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called under the lock from an add_ method. It replaces both the connection point and the
        /// list, so nothing from before a teardown survives.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            // These bytes identify the outgoing interface whose connection point is requested.
            System.Guid tmpGUID = new System.Guid(new byte[] {
                        239,
                        178,
                        5,
                        80,
                        10,
                        230,
                        9,
                        73,
                        170,
                        49,
                        174,
                        136,
                        149,
                        84,
                        145,
                        34});
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGUID, out pCP);
            this.m_ConnectionPoint = ((IConnectionPoint)(pCP));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes h by advising a new helper. Repeated calls with one handler create separate
        /// subscriptions, so it runs once per subscription.
        /// </summary>
        public void add_StatusChange(__clsSELTAVOPurchaseOrder_StatusChangeEventHandler h)
        {
            // Taking the lock on the provider itself keeps the null check, Init and list update
            // together as one step relative to other add and remove calls.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = new __clsSELTAVOPurchaseOrder_SinkHelper();
                int cookie = 0;
                // Advise returns the cookie that Unadvise needs later. Each helper keeps its own,
                // so subscriptions are ended one at a time.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_StatusChangeDelegate = h;
                // The helper is listed only after Advise succeeds, and the finally block releases
                // the lock even when Advise throws.
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Looks for the first helper whose StatusChange handler equals h, where delegates are
        /// equal if they share target and method. It unadvises that helper and stops, and does
        /// nothing if the list is null or holds no match.
        /// </summary>
        public void remove_StatusChange(__clsSELTAVOPurchaseOrder_StatusChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    // The size from before removal is captured here. It bounds the loop and
                    // decides the teardown below.
                    int tmpSinkHelpersLength = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < tmpSinkHelpersLength))
                    {
                        for (; index < tmpSinkHelpersLength; index = (index + 1))
                        {
                            __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = ((__clsSELTAVOPurchaseOrder_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // Entries added for the other three events have a null StatusChange
                            // field and are passed over.
                            if (((tmpSinkHelper.m_StatusChangeDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_StatusChangeDelegate)).Equals(((object)(h))) == true)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                // Because the size was read before RemoveAt, this asks whether
                                // other helpers of any event remain. For example, 4 helpers leave
                                // 3, and the connection point stays.
                                if ((1 < tmpSinkHelpersLength))
                                {
                                    break;
                                }
                                // Reached only when the list held a single helper. Releasing the
                                // wrapper and clearing both fields lets the next add_ call start
                                // again through Init.
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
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
        /// Same steps as add_StatusChange, with the handler placed in the LineChange field of its
        /// own helper.
        /// </summary>
        public void add_LineChange(__clsSELTAVOPurchaseOrder_LineChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = new __clsSELTAVOPurchaseOrder_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_LineChangeDelegate = h;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Mirrors remove_StatusChange for LineChange handlers. Teardown still counts helpers of
        /// all events.
        /// </summary>
        public void remove_LineChange(__clsSELTAVOPurchaseOrder_LineChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpSinkHelpersLength = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < tmpSinkHelpersLength))
                    {
                        for (; index < tmpSinkHelpersLength; index = (index + 1))
                        {
                            __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = ((__clsSELTAVOPurchaseOrder_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((tmpSinkHelper.m_LineChangeDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_LineChangeDelegate)).Equals(((object)(h))) == true)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((1 < tmpSinkHelpersLength))
                                {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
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
        /// Subscribes a SummaryChange handler through the shared connection point, running Init
        /// first if none is held.
        /// </summary>
        public void add_SummaryChange(__clsSELTAVOPurchaseOrder_SummaryChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = new __clsSELTAVOPurchaseOrder_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_SummaryChangeDelegate = h;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one SummaryChange subscription. The connection point is released only if this
        /// was the sole helper of any event.
        /// </summary>
        public void remove_SummaryChange(__clsSELTAVOPurchaseOrder_SummaryChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpSinkHelpersLength = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < tmpSinkHelpersLength))
                    {
                        for (; index < tmpSinkHelpersLength; index = (index + 1))
                        {
                            __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = ((__clsSELTAVOPurchaseOrder_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((tmpSinkHelper.m_SummaryChangeDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_SummaryChangeDelegate)).Equals(((object)(h))) == true)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((1 < tmpSinkHelpersLength))
                                {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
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
        /// Adds an UpdateSummary handler the same way. Its helper is told apart from the others
        /// only by which handler field is non-null.
        /// </summary>
        public void add_UpdateSummary(__clsSELTAVOPurchaseOrder_UpdateSummaryEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = new __clsSELTAVOPurchaseOrder_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_UpdateSummaryDelegate = h;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first UpdateSummary subscription equal to h. A second equal subscription
        /// needs another call.
        /// </summary>
        public void remove_UpdateSummary(__clsSELTAVOPurchaseOrder_UpdateSummaryEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    int tmpSinkHelpersLength = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < tmpSinkHelpersLength))
                    {
                        for (; index < tmpSinkHelpersLength; index = (index + 1))
                        {
                            __clsSELTAVOPurchaseOrder_SinkHelper tmpSinkHelper = ((__clsSELTAVOPurchaseOrder_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((tmpSinkHelper.m_UpdateSummaryDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_UpdateSummaryDelegate)).Equals(((object)(h))) == true)))
                            {
                                // The entry leaves the list before Unadvise runs. If Unadvise
                                // throws, the helper is already gone and its cookie is no longer
                                // held.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                if ((1 < tmpSinkHelpersLength))
                                {
                                    break;
                                }
                                Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                                break;
                            }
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
        /// Only casts and stores the container. An object without IConnectionPointContainer fails
        /// here with InvalidCastException, before any subscription is made.
        /// </summary>
        public __clsSELTAVOPurchaseOrder_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(pContainer));
        }
        
        /// <summary>
        /// Invokes Finalize through reflection, which dispatches virtually to any finalizer
        /// declared for this type. SuppressFinalize then keeps the garbage collector from repeating
        /// it.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}

#pragma warning restore 1591
