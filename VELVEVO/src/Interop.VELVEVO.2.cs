/*
 * Bridges COM connection-point events from two COM objects to .NET event handlers. Each provider
 * class wraps a runtime-callable wrapper viewed as an IConnectionPointContainer, and the first
 * handler added looks up one connection point by a fixed interface ID. Every added handler gets
 * its own sink helper, which is advised on that connection point; the returned cookie is kept on
 * the helper, and the helper is stored in a list shared by all events of that provider. Removing a
 * handler finds the helper holding an equal delegate for that event and unadvises it. When that
 * helper was the last one, the provider releases the connection point and clears the list, so the
 * next add starts over. Every add and remove accessor locks on the provider instance, so they all
 * share one lock.
 */
namespace VELVEVO {
    using System;
    using System.Collections;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    [EditorBrowsable(EditorBrowsableState.Never)]
    [CompilerGenerated]
    internal sealed partial class __clsSELTAVOItemInventory_EventProvider : __clsSELTAVOItemInventory_Event, IDisposable {
        /// <summary>
        /// The wrapper passed to the constructor, viewed as a connection point container; Init
        /// queries it each time the connection point has to be looked up again.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per handler added through any event of this provider, in add
        /// order. It is null before the first add and again after the last helper is removed, which
        /// is how remove tells there is nothing to undo.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Connection point for the outgoing interface. Null means it has not been found yet or was
        /// already released, and every add checks it to decide whether Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the connection point and starts an empty helper list. It is called only from
        /// the add accessors while the lock is held, so two threads cannot both run it.
        /// </summary>
        private void Init() {
            IConnectionPoint obj = null;
            // Interface ID of the outgoing event interface whose connection point this provider
            // subscribes to.
            Guid guid = new Guid("EE59C290-B7B8-4CD8-B433-F7496F06C1B1");
            // Through the ComTypes interface a failing HRESULT surfaces as an exception, so on
            // failure the fields below stay unchanged and the add that called Init fails with it.
            m_ConnectionPointContainer.FindConnectionPoint(ref guid, out obj);
            m_ConnectionPoint = (IConnectionPoint)obj;
            // A fresh list is made on each Init. Helpers from an earlier cycle were all removed
            // before the point was released, so they never mix with new ones.
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each added handler becomes its own COM subscription: adding two handlers here means two
        /// Advise calls, two cookies and two list entries.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetStdSellUnitEventHandler GetStdSellUnit {
            add {
                // Locks on the provider itself, the same lock every accessor in this class takes,
                // so Init, Advise and the list update act as one step for concurrent callers.
                Monitor.Enter(this);
                try {
                    // Lazy setup: the first add, or the first add after the last remove released
                    // everything, finds the connection point.
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    // Registers the helper as a sink with the COM source. If Advise throws,
                    // nothing is added to the list and the finally block still releases the lock.
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    // The cookie identifies this one subscription and is all that remove needs to
                    // pass back to Unadvise.
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // Only this event's field is set on the helper. Its other delegate fields stay
                    // null, so the remove accessors of the other events skip it.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetStdSellUnitDelegate = value;
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    // Runs whether or not Init or Advise threw, so a failed add never leaves the
                    // provider locked.
                    Monitor.Exit(this);
                }
            }
            // Undoes at most one add: it unadvises the first helper whose delegate for this event
            // equals the handler. A handler that was never added is ignored.
            remove {
                Monitor.Enter(this);
                try {
                    // A null list means no subscription is live, so there is nothing to unadvise.
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    // Count is read before removal, so the later check for 1 means this helper was
                    // the only one left across all events of this provider.
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        // With an empty list, such as after an Advise that threw right after Init,
                        // num is -1 and the loop does not run; the subtraction cannot overflow.
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // Delegate equality compares target and method. The same handler added
                            // twice matches only its first helper, and the second stays advised
                            // until another remove.
                            if (obj.m_GetStdSellUnitDelegate != null && obj.m_GetStdSellUnitDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                // Ends the COM subscription using the cookie that Advise returned
                                // for this helper.
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                // Example: with helpers for GetItem and GetNetCost, count is 2,
                                // and removing one keeps the connection point. A later removal of
                                // the other sees count 1 and tears everything down.
                                if (count == 1) {
                                    // Releases the wrapper's reference to the connection point.
                                    // Both fields then go null, so the next add runs Init again
                                    // and gets a new list.
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                // Stops after one match. Leaving the loop is also needed because
                                // RemoveAt shifted later entries down while num still reflects the
                                // old count.
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same subscribe and unsubscribe steps as GetStdSellUnit, but the handler goes in the
        /// helper's GetMultiplier field.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetMultiplierEventHandler GetMultiplier {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // This field is the one the remove accessor below compares against, so a
                    // handler is only found by the event it was added through.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetMultiplierDelegate = value;
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // Helpers added for other events have this field null and are passed
                            // over.
                            if (obj.m_GetMultiplierDelegate != null && obj.m_GetMultiplierDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same lifecycle as the events above, sharing the one connection point and helper list.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetNetCostEventHandler GetNetCost {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // The new helper's field is still null, and Combine(null, h) returns h, so
                    // this stores just the added handler, the same as a plain assignment.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetNetCostDelegate = (__clsSELTAVOItemInventory_GetNetCostEventHandler)Delegate.Combine(__clsSELTAVOItemInventory_SinkHelper2.m_GetNetCostDelegate, value);
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // Because each helper holds exactly one handler here, Equals against
                            // the removed handler identifies a single subscription.
                            if (obj.m_GetNetCostDelegate != null && obj.m_GetNetCostDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Shares the lock, connection point and list with every other event of this provider.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetUnitNetCostEventHandler GetUnitNetCost {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // Stored alone on its own helper; no combining is needed because each add
                    // creates a new helper.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetUnitNetCostDelegate = value;
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // Example: after adding h twice, the list holds two helpers with equal
                            // delegates; one remove unadvises only the first.
                            if (obj.m_GetUnitNetCostDelegate != null && obj.m_GetUnitNetCostDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Follows the same add and remove pattern; only the helper field and delegate type differ.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetNetCostWithTaxFindJurEventHandler GetNetCostWithTaxFindJur {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // As in GetNetCost, combining with a fresh null field stores only this
                    // handler, so the helper carries exactly one delegate.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetNetCostWithTaxFindJurDelegate = (__clsSELTAVOItemInventory_GetNetCostWithTaxFindJurEventHandler)Delegate.Combine(__clsSELTAVOItemInventory_SinkHelper2.m_GetNetCostWithTaxFindJurDelegate, value);
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // Removal of the last helper of any event, not only this one, releases
                            // the shared connection point.
                            if (obj.m_GetNetCostWithTaxFindJurDelegate != null && obj.m_GetNetCostWithTaxFindJurDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Adds and removes through the same per-handler helpers as the other events.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetListPriceEventHandler GetListPrice {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // Combine with the null field yields the handler itself, so this helper holds
                    // one delegate.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetListPriceDelegate = (__clsSELTAVOItemInventory_GetListPriceEventHandler)Delegate.Combine(__clsSELTAVOItemInventory_SinkHelper2.m_GetListPriceDelegate, value);
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // Only this event's field is tested; a helper for another event with
                            // the same handler object does not match.
                            if (obj.m_GetListPriceDelegate != null && obj.m_GetListPriceDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same subscription steps as the other events of this provider.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetUnitListPriceEventHandler GetUnitListPrice {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // Each handler gets its own helper and cookie, so removal can unadvise it
                    // without touching other handlers.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetUnitListPriceDelegate = value;
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // First matching helper only; later duplicates of the same handler
                            // stay subscribed.
                            if (obj.m_GetUnitListPriceDelegate != null && obj.m_GetUnitListPriceDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Same pattern: lazy Init on add, teardown when the last helper of any event is removed.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetListPriceWithTaxFindJurEventHandler GetListPriceWithTaxFindJur {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // Setting this field is what makes this helper findable by this event's remove
                    // accessor.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetListPriceWithTaxFindJurDelegate = value;
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // A null field means the helper belongs to another event and is
                            // skipped.
                            if (obj.m_GetListPriceWithTaxFindJurDelegate != null && obj.m_GetListPriceWithTaxFindJurDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Last event of this provider; it uses the same lock, list and connection point as the
        /// others.
        /// </summary>
        public event __clsSELTAVOItemInventory_GetItemEventHandler GetItem {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsSELTAVOItemInventory_SinkHelper __clsSELTAVOItemInventory_SinkHelper2 = new __clsSELTAVOItemInventory_SinkHelper();
                    int value2 = 0;
                    m_ConnectionPoint.Advise(__clsSELTAVOItemInventory_SinkHelper2, out value2);
                    __clsSELTAVOItemInventory_SinkHelper2.m_dwCookie = value2;
                    // The helper holds only this handler, so unadvising its cookie affects no
                    // other subscription.
                    __clsSELTAVOItemInventory_SinkHelper2.m_GetItemDelegate = value;
                    m_aEventSinkHelpers.Add(__clsSELTAVOItemInventory_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsSELTAVOItemInventory_SinkHelper obj = (__clsSELTAVOItemInventory_SinkHelper)m_aEventSinkHelpers[i];
                            // After a match the list shrinks by one; if it was the only entry, the
                            // connection point is released below.
                            if (obj.m_GetItemDelegate != null && obj.m_GetItemDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Only casts the wrapper; no connection point is looked up until the first handler is
        /// added. For a COM wrapper the cast queries for the container interface and throws
        /// InvalidCastException if the object does not support it.
        /// </summary>
        public __clsSELTAVOItemInventory_EventProvider(object RCWObject) {
            m_ConnectionPointContainer = (IConnectionPointContainer)RCWObject;
        }

        /// <summary>
        /// Finalize is virtual, so invoking it through reflection runs the most derived Finalize of
        /// this instance. SuppressFinalize then keeps the garbage collector from running it a
        /// second time.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }

    [CompilerGenerated]
    [EditorBrowsable(EditorBrowsableState.Never)]
    internal sealed partial class __clsCDRUDAObjectValues_EventProvider : __clsCDRUDAObjectValues_Event, IDisposable {
        /// <summary>
        /// Wrapper given to the constructor, seen as a connection point container; queried by Init
        /// whenever the connection point is looked up.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Helpers for Changed handlers, one per add. It is null before the first add and after the
        /// last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null until the first add and again after the last remove released it; add uses this to
        /// decide whether to run Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Same lazy lookup as the provider above, under a different interface ID and called only
        /// while the lock is held.
        /// </summary>
        private void Init() {
            IConnectionPoint obj = null;
            // Interface ID of the outgoing interface this provider subscribes to.
            Guid guid = new Guid("587F4BD4-3198-407C-80F2-FE0D4CFB306F");
            m_ConnectionPointContainer.FindConnectionPoint(ref guid, out obj);
            m_ConnectionPoint = (IConnectionPoint)obj;
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// The only event of this provider, so the last helper in the list is always a Changed
        /// helper, and its removal releases the connection point.
        /// </summary>
        public event __clsCDRUDAObjectValues_ChangedEventHandler Changed {
            add {
                Monitor.Enter(this);
                try {
                    if (m_ConnectionPoint == null) {
                        Init();
                    }
                    __clsCDRUDAObjectValues_SinkHelper __clsCDRUDAObjectValues_SinkHelper2 = new __clsCDRUDAObjectValues_SinkHelper();
                    int value2 = 0;
                    // Each add is a separate COM subscription with its own cookie; if Advise
                    // throws, the helper is not stored and the lock is still released.
                    m_ConnectionPoint.Advise(__clsCDRUDAObjectValues_SinkHelper2, out value2);
                    __clsCDRUDAObjectValues_SinkHelper2.m_dwCookie = value2;
                    // Stores the handler on its own helper so remove can match it by delegate
                    // equality.
                    __clsCDRUDAObjectValues_SinkHelper2.m_ChangedDelegate = value;
                    m_aEventSinkHelpers.Add(__clsCDRUDAObjectValues_SinkHelper2);
                }
                finally {
                    Monitor.Exit(this);
                }
            }
            remove {
                Monitor.Enter(this);
                try {
                    // Nothing was added, or everything was already removed, so there is nothing to
                    // unadvise.
                    if (m_aEventSinkHelpers == null) {
                        return;
                    }
                    // Taken before RemoveAt, so a value of 1 means the list becomes empty and the
                    // connection point can be released.
                    int count = m_aEventSinkHelpers.Count;
                    checked {
                        int num = count - 1;
                        for (int i = 0; i <= num; i++) {
                            __clsCDRUDAObjectValues_SinkHelper obj = (__clsCDRUDAObjectValues_SinkHelper)m_aEventSinkHelpers[i];
                            // Unadvises only the first helper holding an equal delegate; removing
                            // a handler that was never added does nothing.
                            if (obj.m_ChangedDelegate != null && obj.m_ChangedDelegate.Equals(value)) {
                                m_aEventSinkHelpers.RemoveAt(i);
                                m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                                // Example: two Changed handlers give count 2, so the first remove
                                // keeps the connection point and the second, seeing count 1,
                                // releases it and clears both fields.
                                if (count == 1) {
                                    Marshal.ReleaseComObject(m_ConnectionPoint);
                                    m_ConnectionPoint = null;
                                    m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                        }
                    }
                }
                finally {
                    Monitor.Exit(this);
                }
            }
        }

        /// <summary>
        /// Stores the wrapper only; the connection point is found lazily on the first add.
        /// </summary>
        public __clsCDRUDAObjectValues_EventProvider(object RCWObject) {
            m_ConnectionPointContainer = (IConnectionPointContainer)RCWObject;
        }

        /// <summary>
        /// Runs this instance's Finalize through virtual dispatch, then suppresses the collector's
        /// own call so it does not run twice.
        /// </summary>
        public void Dispose() {
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
