/*
 * Receives COM event callbacks and hands each one on to a .NET delegate. Each sealed class
 * implements one event interface, and each of its methods invokes the matching public delegate
 * field when it is set. When the field is null the call does nothing. Parameters passed by ref go
 * through the delegate unchanged in form, so a handler can write values back to the COM caller.
 * CS0108 (member hides an inherited member) and CS1591 (missing XML comment on a public member)
 * warnings are turned off for the whole file.
 */
#pragma warning disable CS0108
#pragma warning disable CS1591

namespace VELVEVO
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// FHidden marks the type as hidden in type-library browsers. ClassInterfaceType.None stops COM
    /// from generating a class interface, so COM clients reach this object only through the event
    /// interface it implements.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsSELTAVOSystemOptions_SinkHelper : __clsSELTAVOSystemOptions
    {
        /// <summary>
        /// The one slot for this event. A delegate here may be multicast, so several handlers can
        /// be combined into it. Assigning a new delegate replaces any handlers stored before.
        /// </summary>
        public __clsSELTAVOSystemOptions_ChangedEventHandler m_ChangedDelegate;
        /// <summary>
        /// Set to 0 by the constructor. No member of these classes reads or writes it afterwards.
        /// </summary>
        public int m_dwCookie;

        public void Changed()
        {
            // The null-conditional call makes an event with no handler a silent no-op instead of a
            // NullReferenceException.
            m_ChangedDelegate?.Invoke();
        }

        /// <summary>
        /// Internal, so only code in this assembly can create sinks. Every slot starts empty.
        /// </summary>
        internal __clsSELTAVOSystemOptions_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangedDelegate = null;
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsCDRARTransAppliedTos_SinkHelper : __clsCDRARTransAppliedTos
    {
        public __clsCDRARTransAppliedTos_UpdateTransactionEventHandler m_UpdateTransactionDelegate;
        public int m_dwCookie;

        public void UpdateTransaction()
        {
            m_UpdateTransactionDelegate?.Invoke();
        }

        internal __clsCDRARTransAppliedTos_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_UpdateTransactionDelegate = null;
        }
    }

    /// <summary>
    /// A unit sink carries three independent slots, so attaching a handler for one event leaves the
    /// other two as no-ops.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsSELTAVOUnit_SinkHelper : __clsSELTAVOUnit
    {
        public __clsSELTAVOUnit_ChangeableEventHandler m_ChangeableDelegate;
        public __clsSELTAVOUnit_ChangedEventHandler m_ChangedDelegate;
        public __clsSELTAVOUnit_SetMessageEventHandler m_SetMessageDelegate;
        public int m_dwCookie;

        /// <summary>
        /// Both arguments are ref, so the handler can change the flag and supply a message object
        /// that the COM caller sees after the call returns. With no handler, both come back exactly
        /// as passed in.
        /// </summary>
        public void Changeable(ref bool a, ref clsSELTAVOMessage b)
        {
            m_ChangeableDelegate?.Invoke(ref a, ref b);
        }

        public void Changed()
        {
            m_ChangedDelegate?.Invoke();
        }

        /// <summary>
        /// Here the message comes first and the flag second, the reverse of Changeable, so a
        /// handler must match this order.
        /// </summary>
        public void SetMessage(ref clsSELTAVOMessage a, ref bool b)
        {
            m_SetMessageDelegate?.Invoke(ref a, ref b);
        }

        internal __clsSELTAVOUnit_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangeableDelegate = null;
            this.m_ChangedDelegate = null;
            this.m_SetMessageDelegate = null;
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsCDRUDAValues_SinkHelper : __clsCDRUDAValues
    {
        public __clsCDRUDAValues_ChangedEventHandler m_ChangedDelegate;
        public __clsCDRUDAValues_getUDAMaxValueEventHandler m_getUDAMaxValueDelegate;
        public int m_dwCookie;

        public void Changed()
        {
            m_ChangedDelegate?.Invoke();
        }

        /// <summary>
        /// The handler fills in a maximum by writing to the ref float. If the caller passes 0f and
        /// no handler is set, the caller reads 0f back.
        /// </summary>
        public void getUDAMaxValue(ref float a)
        {
            m_getUDAMaxValueDelegate?.Invoke(ref a);
        }

        internal __clsCDRUDAValues_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangedDelegate = null;
            this.m_getUDAMaxValueDelegate = null;
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsSELTAVOPurchaseOrderLines_SinkHelper : __clsSELTAVOPurchaseOrderLines
    {
        /// <summary>
        /// Eleven of these slots are Get callbacks that ask the handler for purchase-order context
        /// by ref. The other six are notifications.
        /// </summary>
        public __clsSELTAVOPurchaseOrderLines_GetPurchaseOrderOIDEventHandler m_GetPurchaseOrderOIDDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetVendorOIDEventHandler m_GetVendorOIDDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetTaxStampOIDEventHandler m_GetTaxStampOIDDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetDateExpectedEventHandler m_GetDateExpectedDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetStatusEventHandler m_GetStatusDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetDateOrderedEventHandler m_GetDateOrderedDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetOrderTypeEventHandler m_GetOrderTypeDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetTaxJurisdictionEventHandler m_GetTaxJurisdictionDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetVendorPaymentTermEventHandler m_GetVendorPaymentTermDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetVendorEventHandler m_GetVendorDelegate;
        public __clsSELTAVOPurchaseOrderLines_GetDefaultPOReasonEventHandler m_GetDefaultPOReasonDelegate;
        public __clsSELTAVOPurchaseOrderLines_ChangedEventHandler m_ChangedDelegate;
        public __clsSELTAVOPurchaseOrderLines_LineChangedEventHandler m_LineChangedDelegate;
        public __clsSELTAVOPurchaseOrderLines_ChangeableEventHandler m_ChangeableDelegate;
        public __clsSELTAVOPurchaseOrderLines_StatusChangedEventHandler m_StatusChangedDelegate;
        public __clsSELTAVOPurchaseOrderLines_SetMessageEventHandler m_SetMessageDelegate;
        public __clsSELTAVOPurchaseOrderLines_UpdateSummaryEventHandler m_UpdateSummaryDelegate;
        public int m_dwCookie;

        public void GetPurchaseOrderOID(ref int a)
        {
            // A multicast delegate with ref parameters runs its handlers in order, and each
            // handler sees the value the previous one wrote. If one handler sets 42 and a later
            // one sets 7, the caller gets 7.
            m_GetPurchaseOrderOIDDelegate?.Invoke(ref a);
        }

        public void GetVendorOID(ref int a)
        {
            m_GetVendorOIDDelegate?.Invoke(ref a);
        }

        public void GetTaxStampOID(ref int a)
        {
            m_GetTaxStampOIDDelegate?.Invoke(ref a);
        }

        /// <summary>
        /// DateTime is a value type passed by ref. Without a handler, the caller's own date comes
        /// back untouched.
        /// </summary>
        public void GetDateExpected(ref System.DateTime a)
        {
            m_GetDateExpectedDelegate?.Invoke(ref a);
        }

        public void GetStatus(ref short a)
        {
            m_GetStatusDelegate?.Invoke(ref a);
        }

        public void GetDateOrdered(ref System.DateTime a)
        {
            m_GetDateOrderedDelegate?.Invoke(ref a);
        }

        public void GetOrderType(ref short a)
        {
            m_GetOrderTypeDelegate?.Invoke(ref a);
        }

        /// <summary>
        /// The handler can replace the object reference itself, not just change its members. The
        /// caller then holds whatever object the handler assigned.
        /// </summary>
        public void GetTaxJurisdiction(ref clsSELTAVOTaxJurisdiction a)
        {
            m_GetTaxJurisdictionDelegate?.Invoke(ref a);
        }

        public void GetVendorPaymentTerm(ref clsSELTAVOVendorPaymentTerm a)
        {
            m_GetVendorPaymentTermDelegate?.Invoke(ref a);
        }

        public void GetVendor(ref clsSELTAVOVendor a)
        {
            m_GetVendorDelegate?.Invoke(ref a);
        }

        public void GetDefaultPOReason(ref clsCDRPOAdjustmentReason a)
        {
            m_GetDefaultPOReasonDelegate?.Invoke(ref a);
        }

        public void Changed()
        {
            m_ChangedDelegate?.Invoke();
        }

        /// <summary>
        /// The short names a line index supplied by the caller. Because it is passed by ref, a
        /// handler could also overwrite it.
        /// </summary>
        public void LineChanged(ref short a)
        {
            m_LineChangedDelegate?.Invoke(ref a);
        }

        public void Changeable(ref bool a, ref clsSELTAVOMessage b)
        {
            m_ChangeableDelegate?.Invoke(ref a, ref b);
        }

        public void StatusChanged(ref short a)
        {
            m_StatusChangedDelegate?.Invoke(ref a);
        }

        public void SetMessage(ref clsSELTAVOMessage a, ref bool b)
        {
            m_SetMessageDelegate?.Invoke(ref a, ref b);
        }

        public void UpdateSummary()
        {
            m_UpdateSummaryDelegate?.Invoke();
        }

        /// <summary>
        /// All seventeen delegate slots are cleared explicitly, so each purchase-order event stays
        /// a no-op until its own field is assigned.
        /// </summary>
        internal __clsSELTAVOPurchaseOrderLines_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_GetPurchaseOrderOIDDelegate = null;
            this.m_GetVendorOIDDelegate = null;
            this.m_GetTaxStampOIDDelegate = null;
            this.m_GetDateExpectedDelegate = null;
            this.m_GetStatusDelegate = null;
            this.m_GetDateOrderedDelegate = null;
            this.m_GetOrderTypeDelegate = null;
            this.m_GetTaxJurisdictionDelegate = null;
            this.m_GetVendorPaymentTermDelegate = null;
            this.m_GetVendorDelegate = null;
            this.m_GetDefaultPOReasonDelegate = null;
            this.m_ChangedDelegate = null;
            this.m_LineChangedDelegate = null;
            this.m_ChangeableDelegate = null;
            this.m_StatusChangedDelegate = null;
            this.m_SetMessageDelegate = null;
            this.m_UpdateSummaryDelegate = null;
        }
    }
}
