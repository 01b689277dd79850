/*
 * Declares a dispatch-only COM interface for transaction-list notifications and a delegate type
 * matching each call. Changed carries nothing, Changeable passes a flag and a message object by
 * reference, and LineChanged passes a line number by reference.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Both parameters are in/out, so a handler can overwrite the flag and the clsSELTAVOMessage
    /// reference, and the caller sees the new values after the call returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsCDRARTransactions_ChangeableEventHandler([In, Out] ref bool blnChangeable, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);

    [ComVisible(false)]
    public delegate void __clsCDRARTransactions_ChangedEventHandler();

    /// <summary>
    /// The line number is a 16-bit short, passed by reference so a handler can change it.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsCDRARTransactions_LineChangedEventHandler([In, Out] ref short intLineNum);
    [ComImport, Guid("F88BDCCF-A82D-4B1B-9499-9F4E951253EA"), TypeLibType(((short) 0x1090)), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __clsCDRARTransactions
    {
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void Changed();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(2)]
        void Changeable([In, Out] ref bool blnChangeable, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage objMessage);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(3)]
        void LineChanged([In, Out] ref short intLineNum);
    }
}
