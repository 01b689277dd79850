/*
 * Declares a dispatch-only COM interface with a single parameterless AskToCreate call, and a
 * delegate type matching it.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComVisible(false)]
    public delegate void __clsSELTAVOCategories_AskToCreateEventHandler();

    [ComImport, Guid("A3364E2F-BE50-476E-8B23-ECE51C28EA22"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(((short) 0x1090))]
    public interface __clsSELTAVOCategories
    {
        /// <summary>
        /// The call passes no arguments and returns nothing to the caller.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(1)]
        void AskToCreate();
    }
}
