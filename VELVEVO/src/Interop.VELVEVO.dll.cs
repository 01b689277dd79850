/*
 * Three sealed classes each implement an interface by relaying every one of its methods to a
 * handler held in a matching public delegate field. A call with no handler assigned returns at
 * once, so any ref arguments come back as they went in. With a handler assigned, whatever the
 * handler writes to a ref argument reaches the caller, and that is how values such as units,
 * costs, prices and an item are handed back. The m_dwCookie fields are only set to zero here and
 * nothing in these classes reads them.
 */
namespace VELVEVO
{
    
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so callers reach the
    /// object only through the interface it implements; FHidden marks the type as hidden in type
    /// library browsers.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __clsSELTAVOItemInventory_SinkHelper : __clsSELTAVOItemInventory
    {
        public System.Int32 m_dwCookie;
        
        /// <summary>
        /// Each of the nine delegate fields below backs the method with the same base name, and
        /// while a field is null that method does nothing.
        /// </summary>
        public __clsSELTAVOItemInventory_GetStdSellUnitEventHandler m_GetStdSellUnitDelegate;
        
        public __clsSELTAVOItemInventory_GetMultiplierEventHandler m_GetMultiplierDelegate;
        
        public __clsSELTAVOItemInventory_GetNetCostEventHandler m_GetNetCostDelegate;
        
        public __clsSELTAVOItemInventory_GetUnitNetCostEventHandler m_GetUnitNetCostDelegate;
        
        public __clsSELTAVOItemInventory_GetNetCostWithTaxFindJurEventHandler m_GetNetCostWithTaxFindJurDelegate;
        
        public __clsSELTAVOItemInventory_GetListPriceEventHandler m_GetListPriceDelegate;
        
        public __clsSELTAVOItemInventory_GetUnitListPriceEventHandler m_GetUnitListPriceDelegate;
        
        public __clsSELTAVOItemInventory_GetListPriceWithTaxFindJurEventHandler m_GetListPriceWithTaxFindJurDelegate;
        
        public __clsSELTAVOItemInventory_GetItemEventHandler m_GetItemDelegate;
        
        /// <summary>
        /// The Int16 is passed by ref so the handler can set the result. With a multicast delegate
        /// each target runs in turn and sees the value left by the one before, so handlers setting
        /// 3 and then 5 leave the caller with 5.
        /// </summary>
        public void GetStdSellUnit(ref System.Int16 a)
        {
            if (this.m_GetStdSellUnitDelegate != null)
            {
                this.m_GetStdSellUnitDelegate(ref a);
                return;
            }
        }
        
        /// <summary>
        /// Both Int16 values are ref, so a handler can read either one, overwrite either one, or do
        /// both.
        /// </summary>
        public void GetMultiplier(ref System.Int16 a, ref System.Int16 b)
        {
            if (this.m_GetMultiplierDelegate != null)
            {
                this.m_GetMultiplierDelegate(ref a, ref b);
                return;
            }
        }
        
        /// <summary>
        /// Without a handler the caller's decimal is returned untouched, so the caller sees
        /// whatever value it passed in.
        /// </summary>
        public void GetNetCost(ref System.Decimal a)
        {
            if (this.m_GetNetCostDelegate != null)
            {
                this.m_GetNetCostDelegate(ref a);
                return;
            }
        }
        
        public void GetUnitNetCost(ref System.Int16 a, ref System.Decimal b)
        {
            if (this.m_GetUnitNetCostDelegate != null)
            {
                this.m_GetUnitNetCostDelegate(ref a, ref b);
                return;
            }
        }
        
        /// <summary>
        /// The decimal and the Int32 are both ref, so one call can hand back a cost and an integer
        /// together.
        /// </summary>
        public void GetNetCostWithTaxFindJur(ref System.Decimal a, ref System.Int32 b)
        {
            if (this.m_GetNetCostWithTaxFindJurDelegate != null)
            {
                this.m_GetNetCostWithTaxFindJurDelegate(ref a, ref b);
                return;
            }
        }
        
        public void GetListPrice(ref System.Decimal a)
        {
            if (this.m_GetListPriceDelegate != null)
            {
                this.m_GetListPriceDelegate(ref a);
                return;
            }
        }
        
        public void GetUnitListPrice(ref System.Int16 a, ref System.Decimal b)
        {
            if (this.m_GetUnitListPriceDelegate != null)
            {
                this.m_GetUnitListPriceDelegate(ref a, ref b);
                return;
            }
        }
        
        public void GetListPriceWithTaxFindJur(ref System.Decimal a, ref System.Int32 b)
        {
            if (this.m_GetListPriceWithTaxFindJurDelegate != null)
            {
                this.m_GetListPriceWithTaxFindJurDelegate(ref a, ref b);
                return;
            }
        }
        
        /// <summary>
        /// The handler may replace the object reference itself. Without one, the caller's
        /// reference, null included, comes back unchanged.
        /// </summary>
        public void GetItem(ref VELVEVO.clsSELTAVOItem a)
        {
            if (this.m_GetItemDelegate != null)
            {
                this.m_GetItemDelegate(ref a);
                return;
            }
        }
        
        /// <summary>
        /// The constructor is internal, so only code in this assembly creates the sink, and every
        /// handler starts out null.
        /// </summary>
        internal __clsSELTAVOItemInventory_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_GetStdSellUnitDelegate = null;
            this.m_GetMultiplierDelegate = null;
            this.m_GetNetCostDelegate = null;
            this.m_GetUnitNetCostDelegate = null;
            this.m_GetNetCostWithTaxFindJurDelegate = null;
            this.m_GetListPriceDelegate = null;
            this.m_GetUnitListPriceDelegate = null;
            this.m_GetListPriceWithTaxFindJurDelegate = null;
            this.m_GetItemDelegate = null;
        }
    }
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __clsCDRUDAObjectValues_SinkHelper : __clsCDRUDAObjectValues
    {
        
        public System.Int32 m_dwCookie;
        
        public __clsCDRUDAObjectValues_ChangedEventHandler m_ChangedDelegate;
        
        /// <summary>
        /// Changed carries no arguments, so it only signals the handler and hands nothing back.
        /// </summary>
        public void Changed()
        {
            if (this.m_ChangedDelegate != null)
            {
                this.m_ChangedDelegate();
                return;
            }
        }
        
        internal __clsCDRUDAObjectValues_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangedDelegate = null;
        }
    }
    
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public sealed class __clsSELTAVOCustomerAR_SinkHelper : __clsSELTAVOCustomerAR
    {
        
        public System.Int32 m_dwCookie;
        
        public __clsSELTAVOCustomerAR_LineChangeEventHandler m_LineChangeDelegate;
        
        public __clsSELTAVOCustomerAR_SummaryChangeEventHandler m_SummaryChangeDelegate;
        
        /// <summary>
        /// The Int16 is ref, so a handler can write a new value that the caller then reads.
        /// </summary>
        public void LineChange(ref System.Int16 a)
        {
            if (this.m_LineChangeDelegate != null)
            {
                this.m_LineChangeDelegate(ref a);
                return;
            }
        }
        
        public void SummaryChange()
        {
            if (this.m_SummaryChangeDelegate != null)
            {
                this.m_SummaryChangeDelegate();
                return;
            }
        }
        
        /// <summary>
        /// Both handlers start null, so LineChange and SummaryChange are no-ops until a delegate is
        /// assigned.
        /// </summary>
        internal __clsSELTAVOCustomerAR_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_LineChangeDelegate = null;
            this.m_SummaryChangeDelegate = null;
        }
    }
}
