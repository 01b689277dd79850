/*
 * Gives .NET code a typed handle on a COM pricing-group object, exposed as a dual interface so
 * calls can go through the vtable or through IDispatch. Every member carries a fixed DispId for
 * late-bound callers, strings cross as BSTR and object arguments cross as COM interface pointers.
 * Each method parameter is marked In and Out and passed by reference, so the COM side may
 * overwrite the caller's variable, including swapping an object reference for another.
 */
using System;
using ADODB;

namespace VELVEVO
{
    /// <summary>
    /// ComImport means the runtime forwards each call to the underlying COM object, and the
    /// members' declaration order fixes their vtable slots. Inserting, removing or reordering
    /// members therefore misroutes early-bound calls even though the DispIds stay correct.
    /// FNonExtensible tells IDispatch callers that no members exist beyond these.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.Guid("70DC88A7-89F0-4519-B43B-76DC17EF9FFC")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden | System.Runtime.InteropServices.TypeLibTypeFlags.FDual | System.Runtime.InteropServices.TypeLibTypeFlags.FNonExtensible | System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOPricingGroup
    {
        [System.Runtime.InteropServices.DispId(1610809354)]
        bool LoadObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int plngObjId);

        [System.Runtime.InteropServices.DispId(1610809355)]
        bool GetObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode);

        [System.Runtime.InteropServices.DispId(1610809356)]
        bool SaveObject();

        [System.Runtime.InteropServices.DispId(1610809357)]
        bool RemoveObject();

        [System.Runtime.InteropServices.DispId(1610809358)]
        bool RestoreObject();

        /// <summary>
        /// The two bool flags use the COM interop default, VARIANT_BOOL, and all four arguments are
        /// by reference, so the callee may change the code and name the caller passed in.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809359)]
        bool CopyObject([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrName, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnCopySC, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnCopyUS);

        [System.Runtime.InteropServices.DispId(1610809360)]
        bool Deleted([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnDelete);

        [System.Runtime.InteropServices.DispId(1610809361)]
        bool LockObject();
        
        [System.Runtime.InteropServices.DispId(1610809362)]
        bool UnlockObject();
        
        [System.Runtime.InteropServices.DispId(1610809363)]
        bool ObjectIsValid();
        
        [System.Runtime.InteropServices.DispId(1610809364)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string DebugPrint();
        
        /// <summary>
        /// The item is passed by reference as an interface pointer, so after the call the caller's
        /// variable may point at a different object; the unit is a 16-bit integer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809365)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOSellingContract GetContract([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintUnit);
        
        /// <summary>
        /// DateTime crosses as an OLE Automation DATE, a double, both on the way in and on the way
        /// back out.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809366)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        clsSELTAVOSellingAllowance GetAllowance([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short pintUnit, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref System.DateTime pdateOfSale);
        
        [System.Runtime.InteropServices.DispId(1610809367)]
        bool isChanged();
        
        [System.Runtime.InteropServices.DispId(1610809368)]
        bool isDeleted();
        
        [System.Runtime.InteropServices.DispId(1610809369)]
        bool isReadOnly();
        
        [System.Runtime.InteropServices.DispId(1610809370)]
        void ReferenceObject();
        
        /// <summary>
        /// The ADODB Recordset is passed by reference as an interface pointer, so the callee may
        /// fill the caller's recordset or replace it with another one.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1610809371)]
        bool FillAPricingGroup([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref Recordset rstResult);
        
        [System.Runtime.InteropServices.DispId(1610809375)]
        bool SaveToBackup([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref bool pblnNewObject);
        /// <summary>
        /// The getter and setter share one DispId, as COM property get and put do. The getter
        /// returns a BSTR, and the setter takes one marked In only, unlike the methods' parameters,
        /// so nothing is written back through it.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        string strCode { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }
}
