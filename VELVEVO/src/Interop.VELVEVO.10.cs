/*
 * Declares managed views of dual COM interfaces from a COM type library, so .NET code can call its
 * sales order message, sales order tax, sales rep and selection objects and their collections
 * through runtime callable wrappers. Each object interface is paired with a collection interface
 * that exposes Add, Count, Remove, Item and a DISPID_NEWENUM enumerator. Each collection also
 * extends IEnumerable, so foreach works on it. Every member is an InternalCall stub with no
 * managed body: the runtime forwards each call to the COM object and converts the arguments as the
 * MarshalAs attributes and ref modifiers direct. Most members return a bool, while data such as
 * ADODB recordsets, Currency amounts and looked-up objects travel through ref parameters.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using ADODB;

#pragma warning disable 108, 1591

namespace VELVEVO
{
    /// <summary>
    /// The Guid must match the interface ID the COM library registers. Changing it makes the cast
    /// from the coclass fail with an InvalidCastException.
    /// </summary>
    [Guid("C2954C3E-5EF2-413D-8F2E-1AC8FE77475B")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSalesOrderMessage
    {
        /// <summary>
        /// Members are bound by vtable order in a dual interface, not by name, so members must stay
        /// in the order the type library declares them. Reordering, inserting or removing a line
        /// here calls the wrong COM method at run time.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809344)]
        bool MessageIsValid();
        /// <summary>
        /// FillASalesOrderMessage receives the caller's ADODB Recordset variable by reference, so
        /// the COM side can replace the reference the caller holds; check the variable after the
        /// call as well as the bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809345)]
        bool FillASalesOrderMessage(ref Recordset rstResult);
    }

    /// <summary>
    /// The collection's DispIds start at 1610809346, right after the single message object's last
    /// one. Each must stay equal to the type library's value, because late-bound IDispatch callers
    /// look members up by these numbers.
    /// </summary>
    [Guid("92EB0534-2CCC-4766-9D21-B3643496AB28")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSalesOrderMessages : IEnumerable
    {
        /// <summary>
        /// GetObjects takes a 32-bit int by reference, so C# callers must pass a variable, and the
        /// COM side may change it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        bool GetObjects(ref int plngSalesOrderOID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        bool SaveLines();
        /// <summary>
        /// Add passes the item by reference and returns it as a COM interface pointer, which the
        /// runtime wraps for managed use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderMessage Add(ref clsSELTAVOSalesOrderMessage pobjSalesOrderMessage);
        /// <summary>
        /// Count is a method, not a property, and each call crosses into the COM object, so cache
        /// the result outside loops that do not change the collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        int Count();
        /// <summary>
        /// Remove returns a 16-bit short rather than a bool, so its result is a numeric code whose
        /// meaning is set by the COM side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        short Remove(ref int plngIndex);
        /// <summary>
        /// Item looks up by a ref int index; the index base and the handling of an index outside
        /// the range are decided by the COM implementation.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderMessage Item(ref int plngIndex);
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, so COM callers such as foreach in scripting clients find
        /// this member as the collection's enumerator. The custom marshaler wraps the returned
        /// IEnumVARIANT in a managed IEnumerator, so foreach over this interface works from .NET.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// This interface's DispIds, 1610809352 and 1610809353, reuse values found on the taxes
    /// collection, which is allowed because a DispId only has meaning within one interface.
    /// </summary>
    [Guid("923870DB-0E42-4318-BBB2-B41AA029B0B5")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSalesOrderTax
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        bool isChanged();
        /// <summary>
        /// SaveObject takes the ADODB Connection from the caller by reference at each save, and the
        /// COM side may replace the caller's reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        bool SaveObject(ref Connection pcnn);
    }

    /// <summary>
    /// In the taxes collection, DispIds begin at 1610809347 and rise in declaration order, skipping
    /// only the enumerator's -4, up to CalculateSalesTax at 1610809356.
    /// </summary>
    [Guid("E4B29D9C-E683-4C20-87FE-3E8600434663")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSalesOrderTaxes : IEnumerable
    {
        /// <summary>
        /// The load, delete and save tax bucket calls each take the sales order id as a ref int and
        /// return only a bool, so check each result before making the next call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        bool LoadTaxBuckets(ref int plngSalesOrderOID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        bool DeleteTaxBuckets(ref int plngSalesOrderOID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        bool SaveTaxBuckets(ref int plngSalesOrderOID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderTax Add(ref clsSELTAVOSalesOrderTax pobjSalesOrderTax);
        /// <summary>
        /// Both amounts are marshaled as COM Currency, a 64-bit integer scaled by 10,000, so 19.99
        /// crosses as 199,900. Decimals with more than four fractional digits are rounded to four
        /// places, and values beyond about ±922 trillion do not fit. ptype crosses as a 16-bit
        /// short by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        bool UpdateTax(ref int plngAuthOID, ref short ptype, [MarshalAs(UnmanagedType.Currency)] ref decimal pcur, [MarshalAs(UnmanagedType.Currency)] ref decimal pcurPrice);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        int Count();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        short Remove(ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesOrderTax Item(ref int plngIndex);
        /// <summary>
        /// pobj has no MarshalAs attribute, but as an interface-typed ref it still crosses as an
        /// interface pointer in both directions, so the callee can set the caller's variable; read
        /// it together with the bool result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        bool FindTax(ref int plngAuthOID, [MarshalAs(UnmanagedType.Currency)] ref decimal pcur, ref clsSELTAVOSalesOrderTax pobj);
        /// <summary>
        /// Same DISPID_NEWENUM member as on the message collection. The hidden flag only keeps it
        /// out of type browsers; enumeration still goes through this slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// The sales order is passed in only, but the computed tax comes back through the ref
        /// Currency argument. Read pcur after the call rather than relying on the return value,
        /// which only reports success.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        bool CalculateSalesTax([MarshalAs(UnmanagedType.Interface)] [In] clsSELTAVOSalesOrder pSalesOrder, [MarshalAs(UnmanagedType.Currency)] ref decimal pcur);
    }

    /// <summary>
    /// In the sales rep interface, members return bool except DebugPrint, ReferenceObject and
    /// strCode. The DispIds run from 1610809363 to 1610809377, then jump to 1610809381 for
    /// SaveToBackup.
    /// </summary>
    [Guid("A1136463-2614-4ED1-B4F3-FC2554B3F6D5")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSalesRep
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809363)]
        bool LoadObject(ref int plngObjId);
        /// <summary>
        /// The code crosses as a BSTR by reference: the runtime copies the managed string out, then
        /// replaces the caller's variable with whatever string the callee leaves.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809364)]
        bool GetObject([MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        bool SaveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        bool RestoreObject();
        /// <summary>
        /// In COM interface calls a bool marshals by default as VARIANT_BOOL, where true is -1;
        /// because it is passed by ref, the callee can also change the caller's flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        bool Deleted(ref bool pblnDelete);
        /// <summary>
        /// Lock and unlock calls should be paired. Any lock this object takes stays held until
        /// UnlockObject runs, so call it on failure paths too.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809369)]
        bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809370)]
        bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809371)]
        bool ObjectIsValid();
        /// <summary>
        /// The returned BSTR is converted to a managed string, and the runtime frees the native
        /// copy.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809372)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809373)]
        bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809374)]
        bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809375)]
        bool isReadOnly();
        /// <summary>
        /// ReferenceObject returns nothing, so it reports no status. As with every member here, a
        /// failing HRESULT is thrown as an exception because no member uses PreserveSig.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809376)]
        void ReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809377)]
        bool FillASalesRep(ref Recordset rstResult);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809381)]
        bool SaveToBackup(ref bool pblnNewObject);
        /// <summary>
        /// The getter and setter share DispId 1745027301, and IDispatch tells them apart by invoke
        /// kind, property get versus property put. The setter passes the value in only, as a BSTR.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        string strCode { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }

    [Guid("B5539613-D621-4C13-AC15-C6CD34E6E63F")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSalesReps : IEnumerable
    {
        /// <summary>
        /// The reps collection declares DebugPrint first, so its GetObjects has DispId 1610809347,
        /// where the messages collection uses 1610809346.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// Both collections are passed by ref in both directions, so the callee may replace either
        /// one. Because this is a ComImport interface, C# lets callers omit the ref keyword, and
        /// also the optional last argument, in which case false is sent.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        bool GetObjects([MarshalAs(UnmanagedType.Interface)] [In] [Out] ref clsSELTAVOSelections pcolSelections, [MarshalAs(UnmanagedType.Interface)] [In] [Out] ref clsSELTAVOSequences pcolSequences, [In] [Out] [Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// ListProperties returns a clsSELTAVOProperties interface pointer, wrapped for managed
        /// use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesRep Add(ref clsSELTAVOSalesRep pobjSalesRep);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        int Count();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        short Remove(ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSalesRep Item(ref int plngIndex);
        /// <summary>
        /// The order of attributes on a member has no effect, so placing TypeLibFunc before DispId
        /// changes nothing compared with the taxes collection.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
    }

    /// <summary>
    /// On the single selection object, both DebugPrint and strSelection are methods that return
    /// BSTRs, so strSelection is called with parentheses rather than read as a property.
    /// </summary>
    [Guid("43F70735-4A3F-4BBE-8493-77EFA9EEAC51")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSelection
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string strSelection();
    }

    /// <summary>
    /// This is the collection type that the reps collection's GetObjects takes by reference as its
    /// first argument.
    /// </summary>
    [Guid("585E6991-F9F7-4CAB-8D40-DB4A7F5FCB3B")]
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _clsSELTAVOSelections : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSelection Add(ref clsSELTAVOSelection pobjSelection);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        int Count();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        short Remove(ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809350)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOSelection Item(ref int plngIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(-4)]
        [TypeLibFunc(TypeLibFuncFlags.FHidden)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        new IEnumerator GetEnumerator();
        /// <summary>
        /// On the collection, strSelection is declared after GetEnumerator, so it takes the last
        /// vtable slot. Its DispId 1610809351 follows Item's, because -4 lies outside the numbered
        /// sequence.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809351)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string strSelection();
    }
}
