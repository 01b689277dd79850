/*
 * Connects LineChange and SummaryChange handlers to a COM object's connection point, using the
 * same lazy scheme as the other providers. Init runs on the first add_ call and on the first add_
 * after a teardown. Both events share one connection point and one list of sink helpers. Each
 * helper stores a single handler and the cookie that Advise returned. All changes to the shared
 * fields happen while holding a lock on the provider.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    
    
    internal sealed partial class __clsSELTAVOCustomerAR_EventProvider : __clsSELTAVOCustomerAR_Event, IDisposable
    {
        /// <summary>
        /// Kept from the constructor and used only by Init.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// One entry per subscription of either event; null whenever no connection point is held.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Looks up the connection point and creates a new, empty helper list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            // These bytes identify the outgoing interface requested from the container.
            System.Guid tmpGUID = new System.Guid(new byte[] {
                        138,
                        94,
                        169,
                        76,
                        95,
                        83,
                        136,
                        64,
                        153,
                        132,
                        180,
                        127,
                        154,
                        1,
                        60,
                        136});
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGUID, out pCP);
            this.m_ConnectionPoint = ((IConnectionPoint)(pCP));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call advises a new helper, even for a handler already added.
        /// </summary>
        public void add_LineChange(__clsSELTAVOCustomerAR_LineChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsSELTAVOCustomerAR_SinkHelper tmpSinkHelper = new __clsSELTAVOCustomerAR_SinkHelper();
                int cookie = 0;
                // The cookie is saved so that remove_LineChange can end exactly this subscription
                // with Unadvise.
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
        /// Unsubscribes the first helper whose LineChange handler equals h, then stops. Unknown
        /// handlers and an empty provider are ignored.
        /// </summary>
        public void remove_LineChange(__clsSELTAVOCustomerAR_LineChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    // Counted before RemoveAt. Since the loop ends right after removing, the
                    // changed indices do not matter.
                    int tmpSinkHelpersLength = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < tmpSinkHelpersLength))
                    {
                        for (; index < tmpSinkHelpersLength; index = (index + 1))
                        {
                            __clsSELTAVOCustomerAR_SinkHelper tmpSinkHelper = ((__clsSELTAVOCustomerAR_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // The null test skips helpers that were made for SummaryChange.
                            if (((tmpSinkHelper.m_LineChangeDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_LineChangeDelegate)).Equals(((object)(h))) == true)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                // Uses the count before removal, across both events. If 2 helpers
                                // existed, one remains and the connection point is kept.
                                if ((1 < tmpSinkHelpersLength))
                                {
                                    break;
                                }
                                // Only reached when the removed helper was the last one.
                                // Afterwards the provider looks as if no handler had been added.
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
        /// Same sequence as add_LineChange, storing the handler in the SummaryChange field.
        /// </summary>
        public void add_SummaryChange(__clsSELTAVOCustomerAR_SummaryChangeEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsSELTAVOCustomerAR_SinkHelper tmpSinkHelper = new __clsSELTAVOCustomerAR_SinkHelper();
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
        /// Same matching and teardown as remove_LineChange, applied to SummaryChange handlers.
        /// </summary>
        public void remove_SummaryChange(__clsSELTAVOCustomerAR_SummaryChangeEventHandler h)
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
                            __clsSELTAVOCustomerAR_SinkHelper tmpSinkHelper = ((__clsSELTAVOCustomerAR_SinkHelper)(this.m_aEventSinkHelpers[index]));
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
        /// Stores the cast container only. Nothing is advised until a handler is added.
        /// </summary>
        public __clsSELTAVOCustomerAR_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(pContainer));
        }
        
        /// <summary>
        /// Runs any finalizer of this type through a virtual reflection call, then suppresses it so
        /// it is not run a second time.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}

#pragma warning restore 1591
