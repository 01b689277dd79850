/*
 * Implements the __clsSELTAVOPurchaseOrder interface by routing its four calls to four public
 * delegate fields. LineChange and StatusChange pass their short argument on by reference, while
 * SummaryChange and UpdateSummary pass nothing. Any call whose field is null is ignored.
 */
namespace VELVEVO
{
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsSELTAVOPurchaseOrder_SinkHelper : __clsSELTAVOPurchaseOrder
    {
        public __clsSELTAVOPurchaseOrder_StatusChangeEventHandler m_StatusChangeDelegate;
        public __clsSELTAVOPurchaseOrder_LineChangeEventHandler m_LineChangeDelegate;
        public __clsSELTAVOPurchaseOrder_SummaryChangeEventHandler m_SummaryChangeDelegate;
        public __clsSELTAVOPurchaseOrder_UpdateSummaryEventHandler m_UpdateSummaryDelegate;
        /// <summary>
        /// Initialised to zero, and this class itself never reads it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// All four handlers start as null, so incoming calls do nothing until they are assigned.
        /// </summary>
        internal __clsSELTAVOPurchaseOrder_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_StatusChangeDelegate = null;
            this.m_LineChangeDelegate = null;
            this.m_SummaryChangeDelegate = null;
            this.m_UpdateSummaryDelegate = null;
        }

        /// <summary>
        /// Passes a by reference, so a new value set by the handler reaches the caller, whereas
        /// with no handler a stays unchanged.
        /// </summary>
        public void LineChange(ref short a)
        {
            if (this.m_LineChangeDelegate != null)
            {
                this.m_LineChangeDelegate(ref a);
            }
        }

        public void StatusChange(ref short a)
        {
            if (this.m_StatusChangeDelegate != null)
            {
                this.m_StatusChangeDelegate(ref a);
            }
        }

        /// <summary>
        /// Without a handler the call returns at once and nothing else happens.
        /// </summary>
        public void SummaryChange()
        {
            if (this.m_SummaryChangeDelegate != null)
            {
                this.m_SummaryChangeDelegate();
            }
        }

        public void UpdateSummary()
        {
            if (this.m_UpdateSummaryDelegate != null)
            {
                this.m_UpdateSummaryDelegate();
            }
        }
    }
}
