/*
 * Declares a dispatch-only COM interface with three parameterless UI refresh calls for a
 * transaction, its applied-to entries and its grid, and a matching delegate type for each call.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __clsCDRARTransaction_UpdateTransAppliedTosUIEventHandler();

    [ComVisible(false)]
    public delegate void __clsCDRARTransaction_UpdateTransactionGridUIEventHandler();

    [ComVisible(false)]
    public delegate void __clsCDRARTransaction_UpdateTransactionUIEventHandler();

    /// <summary>
    /// 0x1090 combines the TypeLibTypeFlags FDispatchable, FNonExtensible and FHidden, and
    /// InterfaceIsIDispatch means calls arrive only through IDispatch.
    /// </summary>
    [ComImport, Guid("C725F813-E664-43C5-9869-E4CE05942C62"), TypeLibType(((short) 0x1090)), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __clsCDRARTransaction
    {
        /// <summary>
        /// DispIds 1 to 3 fix how callers address each member, so renumbering them breaks binding.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void UpdateTransactionUI();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void UpdateTransAppliedTosUI();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void UpdateTransactionGridUI();
    }
}
