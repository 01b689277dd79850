/*
 * Turns COM connection-point events from a sales-order-lines source into .NET delegate calls, with
 * one add_/remove_ pair per event kind. The constructor only stores the source's connection-point
 * container. The first add_ call of any kind runs Init, which finds the one connection point and
 * creates the helper list. Each add_ advises a new sink helper and records it with its cookie and
 * delegate. Each remove_ unadvises and drops the first matching helper, and when that empties the
 * list it releases the connection point and nulls both fields, so the next add_ starts over. Every
 * add_ and remove_ locks on the provider instance, because all event kinds share this state.
 */
namespace VELVEVO {
    
    
    internal sealed partial class __clsSELTAVOSalesOrderLines_EventProvider : __clsSELTAVOSalesOrderLines_Event, System.IDisposable {
        
        /// <summary>
        /// Set once by the constructor and only read after that. Init asks it for the connection
        /// point, so it must be non-null by the first add_ call, or Init throws a
        /// NullReferenceException.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        /// <summary>
        /// Holds one sink helper for each successful add_ call, for all event kinds together, in
        /// the order they subscribed. It is null before the first add_ and again after the last
        /// helper is removed. Init recreates it together with the connection point.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        /// <summary>
        /// The one connection point shared by every event kind. When it is null, an add_ call runs
        /// Init. A remove_ call that takes out the only remaining helper releases it and sets it
        /// back to null.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        /// <summary>
        /// Gets the connection point from the container and starts a new, empty helper list. It is
        /// only called from the add_ methods, while they hold the lock on this instance and after
        /// they see m_ConnectionPoint as null. If FindConnectionPoint throws, neither field is
        /// assigned, so the provider stays uninitialised and the next add_ call tries again.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            System.Guid g = default(System.Guid);
            // The Guid(byte[]) constructor requires an array of exactly 16 bytes. The array is
            // filled one element at a time and becomes the interface identifier requested from the
            // container.
            byte[] _g1 = new byte[16];
            _g1[0] = ((byte)(166));
            _g1[1] = ((byte)(104));
            _g1[2] = ((byte)(47));
            _g1[3] = ((byte)(17));
            _g1[4] = ((byte)(122));
            _g1[5] = ((byte)(99));
            _g1[6] = ((byte)(231));
            _g1[7] = ((byte)(78));
            _g1[8] = ((byte)(166));
            _g1[9] = ((byte)(123));
            _g1[10] = ((byte)(190));
            _g1[11] = ((byte)(77));
            _g1[12] = ((byte)(28));
            _g1[13] = ((byte)(27));
            _g1[14] = ((byte)(45));
            _g1[15] = ((byte)(128));
            // The Guid must be built before the call below, which reads it through a ref
            // parameter.
            g = new System.Guid(_g1);
            // The ComTypes signature takes the identifier by ref and returns the connection point
            // through the out parameter pCP.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pCP));
            // Creating the list here, not in the constructor, ties its lifetime to the connection
            // point's: both are created in Init, and both are cleared in the same branch of the
            // remove_ methods.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        /// <summary>
        /// Subscribes a Changeable handler by creating its own sink helper, advising it on the
        /// shared connection point and storing it. Each call adds a separate connection, so adding
        /// the same handler twice gives two helpers with two different cookies.
        /// </summary>
        public void add_Changeable(__clsSELTAVOSalesOrderLines_ChangeableEventHandler handler) {
            // Every add_ and remove_ method locks on this same instance, so calls from different
            // threads cannot interleave Init, Advise and list updates. The finally block releases
            // the monitor even when Init or Advise throws.
            System.Threading.Monitor.Enter(this);
            try {
                // The first subscription of any event kind creates the connection point. Later
                // subscriptions of any kind reuse it until a remove_ call releases it.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                // If Advise throws, the helper never reaches the list, so the list only holds
                // helpers that were given a cookie.
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                // The cookie is stored on the helper because the remove_ methods pass it to
                // Unadvise to end exactly this connection and no other.
                helper.m_dwCookie = cookie;
                helper.m_ChangeableDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Searches the helper list from the front for the first helper whose Changeable delegate
        /// equals the handler, and removes only that one. Delegate.Equals compares the target and
        /// the method, so a separately created delegate for the same method on the same object
        /// still matches.
        /// </summary>
        public void remove_Changeable(__clsSELTAVOSalesOrderLines_ChangeableEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // A null list means nothing is subscribed, either because no add_ call has run or
                // because the last helper was removed. In that case the call does nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    // cnt is read before anything is removed. So cnt == 1 further down means the
                    // list held exactly one helper and is now empty.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            // The null check skips helpers added for other event kinds, because
                            // add_Changeable is the only method that sets this field. A handler
                            // passed as null is stored as it is, and this check means no remove_
                            // call ever matches that helper.
                            if (((helper.m_ChangeableDelegate != null) 
                                        && helper.m_ChangeableDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Example: the list holds [A: Changeable]. Removing A's handler
                                // gives cnt = 1, so A is unadvised, the connection point is
                                // released and both fields become null. With [A: Changeable, B:
                                // Changed], cnt = 2, so only A goes and the connection point
                                // stays.
                                if ((cnt == 1)) {
                                    // Releases the runtime's reference to the COM connection
                                    // point. Because m_ConnectionPoint is then set to null, the
                                    // next add_ call runs Init instead of using the released
                                    // object.
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                // Stops after the first match. Later indexes are no longer valid
                                // after RemoveAt, and in the release branch the list itself is now
                                // null.
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like add_Changeable but fills the helper's Changed field. The helper joins the
        /// same list, so a Changed subscriber keeps the shared connection point alive for every
        /// other event kind.
        /// </summary>
        public void add_Changed(__clsSELTAVOSalesOrderLines_ChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_ChangedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose Changed delegate equals the handler. Example: [X:
        /// Changeable, Y: Changed] with Y holding the handler gives cnt = 2. X is skipped at index
        /// 0 because its Changed field is null, Y matches at index 1, and Y is removed and
        /// unadvised. Since cnt is not 1, the connection point is kept for X.
        /// </summary>
        public void remove_Changed(__clsSELTAVOSalesOrderLines_ChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    // Helpers of every event kind count toward cnt, so the connection point is
                    // released only when the last subscription of any kind goes, not the last
                    // Changed one.
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_ChangedDelegate != null) 
                                        && helper.m_ChangedDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a LineChanged handler. Adding handler h twice stores two helpers, say with
        /// cookies c1 and c2, each advised on its own.
        /// </summary>
        public void add_LineChanged(__clsSELTAVOSalesOrderLines_LineChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_LineChangedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes one LineChanged subscription per call. Continuing the add_LineChanged example,
        /// the first remove_LineChanged(h) finds the helper with c1 at the lower index and
        /// unadvises c1. A second call is needed to remove the helper with c2.
        /// </summary>
        public void remove_LineChanged(__clsSELTAVOSalesOrderLines_LineChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            // The cast cannot fail for items added by the add_ methods, since they
                            // only store sink helper instances in this list.
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_LineChangedDelegate != null) 
                                        && helper.m_LineChangedDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes an UpdateSummary handler. Init runs inside the lock, so when two threads
        /// subscribe at the same moment only one of them creates the connection point.
        /// </summary>
        public void add_UpdateSummary(__clsSELTAVOSalesOrderLines_UpdateSummaryEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_UpdateSummaryDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first UpdateSummary helper matching the handler. If no helper matches, for
        /// example with [A, B, C] and none holding it, index runs over 0, 1 and 2 and the loop ends
        /// at 3. Nothing is removed and Unadvise is not called.
        /// </summary>
        public void remove_UpdateSummary(__clsSELTAVOSalesOrderLines_UpdateSummaryEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_UpdateSummaryDelegate != null) 
                                        && helper.m_UpdateSummaryDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // Unadvise runs after RemoveAt. If it throws, the helper is
                                // already out of the list, the finally block still releases the
                                // lock, and the release branch below is skipped.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a StatusChanged handler, with the same pattern as the other add_ methods:
        /// initialise if needed, advise a new helper, store its cookie and delegate, then append
        /// it.
        /// </summary>
        public void add_StatusChanged(__clsSELTAVOSalesOrderLines_StatusChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_StatusChangedDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose StatusChanged delegate equals the handler. Passing null
        /// removes nothing, because Delegate.Equals(null) returns false.
        /// </summary>
        public void remove_StatusChanged(__clsSELTAVOSalesOrderLines_StatusChangedEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_StatusChangedDelegate != null) 
                                        && helper.m_StatusChangedDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a SetMessage handler. The delegate is stored on the helper only after Advise
        /// returns its cookie, and the helper is listed last.
        /// </summary>
        public void add_SetMessage(__clsSELTAVOSalesOrderLines_SetMessageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_SetMessageDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first SetMessage helper equal to the handler. The do-while sits inside the 0
        /// &lt; cnt check, so an empty list never reads index 0.
        /// </summary>
        public void remove_SetMessage(__clsSELTAVOSalesOrderLines_SetMessageEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_SetMessageDelegate != null) 
                                        && helper.m_SetMessageDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // Because this branch needs cnt == 1, a list that has just emptied
                                // always releases the connection point, even when several event
                                // kinds were subscribed earlier.
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetSalesOrderOID handler on the shared connection point, creating the point
        /// first if no subscription is active.
        /// </summary>
        public void add_GetSalesOrderOID(__clsSELTAVOSalesOrderLines_GetSalesOrderOIDEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetSalesOrderOIDDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose GetSalesOrderOID delegate equals the handler. Helpers for
        /// other event kinds keep their positions; only the matched entry is taken out of the list.
        /// </summary>
        public void remove_GetSalesOrderOID(__clsSELTAVOSalesOrderLines_GetSalesOrderOIDEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetSalesOrderOIDDelegate != null) 
                                        && helper.m_GetSalesOrderOIDDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetCustomer handler. Each helper has exactly one delegate field set, the
        /// one for the event kind it was added under.
        /// </summary>
        public void add_GetCustomer(__clsSELTAVOSalesOrderLines_GetCustomerEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetCustomerDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching GetCustomer helper. When a call empties the list, it leaves
        /// the provider in the same state as a newly constructed one, with the container still
        /// stored.
        /// </summary>
        public void remove_GetCustomer(__clsSELTAVOSalesOrderLines_GetCustomerEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetCustomerDelegate != null) 
                                        && helper.m_GetCustomerDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetTaxJurisdiction handler. If Advise fails, the lock is released and any
        /// connection point created by Init stays cached, so it is reused on the next attempt.
        /// </summary>
        public void add_GetTaxJurisdiction(__clsSELTAVOSalesOrderLines_GetTaxJurisdictionEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetTaxJurisdictionDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose GetTaxJurisdiction delegate equals the handler, and
        /// unadvises it using the cookie stored by add_GetTaxJurisdiction.
        /// </summary>
        public void remove_GetTaxJurisdiction(__clsSELTAVOSalesOrderLines_GetTaxJurisdictionEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetTaxJurisdictionDelegate != null) 
                                        && helper.m_GetTaxJurisdictionDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetPricingGroup handler by advising a new sink helper and appending it to
        /// the shared list.
        /// </summary>
        public void add_GetPricingGroup(__clsSELTAVOSalesOrderLines_GetPricingGroupEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetPricingGroupDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching GetPricingGroup helper. Example: [P: GetPricingGroup, Q:
        /// GetPaymentTerm] gives cnt = 2. P is removed, and the connection point stays because Q
        /// still uses it.
        /// </summary>
        public void remove_GetPricingGroup(__clsSELTAVOSalesOrderLines_GetPricingGroupEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetPricingGroupDelegate != null) 
                                        && helper.m_GetPricingGroupDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetPaymentTerm handler on the shared connection point. The connection point
        /// stays until the helper list becomes empty.
        /// </summary>
        public void add_GetPaymentTerm(__clsSELTAVOSalesOrderLines_GetPaymentTermEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetPaymentTermDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose GetPaymentTerm delegate equals the handler. Continuing
        /// the GetPricingGroup example, removing Q now gives cnt = 1, so the connection point is
        /// released.
        /// </summary>
        public void remove_GetPaymentTerm(__clsSELTAVOSalesOrderLines_GetPaymentTermEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetPaymentTermDelegate != null) 
                                        && helper.m_GetPaymentTermDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetExcludeFromAllowances handler, again with one helper and one cookie for
        /// each call.
        /// </summary>
        public void add_GetExcludeFromAllowances(__clsSELTAVOSalesOrderLines_GetExcludeFromAllowancesEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetExcludeFromAllowancesDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching GetExcludeFromAllowances helper. Only the first equal entry
        /// goes, so subscriptions added as duplicates must be removed one call at a time.
        /// </summary>
        public void remove_GetExcludeFromAllowances(__clsSELTAVOSalesOrderLines_GetExcludeFromAllowancesEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetExcludeFromAllowancesDelegate != null) 
                                        && helper.m_GetExcludeFromAllowancesDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetAcceptsSubstitutions handler. The lock makes the Init check and the list
        /// append one step as seen by other add_ and remove_ callers.
        /// </summary>
        public void add_GetAcceptsSubstitutions(__clsSELTAVOSalesOrderLines_GetAcceptsSubstitutionsEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetAcceptsSubstitutionsDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose GetAcceptsSubstitutions delegate equals the handler,
        /// unadvises its cookie, and releases the connection point if that helper was the last one.
        /// </summary>
        public void remove_GetAcceptsSubstitutions(__clsSELTAVOSalesOrderLines_GetAcceptsSubstitutionsEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetAcceptsSubstitutionsDelegate != null) 
                                        && helper.m_GetAcceptsSubstitutionsDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetStatus handler by advising a new sink helper and appending it to the
        /// shared list, with the usual lazy Init.
        /// </summary>
        public void add_GetStatus(__clsSELTAVOSalesOrderLines_GetStatusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetStatusDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching GetStatus helper. A remove_ call made after the list was
        /// cleared finds it null and returns without touching the connection point.
        /// </summary>
        public void remove_GetStatus(__clsSELTAVOSalesOrderLines_GetStatusEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetStatusDelegate != null) 
                                        && helper.m_GetStatusDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetRequestedDeliveryDate handler on the shared connection point, creating
        /// the point first if it is null.
        /// </summary>
        public void add_GetRequestedDeliveryDate(__clsSELTAVOSalesOrderLines_GetRequestedDeliveryDateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetRequestedDeliveryDateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose GetRequestedDeliveryDate delegate equals the handler. The
        /// loop bound is cnt, read once before the loop, which holds because the loop exits as soon
        /// as it removes anything.
        /// </summary>
        public void remove_GetRequestedDeliveryDate(__clsSELTAVOSalesOrderLines_GetRequestedDeliveryDateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetRequestedDeliveryDateDelegate != null) 
                                        && helper.m_GetRequestedDeliveryDateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetOrderedDate handler by advising a new sink helper, storing its cookie
        /// and delegate, and appending it.
        /// </summary>
        public void add_GetOrderedDate(__clsSELTAVOSalesOrderLines_GetOrderedDateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetOrderedDateDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching GetOrderedDate helper and unadvises it. The release branch
        /// runs only if this helper was the sole entry in the list.
        /// </summary>
        public void remove_GetOrderedDate(__clsSELTAVOSalesOrderLines_GetOrderedDateEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetOrderedDateDelegate != null) 
                                        && helper.m_GetOrderedDateDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetSalesRep handler, with one separate connection for each call, like every
        /// other add_ method.
        /// </summary>
        public void add_GetSalesRep(__clsSELTAVOSalesOrderLines_GetSalesRepEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetSalesRepDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose GetSalesRep delegate equals the handler. Helpers of other
        /// kinds are skipped by the null check on their GetSalesRep field.
        /// </summary>
        public void remove_GetSalesRep(__clsSELTAVOSalesOrderLines_GetSalesRepEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetSalesRepDelegate != null) 
                                        && helper.m_GetSalesRepDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetDefaultCreditReason handler on the shared connection point, creating it
        /// first if no subscription is active.
        /// </summary>
        public void add_GetDefaultCreditReason(__clsSELTAVOSalesOrderLines_GetDefaultCreditReasonEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetDefaultCreditReasonDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first matching GetDefaultCreditReason helper, unadvises its cookie, and
        /// clears both fields when the list becomes empty.
        /// </summary>
        public void remove_GetDefaultCreditReason(__clsSELTAVOSalesOrderLines_GetDefaultCreditReasonEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetDefaultCreditReasonDelegate != null) 
                                        && helper.m_GetDefaultCreditReasonDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Subscribes a GetOrderType handler, the last of the add_ methods, with the same lazy
        /// Init, Advise, cookie and append steps.
        /// </summary>
        public void add_GetOrderType(__clsSELTAVOSalesOrderLines_GetOrderTypeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                __clsSELTAVOSalesOrderLines_SinkHelper helper = new __clsSELTAVOSalesOrderLines_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(((object)(helper)), out cookie);
                helper.m_dwCookie = cookie;
                helper.m_GetOrderTypeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Removes the first helper whose GetOrderType delegate equals the handler, with the same
        /// search, Unadvise and release rules as every other remove_ method.
        /// </summary>
        public void remove_GetOrderType(__clsSELTAVOSalesOrderLines_GetOrderTypeEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int cnt = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if ((0 < cnt)) {
                        do  {
                            __clsSELTAVOSalesOrderLines_SinkHelper helper = ((__clsSELTAVOSalesOrderLines_SinkHelper)(this.m_aEventSinkHelpers[index]));
                            if (((helper.m_GetOrderTypeDelegate != null) 
                                        && helper.m_GetOrderTypeDelegate.Equals(handler))) {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if ((cnt == 1)) {
                                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index = (index + 1);
                        }
                        while ((index < cnt));
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Only stores the source as a connection-point container. No connection point is looked up
        /// and no list is created until the first add_ call. A source that does not implement the
        /// container interface makes this cast throw InvalidCastException. A null source is stored
        /// as it is and fails later, in Init.
        /// </summary>
        public __clsSELTAVOSalesOrderLines_EventProvider(object pUnk) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(pUnk));
        }
        
        /// <summary>
        /// Looks up the non-public instance method Finalize declared on Object and invokes it on
        /// this instance through reflection. It then calls GC.SuppressFinalize, so the garbage
        /// collector does not run this object's finalizer again later. Dispose itself does not
        /// touch the helper list or the connection point.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
