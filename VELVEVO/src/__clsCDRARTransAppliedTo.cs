/*
 * Declares the dispatch-only COM interface whose two calls, UpdateTransAppliedTos and
 * UpdateTransaction, carry no data, together with a parameterless delegate type matching each
 * call, so managed handlers can receive them.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __clsCDRARTransAppliedTo_UpdateTransAppliedTosEventHandler();

    [ComVisible(false)]
    public delegate void __clsCDRARTransAppliedTo_UpdateTransactionEventHandler();

    [ComImport, Guid("F6544F82-ADD4-4B82-80D9-DB2B5B597729"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(((short) 0x1090))]
    public interface __clsCDRARTransAppliedTo
    {
        /// <summary>
        /// PreserveSig keeps the COM signature as is, and each call is bound by its DispId through
        /// IDispatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void UpdateTransAppliedTos();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void UpdateTransaction();
    }
}
