/*
 * Forwards the events of the __clsCDRUDAObjectValue interface to delegates kept in public fields.
 * Each method calls only its own delegate, and an event that arrives while that field is null is
 * dropped.
 */
using System.Runtime.InteropServices;

namespace VELVEVO
{
    /// <summary>
    /// ClassInterfaceType.None exposes only the implemented interface to COM, not a generated class
    /// interface, and FHidden hides the type from type-library browsers.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsCDRUDAObjectValue_SinkHelper : __clsCDRUDAObjectValue
    {
        public __clsCDRUDAObjectValue_UDAValueChangedEventHandler m_UDAValueChangedDelegate;
        public __clsCDRUDAObjectValue_UDAObjectValueMessageEventHandler m_UDAObjectValueMessageDelegate;
        public int m_dwCookie;

        public void UDAValueChanged()
        {
            if (this.m_UDAValueChangedDelegate != null)
            {
                this.m_UDAValueChangedDelegate();
                return;
            }
        }

        /// <summary>
        /// Because a is passed by reference, a handler that replaces the message hands the new
        /// object back to the caller.
        /// </summary>
        public void UDAObjectValueMessage(ref clsSELTAVOMessage a)
        {
            if (this.m_UDAObjectValueMessageDelegate != null)
            {
                this.m_UDAObjectValueMessageDelegate(ref a);
                return;
            }
        }

        internal __clsCDRUDAObjectValue_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_UDAValueChangedDelegate = null;
            this.m_UDAObjectValueMessageDelegate = null;
        }
    }
}
