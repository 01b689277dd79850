/*
 * Relays the five events of the __clsSELTAVOSalesOrder interface to delegate fields of matching
 * types: status, line and summary changes, a summary update, and progress-bar updates. Each method
 * null-checks only its own field before calling it. Any subset of handlers can therefore be set,
 * and the events without a handler are ignored.
 */
using System.Runtime.InteropServices;

namespace VELVEVO
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsSELTAVOSalesOrder_SinkHelper : __clsSELTAVOSalesOrder
    {
        public __clsSELTAVOSalesOrder_StatusChangeEventHandler m_StatusChangeDelegate;
        public __clsSELTAVOSalesOrder_LineChangeEventHandler m_LineChangeDelegate;
        public __clsSELTAVOSalesOrder_SummaryChangeEventHandler m_SummaryChangeDelegate;
        public __clsSELTAVOSalesOrder_UpdateSummaryEventHandler m_UpdateSummaryDelegate;
        public __clsSELTAVOSalesOrder_UpdateProgressBarEventHandler m_UpdateProgressBarDelegate;
        public int m_dwCookie;

        /// <summary>
        /// Both status and line changes pass a by reference, so a handler may overwrite the short
        /// and the caller sees the new value.
        /// </summary>
        public void StatusChange(ref short a)
        {
            if (this.m_StatusChangeDelegate != null)
            {
                this.m_StatusChangeDelegate(ref a);
                return;
            }
        }

        public void LineChange(ref short a)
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

        public void UpdateSummary()
        {
            if (this.m_UpdateSummaryDelegate != null)
            {
                this.m_UpdateSummaryDelegate();
                return;
            }
        }

        /// <summary>
        /// Both arguments pass by reference, so a handler can change a or replace b with a new
        /// string, and those values return to the event source.
        /// </summary>
        public void UpdateProgressBar(ref short a, ref string b)
        {
            if (this.m_UpdateProgressBarDelegate != null)
            {
                this.m_UpdateProgressBarDelegate(ref a, ref b);
                return;
            }
        }

        /// <summary>
        /// The constructor is internal, so code outside this assembly cannot create the helper, and
        /// all five delegates start null.
        /// </summary>
        internal __clsSELTAVOSalesOrder_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_StatusChangeDelegate = null;
            this.m_LineChangeDelegate = null;
            this.m_SummaryChangeDelegate = null;
            this.m_UpdateSummaryDelegate = null;
            this.m_UpdateProgressBarDelegate = null;
        }
    }
}
