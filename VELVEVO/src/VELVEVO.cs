/*
 * Two hidden COM-visible sink classes take calls made through the __clsSELTAVOItemCostings and
 * __clsSELTAVOSalesOrderLines interfaces and pass each one to the matching public delegate field,
 * so .NET code can react by assigning a handler. Each interface method checks its own delegate and
 * calls it with the same arguments when one is set. When none is set, the call returns at once and
 * does nothing. Many parameters are passed by ref, so a handler can write values back to the
 * caller; this is how the Get methods return an answer. Both constructors are internal and leave
 * every delegate null and the cookie at zero, so handlers must be assigned afterwards.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None stops a class interface from being generated, so COM callers reach
    /// the object only through the interface it implements; FHidden keeps the type out of
    /// type-library browsers.
    /// </summary>
    [TypeLibType((System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)), ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsSELTAVOItemCostings_SinkHelper : __clsSELTAVOItemCostings
    {
        // Public Fields
        public __clsSELTAVOItemCostings_isChangedEventHandler m_isChangedDelegate;
        /// <summary>
        /// Starts at 0 and is public so code outside the class can store and read it; nothing in
        /// this class reads it.
        /// </summary>
        public int m_dwCookie;

        // Methods
        public void isChanged()
        {
            // A null delegate means no handler is attached, so the notification is dropped without
            // an error.
            if (m_isChangedDelegate != null)
            {
                // If several handlers were combined into this delegate, they run in the order they
                // were added.
                m_isChangedDelegate();
            }
            return;
        }

        /// <summary>
        /// Internal, so only this assembly can create the sink; until m_isChangedDelegate is
        /// assigned, isChanged has no effect.
        /// </summary>
        internal __clsSELTAVOItemCostings_SinkHelper()
        {
            m_dwCookie = 0;
            m_isChangedDelegate = null;
        }
    }

    /// <summary>
    /// Same attributes and the same forward-if-set pattern as the item-costings sink, but with one
    /// delegate field per method of the sales-order-lines interface.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType((System.Runtime.InteropServices.TypeLibTypeFlags.FHidden))]
    public sealed class __clsSELTAVOSalesOrderLines_SinkHelper : __clsSELTAVOSalesOrderLines
    {
        // Public Fields
        public __clsSELTAVOSalesOrderLines_ChangeableEventHandler m_ChangeableDelegate;
        public __clsSELTAVOSalesOrderLines_ChangedEventHandler m_ChangedDelegate;
        public __clsSELTAVOSalesOrderLines_LineChangedEventHandler m_LineChangedDelegate;
        public __clsSELTAVOSalesOrderLines_UpdateSummaryEventHandler m_UpdateSummaryDelegate;
        public __clsSELTAVOSalesOrderLines_StatusChangedEventHandler m_StatusChangedDelegate;
        public __clsSELTAVOSalesOrderLines_SetMessageEventHandler m_SetMessageDelegate;
        /// <summary>
        /// The Get delegates from here on answer a query: their handlers write the result into the
        /// ref argument the caller passed.
        /// </summary>
        public __clsSELTAVOSalesOrderLines_GetSalesOrderOIDEventHandler m_GetSalesOrderOIDDelegate;
        public __clsSELTAVOSalesOrderLines_GetCustomerEventHandler m_GetCustomerDelegate;
        public __clsSELTAVOSalesOrderLines_GetTaxJurisdictionEventHandler m_GetTaxJurisdictionDelegate;
        public __clsSELTAVOSalesOrderLines_GetPricingGroupEventHandler m_GetPricingGroupDelegate;
        public __clsSELTAVOSalesOrderLines_GetPaymentTermEventHandler m_GetPaymentTermDelegate;
        public __clsSELTAVOSalesOrderLines_GetExcludeFromAllowancesEventHandler m_GetExcludeFromAllowancesDelegate;
        public __clsSELTAVOSalesOrderLines_GetAcceptsSubstitutionsEventHandler m_GetAcceptsSubstitutionsDelegate;
        public __clsSELTAVOSalesOrderLines_GetStatusEventHandler m_GetStatusDelegate;
        public __clsSELTAVOSalesOrderLines_GetRequestedDeliveryDateEventHandler m_GetRequestedDeliveryDateDelegate;
        public __clsSELTAVOSalesOrderLines_GetOrderedDateEventHandler m_GetOrderedDateDelegate;
        public __clsSELTAVOSalesOrderLines_GetSalesRepEventHandler m_GetSalesRepDelegate;
        public __clsSELTAVOSalesOrderLines_GetDefaultCreditReasonEventHandler m_GetDefaultCreditReasonDelegate;
        public __clsSELTAVOSalesOrderLines_GetOrderTypeEventHandler m_GetOrderTypeDelegate;
        /// <summary>
        /// Set to 0 by the constructor like the other sink's cookie; no method here reads it.
        /// </summary>
        public int m_dwCookie;

        // Methods
        public void Changeable(ref bool a, ref clsSELTAVOMessage b)
        {
            // Both arguments are by ref, so a handler can set the flag a and supply a message b
            // for the caller to read; with no handler both keep the caller's values.
            if (m_ChangeableDelegate != null)
            {
                // Combined handlers share the same refs, so each later one sees what an earlier
                // one wrote; if the first sets a to false and the second leaves it alone, the
                // caller receives false.
                m_ChangeableDelegate(ref a, ref b);
            }
            return;
        }

        public void Changed()
        {
            if (m_ChangedDelegate != null)
            {
                m_ChangedDelegate();
            }
            return;
        }

        public void GetAcceptsSubstitutions(ref bool a)
        {
            if (m_GetAcceptsSubstitutionsDelegate != null)
            {
                m_GetAcceptsSubstitutionsDelegate(ref a);
            }
            return;
        }

        public void GetCustomer(ref clsSELTAVOCustomer a)
        {
            // With no handler, a stays whatever reference the caller passed in, which may be null.
            if (m_GetCustomerDelegate != null)
            {
                m_GetCustomerDelegate(ref a);
            }
            return;
        }

        public void GetDefaultCreditReason(ref clsSELTAVOCreditReason a)
        {
            if (m_GetDefaultCreditReasonDelegate != null)
            {
                m_GetDefaultCreditReasonDelegate(ref a);
            }
            return;
        }

        public void GetExcludeFromAllowances(ref bool a)
        {
            if (m_GetExcludeFromAllowancesDelegate != null)
            {
                m_GetExcludeFromAllowancesDelegate(ref a);
            }
            return;
        }

        public void GetOrderedDate(ref DateTime a)
        {
            // With no handler the caller's DateTime is not changed; for example, DateTime.MinValue
            // stays DateTime.MinValue.
            if (m_GetOrderedDateDelegate != null)
            {
                m_GetOrderedDateDelegate(ref a);
            }
            return;
        }

        public void GetOrderType(ref short a)
        {
            // The handler supplies a short code; this class gives the values no meaning and passes
            // them through unchanged.
            if (m_GetOrderTypeDelegate != null)
            {
                m_GetOrderTypeDelegate(ref a);
            }
            return;
        }

        public void GetPaymentTerm(ref clsSELTAVOPaymentTerm a)
        {
            if (m_GetPaymentTermDelegate != null)
            {
                m_GetPaymentTermDelegate(ref a);
            }
            return;
        }

        public void GetPricingGroup(ref clsSELTAVOPricingGroup a)
        {
            if (m_GetPricingGroupDelegate != null)
            {
                m_GetPricingGroupDelegate(ref a);
            }
            return;
        }

        public void GetRequestedDeliveryDate(ref DateTime a)
        {
            if (m_GetRequestedDeliveryDateDelegate != null)
            {
                m_GetRequestedDeliveryDateDelegate(ref a);
            }
            return;
        }

        public void GetSalesOrderOID(ref int a)
        {
            // The handler writes the integer id into a; without one, the caller's value comes back
            // as it went in.
            if (m_GetSalesOrderOIDDelegate != null)
            {
                m_GetSalesOrderOIDDelegate(ref a);
            }
            return;
        }

        public void GetSalesRep(ref clsSELTAVOSalesRep a)
        {
            if (m_GetSalesRepDelegate != null)
            {
                m_GetSalesRepDelegate(ref a);
            }
            return;
        }

        public void GetStatus(ref short a)
        {
            if (m_GetStatusDelegate != null)
            {
                m_GetStatusDelegate(ref a);
            }
            return;
        }

        public void GetTaxJurisdiction(ref clsSELTAVOTaxJurisdiction a)
        {
            if (m_GetTaxJurisdictionDelegate != null)
            {
                m_GetTaxJurisdictionDelegate(ref a);
            }
            return;
        }

        public void LineChanged(ref short a)
        {
            // The short is passed by ref, so a handler may also change it before the caller
            // continues.
            if (m_LineChangedDelegate != null)
            {
                m_LineChangedDelegate(ref a);
            }
            return;
        }

        public void SetMessage(ref clsSELTAVOMessage a, ref bool b)
        {
            // The argument order is the reverse of Changeable's: the message comes first and the
            // flag second, so handlers for the two must not be swapped.
            if (m_SetMessageDelegate != null)
            {
                m_SetMessageDelegate(ref a, ref b);
            }
            return;
        }

        public void StatusChanged(ref short a)
        {
            if (m_StatusChangedDelegate != null)
            {
                m_StatusChangedDelegate(ref a);
            }
            return;
        }

        public void UpdateSummary()
        {
            // Takes no arguments, so a handler can only react to the call; nothing is returned to
            // the caller.
            if (m_UpdateSummaryDelegate != null)
            {
                m_UpdateSummaryDelegate();
            }
            return;
        }

        internal __clsSELTAVOSalesOrderLines_SinkHelper()
        {
            // Every delegate starts null, so each interface method does nothing until its own
            // field is assigned; handlers can be attached one at a time.
            m_dwCookie = 0;
            m_ChangeableDelegate = null;
            m_ChangedDelegate = null;
            m_LineChangedDelegate = null;
            m_UpdateSummaryDelegate = null;
            m_StatusChangedDelegate = null;
            m_SetMessageDelegate = null;
            m_GetSalesOrderOIDDelegate = null;
            m_GetCustomerDelegate = null;
            m_GetTaxJurisdictionDelegate = null;
            m_GetPricingGroupDelegate = null;
            m_GetPaymentTermDelegate = null;
            m_GetExcludeFromAllowancesDelegate = null;
            m_GetAcceptsSubstitutionsDelegate = null;
            m_GetStatusDelegate = null;
            m_GetRequestedDeliveryDateDelegate = null;
            m_GetOrderedDateDelegate = null;
            m_GetSalesRepDelegate = null;
            m_GetDefaultCreditReasonDelegate = null;
            m_GetOrderTypeDelegate = null;
        }
    }
}

#pragma warning restore 1591
