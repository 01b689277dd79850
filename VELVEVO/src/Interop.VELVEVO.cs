/*
 * Routes COM event callbacks to .NET delegates. Each sealed class implements one event interface,
 * and every interface method calls a matching public delegate field when that field is non-null;
 * otherwise it returns without doing anything. Handlers are attached by assigning those fields
 * directly. Apart from the delegates, each class holds only an integer cookie that starts at zero.
 * Two callbacks pass a value by reference, so their handlers can change what the caller reads
 * back.
 */
namespace VELVEVO
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None exposes only the implemented event interface to COM, and FHidden
    /// keeps the type out of type-library browsers.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsCDRARTransAppliedTo_SinkHelper : __clsCDRARTransAppliedTo
    {
        public __clsCDRARTransAppliedTo_UpdateTransAppliedTosEventHandler m_UpdateTransAppliedTosDelegate;
        public __clsCDRARTransAppliedTo_UpdateTransactionEventHandler m_UpdateTransactionDelegate;
        /// <summary>
        /// Starts at zero, and no method in this class reads or changes it, so it holds whatever
        /// value outside code assigns.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only code in this assembly can create instances. Every delegate starts
        /// null, so each callback is a no-op until a handler is assigned.
        /// </summary>
        internal __clsCDRARTransAppliedTo_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_UpdateTransAppliedTosDelegate = null;
            this.m_UpdateTransactionDelegate = null;
        }

        public void UpdateTransAppliedTos()
        {
            // With no handler attached, the event is dropped and the call simply returns.
            if (this.m_UpdateTransAppliedTosDelegate != null)
            {
                this.m_UpdateTransAppliedTosDelegate();
            }
        }

        public void UpdateTransaction()
        {
            if (this.m_UpdateTransactionDelegate != null)
            {
                this.m_UpdateTransactionDelegate();
            }
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsCDRARTransaction_SinkHelper : __clsCDRARTransaction
    {
        /// <summary>
        /// One delegate for each event method below. Each can be set on its own, and leaving one
        /// unset disables only its own callback.
        /// </summary>
        public __clsCDRARTransaction_UpdateTransactionUIEventHandler m_UpdateTransactionUIDelegate;
        public __clsCDRARTransaction_UpdateTransAppliedTosUIEventHandler m_UpdateTransAppliedTosUIDelegate;
        public __clsCDRARTransaction_UpdateTransactionGridUIEventHandler m_UpdateTransactionGridUIDelegate;
        public int m_dwCookie;

        internal __clsCDRARTransaction_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_UpdateTransactionUIDelegate = null;
            this.m_UpdateTransAppliedTosUIDelegate = null;
            this.m_UpdateTransactionGridUIDelegate = null;
        }

        public void UpdateTransactionUI()
        {
            if (this.m_UpdateTransactionUIDelegate != null)
            {
                this.m_UpdateTransactionUIDelegate();
            }
        }

        public void UpdateTransAppliedTosUI()
        {
            if (this.m_UpdateTransAppliedTosUIDelegate != null)
            {
                this.m_UpdateTransAppliedTosUIDelegate();
            }
        }

        public void UpdateTransactionGridUI()
        {
            if (this.m_UpdateTransactionGridUIDelegate != null)
            {
                this.m_UpdateTransactionGridUIDelegate();
            }
        }
    }

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsSELTAVOCustomerItemPricings_SinkHelper : __clsSELTAVOCustomerItemPricings
    {
        public __clsSELTAVOCustomerItemPricings_isChangedEventHandler m_isChangedDelegate;
        public int m_dwCookie;

        internal __clsSELTAVOCustomerItemPricings_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_isChangedDelegate = null;
        }

        public void isChanged()
        {
            if (this.m_isChangedDelegate != null)
            {
                this.m_isChangedDelegate();
            }
        }
    }

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsSELTAVOCategories_SinkHelper : __clsSELTAVOCategories
    {
        public __clsSELTAVOCategories_AskToCreateEventHandler m_AskToCreateDelegate;
        public int m_dwCookie;

        internal __clsSELTAVOCategories_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_AskToCreateDelegate = null;
        }

        public void AskToCreate()
        {
            if (this.m_AskToCreateDelegate != null)
            {
                this.m_AskToCreateDelegate();
            }
        }
    }

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsCDRUDAValue_SinkHelper : __clsCDRUDAValue
    {
        public __clsCDRUDAValue_getUDAMaxValueEventHandler m_getUDAMaxValueDelegate;
        public int m_dwCookie;

        internal __clsCDRUDAValue_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_getUDAMaxValueDelegate = null;
        }

        /// <summary>
        /// The handler gets the caller's variable by reference. If the field holds a multicast
        /// delegate, each handler sees the value left by the one before it: for a = 10 and two
        /// handlers that each double it, the caller gets 40. With no handler, a comes back
        /// unchanged.
        /// </summary>
        public void getUDAMaxValue(ref float a)
        {
            if (this.m_getUDAMaxValueDelegate != null)
            {
                this.m_getUDAMaxValueDelegate(ref a);
            }
        }
    }

    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class __clsSELTAVOItem_SinkHelper : __clsSELTAVOItem
    {
        public __clsSELTAVOItem_StampableEventHandler m_StampableDelegate;
        public int m_dwCookie;

        internal __clsSELTAVOItem_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_StampableDelegate = null;
        }

        /// <summary>
        /// Same by-reference pattern: a handler can set a to true or false and the caller reads
        /// that result. With no handler, the caller's value stays as it was.
        /// </summary>
        public void Stampable(ref bool a)
        {
            if (this.m_StampableDelegate != null)
            {
                this.m_StampableDelegate(ref a);
            }
        }
    }
}
