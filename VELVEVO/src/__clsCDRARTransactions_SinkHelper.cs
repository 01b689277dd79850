/*
 * Implements the transaction-list notification interface by forwarding each incoming call to the
 * matching public delegate field. A field left null turns its call into a no-op.
 */
namespace VELVEVO
{
    using System.Runtime.InteropServices;
    using System.Security.Permissions;

    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __clsCDRARTransactions_SinkHelper : __clsCDRARTransactions
    {
        public __clsCDRARTransactions_ChangedEventHandler m_ChangedDelegate;
        public __clsCDRARTransactions_ChangeableEventHandler m_ChangeableDelegate;
        public __clsCDRARTransactions_LineChangedEventHandler m_LineChangedDelegate;
        /// <summary>
        /// Set to zero here and never read or written again within this class.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Starts with every handler null, so calls are ignored until a caller assigns the delegate
        /// fields.
        /// </summary>
        internal __clsCDRARTransactions_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_ChangedDelegate = null;
            this.m_ChangeableDelegate = null;
            this.m_LineChangedDelegate = null;
        }

        public void Changed()
        {
            // When no handler is set, the notification is dropped without error.
            if (this.m_ChangedDelegate != null)
            {
                this.m_ChangedDelegate();
            }
        }

        /// <summary>
        /// Both arguments are passed through by reference, so any change the handler makes to the
        /// flag or message returns to the COM caller.
        /// </summary>
        public void Changeable(ref bool a, ref clsSELTAVOMessage b)
        {
            if (this.m_ChangeableDelegate != null)
            {
                this.m_ChangeableDelegate(ref a, ref b);
            }
        }

        public void LineChanged(ref short a)
        {
            if (this.m_LineChangedDelegate != null)
            {
                this.m_LineChangedDelegate(ref a);
            }
        }
    }
}
