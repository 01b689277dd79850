/*
 * Applies the same pattern to the __clsCDRUDA interface: UDAObjectValueChanged and
 * UDAObjectValueMessage each invoke their matching delegate field when it is set, and otherwise
 * return without effect.
 */
using System.Runtime.InteropServices;

namespace VELVEVO
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsCDRUDA_SinkHelper : __clsCDRUDA
    {
        public __clsCDRUDA_UDAObjectValueChangedEventHandler m_UDAObjectValueChangedDelegate;
        public __clsCDRUDA_UDAObjectValueMessageEventHandler m_UDAObjectValueMessageDelegate;
        public int m_dwCookie;

        public void UDAObjectValueChanged()
        {
            if (this.m_UDAObjectValueChangedDelegate != null)
            {
                this.m_UDAObjectValueChangedDelegate();
                return;
            }
        }

        /// <summary>
        /// The ref parameter flows through to the handler, so changes the handler makes to a reach
        /// whatever raised the event.
        /// </summary>
        public void UDAObjectValueMessage(ref clsSELTAVOMessage a)
        {
            if (this.m_UDAObjectValueMessageDelegate != null)
            {
                this.m_UDAObjectValueMessageDelegate(ref a);
                return;
            }
        }

        /// <summary>
        /// The constructor is internal, so only this assembly can create the helper. The delegates
        /// start null, so code holding the instance must assign them before any event does
        /// anything.
        /// </summary>
        internal __clsCDRUDA_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_UDAObjectValueChangedDelegate = null;
            this.m_UDAObjectValueMessageDelegate = null;
        }
    }
}
