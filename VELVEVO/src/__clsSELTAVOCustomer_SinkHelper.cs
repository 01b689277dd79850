/*
 * Routes the three events of the __clsSELTAVOCustomer interface to delegate fields: a line change
 * that carries a short by reference, and two notifications with no parameters. Each method checks
 * only its own field, so handlers can be attached independently, and an event whose handler is
 * unset is ignored.
 */
using System.Runtime.InteropServices;

namespace VELVEVO
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsSELTAVOCustomer_SinkHelper : __clsSELTAVOCustomer
    {
        public __clsSELTAVOCustomer_CustomerARLineChangeEventHandler m_CustomerARLineChangeDelegate;
        public __clsSELTAVOCustomer_CustomerARSumChangeEventHandler m_CustomerARSumChangeDelegate;
        public __clsSELTAVOCustomer_CustomerARAddedQuickPayEventHandler m_CustomerARAddedQuickPayDelegate;
        public int m_dwCookie;

        /// <summary>
        /// The handler receives a by reference, so a value it writes back, say 3 changed to 4, is
        /// what the caller reads after the call returns.
        /// </summary>
        public void CustomerARLineChange(ref short a)
        {
            if (this.m_CustomerARLineChangeDelegate != null)
            {
                this.m_CustomerARLineChangeDelegate(ref a);
                return;
            }
        }

        public void CustomerARSumChange()
        {
            if (this.m_CustomerARSumChangeDelegate != null)
            {
                this.m_CustomerARSumChangeDelegate();
                return;
            }
        }

        public void CustomerARAddedQuickPay()
        {
            if (this.m_CustomerARAddedQuickPayDelegate != null)
            {
                this.m_CustomerARAddedQuickPayDelegate();
                return;
            }
        }

        /// <summary>
        /// The cookie starts at 0 and every delegate starts at null, so a new helper ignores all
        /// three events.
        /// </summary>
        internal __clsSELTAVOCustomer_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_CustomerARLineChangeDelegate = null;
            this.m_CustomerARSumChangeDelegate = null;
            this.m_CustomerARAddedQuickPayDelegate = null;
        }
    }
}
