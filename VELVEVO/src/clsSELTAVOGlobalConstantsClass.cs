/*
 * Wraps a COM class whose methods turn codes into strings and back, each forwarded as an extern
 * InternalCall stub to the coclass named by the Guid. FAppObject and FPreDeclId make it an
 * application object with a predeclared instance, so COM clients can call its members without
 * creating one first. getARPayStatusCode alone takes its enum argument by value. The others pass a
 * short or a string by reference, so the caller's argument may be rewritten.
 */
#pragma warning disable 1591

namespace VELVEVO
{
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    /// The added FAppObject and FPreDeclId flags mark this coclass as a global, predeclared object
    /// rather than only a creatable one.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("C0C11BB3-8386-4AA4-89DF-A7DCF2E2D38F")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FAppObject | System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FPreDeclId)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsSELTAVOGlobalConstantsClass : _clsSELTAVOGlobalConstants, clsSELTAVOGlobalConstants
    {
        #region Methods
        /// <summary>
        /// The enum is passed by value with In only, so unlike the other lookups here the caller's
        /// argument is never written back. The result is marshaled from a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809344)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string getARPayStatusCode([System.Runtime.InteropServices.In()] VELVEVO.enumARPayStatus pint);
        #endregion
        #region Methods
        /// <summary>
        /// Takes a short code In/Out and returns a string. getItemInventoryTypeINT has the reverse
        /// signature, taking a string and returning a short.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809345)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string getItemInventoryType([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short pint);
        #endregion
        #region Methods
        /// <summary>
        /// The string is marshaled as a BSTR in both directions, so the caller's string variable
        /// may be replaced by the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        virtual public extern short getItemInventoryTypeINT([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstr);
        #endregion
        #region Methods
        /// <summary>
        /// Same shape as the other short-to-string lookups: an In/Out short in, a BSTR string out.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string getSalesOrderStatus([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short pint);
        #endregion
        #region Methods
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809348)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string getInvBatchStatus([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short pint);
        #endregion
        #region Methods
        /// <summary>
        /// The short is In/Out, so callers passing a shared variable should expect it may change.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispIdAttribute(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        virtual public extern string getPurchaseOrderStatus([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short pint);
        #endregion
    }
}

#pragma warning restore 1591
