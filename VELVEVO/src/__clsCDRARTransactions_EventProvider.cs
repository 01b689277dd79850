/*
 * Connects .NET handlers for the Changed, Changeable and LineChanged events to a COM object
 * through its connection point. The constructor only stores the object as a connection point
 * container. The first add_ call runs Init, which finds the connection point and starts an empty
 * list of sink helpers. Each add_ call advises a new helper that holds the handler and its cookie,
 * and each remove_ call unadvises the first matching helper. When the last helper of any kind
 * goes, the connection point is released. Every add and remove locks the provider instance, so
 * they take turns using the shared connection point and list.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Collections;
    
    
    internal sealed partial class __clsCDRARTransactions_EventProvider : __clsCDRARTransactions_Event, IDisposable
    {
        /// <summary>
        /// Set only by the constructor. Init reads it, so it must be non-null before the first add_
        /// call.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one helper per successful add_ call, for all three events together. It is null
        /// before Init and again after the last helper is removed.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        
        private IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Called from an add_ method under the lock whenever the connection point is null. That
        /// includes after a full teardown, which gives a fresh connection point and an empty list.
        /// </summary>
        private void Init()
        {
            IConnectionPoint pCP = null;
            // These bytes identify the outgoing interface whose connection point is requested from
            // the container.
            System.Guid tmpGUID = new System.Guid(new byte[] {
                        207,
                        220,
                        139,
                        248,
                        45,
                        168,
                        27,
                        75,
                        148,
                        153,
                        159,
                        78,
                        149,
                        18,
                        83,
                        234});
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tmpGUID, out pCP);
            this.m_ConnectionPoint = ((IConnectionPoint)(pCP));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Each call makes its own helper and subscription, so adding one handler twice makes it
        /// run twice per event until it is removed twice.
        /// </summary>
        public void add_Changed(__clsCDRARTransactions_ChangedEventHandler h)
        {
            // Locking the provider itself stops concurrent add and remove calls from interleaving
            // their checks of the connection point and the list.
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsCDRARTransactions_SinkHelper tmpSinkHelper = new __clsCDRARTransactions_SinkHelper();
                int cookie = 0;
                // Advise returns a cookie. It is stored in the helper because Unadvise needs it to
                // end exactly this subscription.
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_ChangedDelegate = h;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes at most one subscription: the first helper whose Changed handler equals h by
        /// delegate equality (same target and method). It does nothing if nothing was added or
        /// nothing matches.
        /// </summary>
        public void remove_Changed(__clsCDRARTransactions_ChangedEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_aEventSinkHelpers != null))
                {
                    // The count is taken before removal. The loop breaks right after RemoveAt, so
                    // the shifted indices are never read.
                    int tmpSinkHelpersLength = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < tmpSinkHelpersLength))
                    {
                        for (; index < tmpSinkHelpersLength; index = (index + 1))
                        {
                            __clsCDRARTransactions_SinkHelper tmpSinkHelper = ((__clsCDRARTransactions_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // Helpers created for the other events leave this field null and are
                            // skipped.
                            if (((tmpSinkHelper.m_ChangedDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_ChangedDelegate)).Equals(((object)(h))) == true)))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(tmpSinkHelper.m_dwCookie);
                                // This compares the count from before removal, across all events.
                                // With 3 helpers, 2 remain and the connection point stays. With 1,
                                // the list is now empty and teardown follows.
                                if ((1 < tmpSinkHelpersLength))
                                {
                                    break;
                                }
                                // Releasing the wrapper and nulling both fields returns the
                                // provider to its unused state, so the next add_ call runs Init
                                // again.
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
        /// Same steps as add_Changed, but the handler is stored in the helper's Changeable field.
        /// </summary>
        public void add_Changeable(__clsCDRARTransactions_ChangeableEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsCDRARTransactions_SinkHelper tmpSinkHelper = new __clsCDRARTransactions_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_ChangeableDelegate = h;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Mirrors remove_Changed for Changeable handlers. Teardown still depends on the total
        /// helper count.
        /// </summary>
        public void remove_Changeable(__clsCDRARTransactions_ChangeableEventHandler h)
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
                            __clsCDRARTransactions_SinkHelper tmpSinkHelper = ((__clsCDRARTransactions_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((tmpSinkHelper.m_ChangeableDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_ChangeableDelegate)).Equals(((object)(h))) == true)))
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
        
        public void add_LineChanged(__clsCDRARTransactions_LineChangedEventHandler h)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                if ((this.m_ConnectionPoint == null))
                {
                    this.Init();
                }
                __clsCDRARTransactions_SinkHelper tmpSinkHelper = new __clsCDRARTransactions_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(tmpSinkHelper, out cookie);
                tmpSinkHelper.m_dwCookie = cookie;
                tmpSinkHelper.m_LineChangedDelegate = h;
                this.m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removing a LineChanged handler releases the connection point only if it was the single
        /// remaining helper of any event kind.
        /// </summary>
        public void remove_LineChanged(__clsCDRARTransactions_LineChangedEventHandler h)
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
                            __clsCDRARTransactions_SinkHelper tmpSinkHelper = ((__clsCDRARTransactions_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((tmpSinkHelper.m_LineChangedDelegate != null) 
                                        && (((object)(tmpSinkHelper.m_LineChangedDelegate)).Equals(((object)(h))) == true)))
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
        /// An object that does not implement IConnectionPointContainer throws InvalidCastException
        /// here. Connecting waits until the first add_ call.
        /// </summary>
        public __clsCDRARTransactions_EventProvider(object pContainer)
        {
            this.m_ConnectionPointContainer = ((IConnectionPointContainer)(pContainer));
        }
        
        /// <summary>
        /// MethodInfo.Invoke calls Finalize virtually, so any finalizer declared for this type runs
        /// now. SuppressFinalize then stops the garbage collector from running it again.
        /// </summary>
        public void Dispose()
        {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}

#pragma warning restore 1591
