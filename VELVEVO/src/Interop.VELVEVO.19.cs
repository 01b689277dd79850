/*
 * Declares managed wrappers for COM classes so .NET code can create and call them as if they were
 * ordinary classes. Each class carries ComImport and a Guid that serves as its CLSID, so `new`
 * asks COM to create the object, and each extern member is forwarded by the runtime to that object
 * instead of running managed code. Strings cross the boundary as BSTRs and object arguments as COM
 * interface pointers. Values in [In, Out] ref arguments are copied back after the call, so the COM
 * side may change the caller's variables. The two collection classes both expose Add, Count, Item,
 * Remove and a hidden enumerator, so they can be walked with foreach.
 */
namespace VELVEVO
{
    using ADODB;
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Collection of clsSELTAVOManufacturer objects. ClassInterfaceType.None means no generated
    /// class interface is exposed, only the listed interfaces. FCanCreate marks the class as
    /// creatable, so it can be constructed directly rather than only obtained from another object.
    /// </summary>
    [ComImport, Guid("B1D58F93-0B30-4CC6-A16B-E363CBD996A0"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOManufacturersClass : _clsSELTAVOManufacturers, clsSELTAVOManufacturers, IEnumerable
    {
        /// <summary>
        /// The COM side returns a BSTR, which is converted into a managed string on return.
        /// </summary>
        [DispId(0x60060002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The selections and sequences collections are passed by reference as interface pointers,
        /// so the COM object may replace either one. The third flag defaults to false in metadata
        /// for callers that omit it, and its final value is copied back like the others.
        /// </summary>
        [DispId(0x60060003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false), In, Out] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// The returned interface pointer is wrapped in a runtime callable wrapper typed as
        /// clsSELTAVOProperties.
        /// </summary>
        [DispId(0x60060004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        /// <summary>
        /// Returns a 16-bit short, a narrower type than the 32-bit int that Count uses.
        /// </summary>
        [DispId(0x60060005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short NumAttributes();
        /// <summary>
        /// The method returns void, so any output reaches the caller only through the two
        /// by-reference arguments: the ID string and the property object.
        /// </summary>
        [DispId(0x60060006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// The manufacturer goes in by reference, and a manufacturer interface comes back as the
        /// return value.
        /// </summary>
        [DispId(0x60060007), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOManufacturer Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOManufacturer pobjManufacturer);
        /// <summary>
        /// Count returns a 32-bit int, which matches the int index type taken by Remove and Item.
        /// </summary>
        [DispId(0x60060008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int Count();
        /// <summary>
        /// The index is passed by reference, so after the call the caller's variable holds whatever
        /// value the COM side left in it. The result is a short, not a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060009)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// Looks up an element by an int index passed by reference. Any change the COM side makes
        /// to the index is copied back to the caller.
        /// </summary>
        [DispId(0x6006000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOManufacturer Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is DISPID_NEWENUM, and TypeLibFunc 0x40 is the hidden flag. The custom
        /// marshaler wraps the IEnumVARIANT returned by COM as an IEnumerator, which is what lets
        /// foreach iterate the collection.
        /// </summary>
        [TypeLibFunc((short) 0x40), DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Creatable COM class for a single message, exposing a debug string and a description text.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("F13E31AE-C17A-475B-90E2-9C9230524C1F")]
    public class clsSELTAVOMessageClass : _clsSELTAVOMessage, clsSELTAVOMessage
    {
        /// <summary>
        /// Returns a BSTR converted to a managed string. Its DispId matches the one on Remove of
        /// the messages collection, but DispIds only need to be unique within one interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060006)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The getter and setter share one DispId, which makes them the get and put halves of a
        /// single COM property. The setter sends the value in only, as a BSTR, so nothing is copied
        /// back.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern string strDescription { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] set; }
    }

    /// <summary>
    /// Collection of clsSELTAVOMessage objects. DefaultMember("Add"), together with Add having
    /// DispId 0 (DISPID_VALUE), makes Add the default member. Late-bound callers that invoke the
    /// object itself without naming a member therefore reach Add.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None), Guid("DAAE444B-779A-4EF9-8ADC-6E4007A50FF0"), DefaultMember("Add")]
    public class clsSELTAVOMessagesClass : _clsSELTAVOMessages, clsSELTAVOMessages, IEnumerable
    {
        /// <summary>
        /// Returns the collection's debug text as a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060002)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// DispId 0 here is what DefaultMember on the class points to.
        /// </summary>
        [DispId(0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOMessage Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOMessage pobjMessage);
        /// <summary>
        /// Element count as a 32-bit int, the same type used for the index arguments of Remove and
        /// Item.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060003)]
        public virtual extern int Count();
        /// <summary>
        /// The index goes by reference, so the caller's variable may be changed on return.
        /// </summary>
        [DispId(0x60060004), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// Index-based lookup. As with Remove, the index argument is copied back after the call.
        /// </summary>
        [DispId(0x60060005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOMessage Item([In, Out] ref int plngIndex);
        /// <summary>
        /// Hidden DISPID_NEWENUM member. The marshaler turns the returned IEnumVARIANT into an
        /// IEnumerator for foreach.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc((short) 0x40), DispId(-4)][return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Takes no index, unlike Remove, and returns a short.
        /// </summary>
        [DispId(0x60060006), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern short RemoveAll();
    }

    /// <summary>
    /// Creatable COM class carrying a load-error message, state-change calls and a set of boolean
    /// status queries.
    /// </summary>
    [ComImport, Guid("EE4EA09D-6AC1-416B-854B-FF8F66A54A75"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class clsSELTAVOObjectClass : _clsSELTAVOObject, clsSELTAVOObject
    {
        /// <summary>
        /// get_ and set_ share DispId 0x68030003, so they form one COM property exposed as two
        /// methods. The getter returns a typed message interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030003)][return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOMessage get_msgLoadError();
        /// <summary>
        /// The setter takes a VARIANT (UnmanagedType.Struct), so whatever object is passed is
        /// converted to a VARIANT. It does not take the message interface that the getter returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030003)]
        public virtual extern void set_msgLoadError([In, Out, MarshalAs(UnmanagedType.Struct)] ref object pvarMessage);
        /// <summary>
        /// Changed, Locked, Saved, Unlocked and ReferenceObject take no arguments and return
        /// nothing, so their only effect is on the COM object's own state.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6006001c)]
        public virtual extern void Changed();
        /// <summary>
        /// Unlike the other state-change calls, Deleted takes a bool by reference, and its value is
        /// copied back after the call.
        /// </summary>
        [DispId(0x6006001d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Deleted([In, Out] ref bool pbln);
        [DispId(0x6006001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Locked();
        [DispId(0x6006001e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Saved();
        [DispId(0x60060020), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Unlocked();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060021)]
        public virtual extern void ReferenceObject();
        [DispId(0x60060012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// Each is* query returns a bool from the COM object and takes no arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060016)]
        public virtual extern bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060018)]
        public virtual extern bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060014)]
        public virtual extern bool isKeysLoaded();
        [DispId(0x60060013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool isLoaded();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060015)]
        public virtual extern bool isLocked();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6006001a)]
        public virtual extern bool isNewObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060017)]
        public virtual extern bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6006001b)]
        public virtual extern bool isReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060019)]
        public virtual extern bool isValid();
    }

    /// <summary>
    /// Creatable COM class with an object ID property and a set of calls that load, look up, lock,
    /// save, back up, restore and remove an object, plus one that takes an ADODB Recordset. Most
    /// methods return a bool.
    /// </summary>
    [ComImport, Guid("62A74DA9-CE1E-4A95-B7CB-4540506B0863"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class clsCDRPOAdjustmentReasonClass : _clsCDRPOAdjustmentReason, clsCDRPOAdjustmentReason
    {
        /// <summary>
        /// get_ and set_ share one DispId, forming the get and put halves of the lngObjectID
        /// property.
        /// </summary>
        [DispId(0x68030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern int get_lngObjectID();
        /// <summary>
        /// The put half takes the ID by reference, so the value is copied back to the caller after
        /// the call.
        /// </summary>
        [DispId(0x68030002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_lngObjectID([In, Out] ref int plngObjectID);
        [return: MarshalAs(UnmanagedType.BStr)][MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060011)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// Takes the flag by reference and also returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6006000d)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        /// <summary>
        /// The ADODB Recordset is passed by reference as an interface pointer, so the COM side may
        /// replace the caller's recordset object as well as reading or changing it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060016)]
        public virtual extern bool FillAPOAdjustmentReason([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// Lookup keyed by a description string, passed by reference. LoadObject below is the
        /// int-ID route instead.
        /// </summary>
        [DispId(0x60060009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDesc);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060012)]
        public virtual extern bool isChanged();
        [DispId(0x60060013), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool isDeleted();
        [DispId(0x60060014), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool isReadOnly();
        /// <summary>
        /// The ID goes by reference, so the caller's variable may be changed on return.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060008)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        [DispId(0x6006000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060010)]
        public virtual extern bool ObjectIsValid();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6006000b)]
        public virtual extern bool RemoveObject();
        [DispId(0x6006000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SaveObject();
        /// <summary>
        /// Takes a flag by reference. Unlike SaveObject, it has an argument that the COM side can
        /// change.
        /// </summary>
        [DispId(0x6006001a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SaveToBackup([In, Out] ref bool pblnNewObject);
        [DispId(0x6006000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool RestoreObject();
        /// <summary>
        /// Void and argument-free, so it returns no status, unlike most methods of this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060015)]
        public virtual extern void ReferenceObject();
        [DispId(0x6006000f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool UnlockObject();
    }

    /// <summary>
    /// Creatable COM class with the same load, lookup, lock, save, restore and remove calls as the
    /// adjustment reason class. It has no lngObjectID property and no SaveToBackup, and its Fill
    /// method works on an expense Recordset.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("4CC3D3E8-0187-4B9C-B9E1-25451678918D")]
    public class clsCDRPOExpenseClass : _clsCDRPOExpense, clsCDRPOExpense
    {
        [DispId(0x60060012), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        [DispId(0x6006000e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        /// <summary>
        /// The Recordset goes by reference, so the COM side may replace the caller's object.
        /// </summary>
        [DispId(0x60060017), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool FillAPOExpense([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// Lookup keyed by a code string, where the adjustment reason class uses a description
        /// string. The value is copied back after the call.
        /// </summary>
        [DispId(0x6006000a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060013)]
        public virtual extern bool isChanged();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060014)]
        public virtual extern bool isDeleted();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060015)]
        public virtual extern bool isReadOnly();
        /// <summary>
        /// Loads by int ID, taken by reference.
        /// </summary>
        [DispId(0x60060009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6006000f)]
        public virtual extern bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060011)]
        public virtual extern bool ObjectIsValid();
        [DispId(0x6006000c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool RemoveObject();
        [DispId(0x6006000d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool RestoreObject();
        [DispId(0x6006000b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SaveObject();
        [DispId(0x60060016), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ReferenceObject();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060010)]
        public virtual extern bool UnlockObject();
    }

    /// <summary>
    /// Creatable COM class that exposes only a change check and a save.
    /// </summary>
    [ComImport, Guid("526C4C52-8B62-48E7-854F-12868FD8F1D2"), TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class clsCDRPOSalesTaxClass : _clsCDRPOSalesTax, clsCDRPOSalesTax
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60060008)]
        public virtual extern bool isChanged();
        /// <summary>
        /// Unlike the parameterless SaveObject of the other classes, this save takes an ADODB
        /// Connection supplied by the caller. It is passed by reference, so the COM side may
        /// replace it.
        /// </summary>
        [DispId(0x60060009), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool SaveObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
    }
}
