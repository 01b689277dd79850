/*
 * Declares a dispatch-only COM interface with a single parameterless UpdateTransaction call, plus
 * a delegate type of the same shape for a managed handler.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __clsCDRARTransAppliedTos_UpdateTransactionEventHandler();

    [ComImport, Guid("FC1FE54B-6E05-4CC3-8E29-F0EBAAD0F558"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(((short) 0x1090))]
    public interface __clsCDRARTransAppliedTos
    {
        /// <summary>
        /// Callers reach this member through DispId 1, not its name.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void UpdateTransaction();
    }
}
