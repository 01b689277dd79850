/*
 * Declares COM coclass wrappers for one clsSELTAVOArAdjustmentReason object and for a collection
 * of them. Creating either class instantiates the COM object for its GUID, and each call is
 * forwarded to that object because no method has a managed body. The single object offers
 * LoadObject, GetObject, SaveObject, RemoveObject, RestoreObject, LockObject and UnlockObject,
 * plus status queries, mostly returning VARIANT_BOOL. The collection adds entries and reads or
 * removes them by integer index. Neither class carries a ComSourceInterfaces attribute, so, unlike
 * the transaction classes, they expose no events to managed code.
 */
namespace VELVEVO {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Runtime.CompilerServices;
    using ADODB;
    
    /// <summary>
    /// The status methods isChanged, isDeleted, isReadOnly and ObjectIsValid take no arguments, so
    /// their answers come only from state held inside the COM object.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("7095AC2D-BE95-4F72-8911-C3A20F10DEF0")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class clsSELTAVOArAdjustmentReasonClass : _clsSELTAVOArAdjustmentReason, clsSELTAVOArAdjustmentReason {
        
        /// <summary>
        /// LoadObject takes a numeric id while GetObject takes a string code; both arguments are
        /// In/Out, so the caller's variable can be changed by the call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        
        /// <summary>
        /// The code crosses as a BSTR: a null string is passed as a null BSTR, and whatever the COM
        /// side leaves in the reference comes back as a new managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool SaveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool RemoveObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool RestoreObject();
        
        /// <summary>
        /// Unlike isDeleted, which only reports, Deleted takes pblnDelete as input and may write it
        /// back, and it also returns a separate VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809357)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool LockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809359)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool UnlockObject();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809360)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool ObjectIsValid();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809361)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809362)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool isChanged();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809363)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool isDeleted();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809364)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool isReadOnly();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        public virtual extern void ReferenceObject();
        
        /// <summary>
        /// Unlike FillAARTransaction on the transaction class, it takes no owning collection and no
        /// optional flag, only the Recordset reference, which the call may reassign.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool FillAArAdjustmentReason([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
    }
    
    /// <summary>
    /// IEnumerable lets foreach walk the entries. Positions go to Item and Remove as int, but
    /// Remove answers with a 16-bit short while Item returns the entry.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("7049847A-5F76-4731-9782-50E302F49083")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class clsSELTAVOArAdjustmentReasonsClass : _clsSELTAVOArAdjustmentReasons, clsSELTAVOArAdjustmentReasons, System.Collections.IEnumerable {
        
        [System.Runtime.CompilerServices.MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAsAttribute(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        
        /// <summary>
        /// Takes the same selection and sequence collections as the transaction collection's
        /// GetObjects, plus an optional pblnLoadReferenceKeys that is passed as false when omitted.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        [return: MarshalAs(UnmanagedType.VariantBool)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, In, Out, DefaultParameterValueAttribute(false)] ref bool pblnLoadReferenceKeys);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOArAdjustmentReason Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOArAdjustmentReason pobjARAdjustmentReason);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.I4)]
        public virtual extern int Count();
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        [return: MarshalAs(UnmanagedType.I2)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        
        /// <summary>
        /// Item and Remove both address an entry by plngIndex; whether indexes start at zero or one
        /// is decided by the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOArAdjustmentReason Item([In, Out] ref int plngIndex);
        
        /// <summary>
        /// FHidden hides this member from type-library browsers without changing how it is called.
        /// DISPID_NEWENUM (-4) and the custom marshaler let foreach consume the COM IEnumVARIANT,
        /// with each element arriving as an object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
