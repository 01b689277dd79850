/*
 * Declares runtime-callable wrappers for four COM coclasses: a collection of categories, a single
 * category, a single class and a collection of classes. Each is marked ComImport and every method
 * is extern, so the CLR forwards each call to the registered COM object and no managed body
 * exists. The two collections expose Add, Item, Remove, Count and an enumerator, and their Add and
 * Item methods hand back the single-item interfaces. Nearly every parameter is passed by reference
 * in both directions, so the COM side may overwrite the caller's variables. Strings cross as
 * BSTRs, money as OLE CURRENCY and loose values as VARIANTs.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.CustomMarshalers;
    using System.Security;
    using ADODB;

    /// <summary>
    /// Runtime-callable wrapper for the COM collection of categories; the GUID must match the
    /// registered coclass or activation fails. Events are raised through the __clsSELTAVOCategories
    /// source interface named here.
    /// </summary>
    [ComImport, TypeLibType((short) 2), Guid("0D4CEBD8-3E9F-44F4-A908-1D0569EE5740"), ClassInterface((short) 0), ComSourceInterfaces("VELVEVO.__clsSELTAVOCategories\0\0")]
    public class clsSELTAVOCategoriesClass : _clsSELTAVOCategories, clsSELTAVOCategories, __clsSELTAVOCategories_Event, IEnumerable
    {
        /// <summary>
        /// The index is passed by reference, so a literal cannot be used and the COM side may
        /// change the variable. The item returns as an interface pointer, and which index base is
        /// valid is decided by the COM object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x6002000b)]
        public virtual extern clsSELTAVOCategory Item([In, Out] ref int plngIndex);
        /// <summary>
        /// Dispatch id -4 is the standard COM new-enum id. The custom marshaler wraps the returned
        /// IEnumVARIANT in a managed IEnumerator, which is what lets foreach walk this collection,
        /// and the runtime supplies the body.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
        /// <summary>
        /// Remove reports its outcome as a 16-bit value rather than throwing, so callers must
        /// inspect the short themselves.
        /// </summary>
        [DispId(0x6002000a)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// Count is a method, not a property, so each read is a COM call; read it once before a
        /// loop that does not change the collection.
        /// </summary>
        [DispId(0x60020009)]
        public virtual extern int Count();
        /// <summary>
        /// The item goes in by reference and the caller's variable may refer to something else on
        /// return, so use the returned interface rather than the argument.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020008)]
        public virtual extern clsSELTAVOCategory Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCategory pobjCategory);
        /// <summary>
        /// The result comes back only through pobjProperty, which may be replaced, so pass a
        /// variable whose old value you do not need. The id here is a short, while the single-item
        /// wrappers key attributes by string.
        /// </summary>
        [DispId(0x60020007)]
        public virtual extern void AttributeProperties([In, Out] ref short pintID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x60020006)]
        public virtual extern short NumAttributes();
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020005)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [DispId(0x60020004)]
        public virtual extern bool IsEmptyTable();
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60020002)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// Both collections and the optional flag, which is false when omitted, may be rewritten on
        /// return, and the bool result is the only success signal.
        /// </summary>
        [DispId(0x60020003)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
    }

    /// <summary>
    /// Wraps a single category. It has no class interface of its own, so its members are reached
    /// through the interfaces it lists, and new succeeds only if the GUID matches a registered
    /// coclass.
    /// </summary>
    [ComImport, TypeLibType((short) 2), ClassInterface((short) 0), Guid("34DEC632-ED1E-4B9A-B0FC-E499263DE8D2")]
    public class clsSELTAVOCategoryClass : _clsSELTAVOCategory, clsSELTAVOCategory
    {
        [DispId(0x60020020)]
        public virtual extern void ReferenceObject();
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60020017)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// LockObject and UnlockObject report success only as a bool, so a false return must be
        /// checked by the caller.
        /// </summary>
        [DispId(0x60020014)]
        public virtual extern bool LockObject();
        [DispId(0x60020015)]
        public virtual extern bool UnlockObject();
        [DispId(0x60020016)]
        public virtual extern bool ObjectIsValid();
        [DispId(0x60020010)]
        public virtual extern bool SaveObject();
        [DispId(0x6002001b)]
        public virtual extern bool isChanged();
        [DispId(0x6002001c)]
        public virtual extern bool isDeleted();
        [DispId(0x6002001d)]
        public virtual extern bool isReadOnly();
        /// <summary>
        /// There are three loaders, keyed by object id, by name and by number. Each takes its key
        /// by reference and signals a failed lookup only through a false return.
        /// </summary>
        [DispId(0x6002000d)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        [DispId(0x6002000e)]
        public virtual extern bool LoadObjectByName([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x6002000f)]
        public virtual extern bool GetObject([In, Out] ref int plngNum);
        [DispId(0x60020011)]
        public virtual extern bool RemoveObject();
        [DispId(0x60020012)]
        public virtual extern bool RestoreObject();
        [DispId(0x60020013)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x6002001e)]
        public virtual extern bool NameExist([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x6002001f)]
        public virtual extern short getMaxNum();
        /// <summary>
        /// pstrID may be omitted, in which case the declared default is passed; being by reference,
        /// the string may come back changed.
        /// </summary>
        [DispId(0x60020019)]
        public virtual extern short NumAttributes([In, Out, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        [DispId(0x6002001a)]
        public virtual extern void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// The VARIANT result is marshaled to object, so its managed type depends on what the COM
        /// side stored; for example, a VARIANT holding a 16-bit integer arrives as a boxed short.
        /// Test or convert the result rather than casting blindly.
        /// </summary>
        [DispId(0x60020018)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object AttributeValue([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        /// <summary>
        /// All five figures return through by-reference outputs. The three money values cross as
        /// OLE CURRENCY, a 64-bit integer scaled by 10,000, so each decimal keeps four decimal
        /// places and anything beyond about plus or minus 922 trillion throws OverflowException
        /// during marshaling.
        /// </summary>
        [DispId(0x60020025)]
        public virtual extern bool GetValue([In, Out] ref int plngOID, [In, Out] ref int plngQty, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurActCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurListPrice);
        /// <summary>
        /// The ADODB Recordset is passed by reference, so after the call the variable may hold a
        /// different recordset than the one passed in.
        /// </summary>
        [DispId(0x60020021)]
        public virtual extern bool FillACategory([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        [DispId(0x60020027)]
        public virtual extern bool SaveToBackup([In, Out] ref bool pblnNewObject);
        /// <summary>
        /// The quantity is a 32-bit float, which keeps about seven significant digits, so large
        /// quantities lose precision. The three totals use CURRENCY as in GetValue.
        /// </summary>
        [DispId(0x60020031)]
        public virtual extern bool OnHand([In, Out] ref float psngStdSellQty, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalActualCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalListPrice);
        [DispId(0x60020032)]
        public virtual extern bool HasClassInIt();
        /// <summary>
        /// This returns a short rather than a bool like HasClassInIt, so do not test it as a flag
        /// without knowing which values the COM side returns.
        /// </summary>
        [DispId(0x60020033)]
        public virtual extern short HasUnprocessedTransactions();
    }

    /// <summary>
    /// Wraps a single class. It shares most members with the category wrapper, but its dispatch ids
    /// differ, so a member copied between the two needs its DispId changed as well.
    /// </summary>
    [ComImport, ClassInterface((short) 0), Guid("2A4B9F2C-7828-4567-86B7-4810A80DDF6F"), TypeLibType((short) 2)]
    public class clsSELTAVOClassClass : _clsSELTAVOClass, clsSELTAVOClass
    {
        [DispId(0x60020017)]
        public virtual extern bool NameExist([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrName);
        [DispId(0x60020018)]
        public virtual extern short getMaxNum();
        [DispId(0x60020019)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// The class number is an in/out int like LoadObject's id, and a false return is the only
        /// sign of failure.
        /// </summary>
        [DispId(0x6002001A)]
        public virtual extern bool GetObject([In, Out] ref int plngClassNum);
        [DispId(0x6002001B)]
        public virtual extern bool GetValue([In, Out] ref int plngOID, [In, Out] ref int plngQty, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurActCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurListPrice);
        [DispId(0x6002001C)]
        public virtual extern bool SaveObject();
        [DispId(0x6002001D)]
        public virtual extern bool RemoveObject();
        [DispId(0x6002001E)]
        public virtual extern bool RestoreObject();
        [DispId(0x6002001F)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x60020020)]
        public virtual extern bool LockObject();
        [DispId(0x60020021)]
        public virtual extern bool UnlockObject();
        [DispId(0x60020022)]
        public virtual extern bool ObjectIsValid();
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60020023)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// This has the same VARIANT return as the category's AttributeValue, so the same type
        /// checks apply.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [DispId(0x60020024)]
        public virtual extern object AttributeValue([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        [DispId(0x60020025)]
        public virtual extern short NumAttributes([In, Out, Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr)] ref string pstrID);
        [DispId(0x60020026)]
        public virtual extern void AttributeProperties([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x60020027)]
        public virtual extern bool isChanged();
        [DispId(0x60020028)]
        public virtual extern bool isDeleted();
        [DispId(0x60020029)]
        public virtual extern bool isReadOnly();
        [DispId(0x6002002A)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// Unlike FillACategory, this also takes the reference-key flag, which is false when
        /// omitted; both arguments may come back changed.
        /// </summary>
        [DispId(0x6002002B)]
        public virtual extern bool FillAClass([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult, [In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [DispId(0x60020043)]
        public virtual extern bool OnHand([In, Out] ref float psngStdSellQty, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalActualCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalListPrice);
        [DispId(0x60020050)]
        public virtual extern bool HasItemInIt();
    }

    /// <summary>
    /// This collection of classes mirrors the categories collection but names no event source, so
    /// no COM events reach .NET through it.
    /// </summary>
    [ComImport, Guid("A2BD1ECD-8D2A-4296-A26F-73BBE45397AF"), ClassInterface((short) 0), TypeLibType((short) 2)]
    public class clsSELTAVOClassesClass : _clsSELTAVOClasses, clsSELTAVOClasses, IEnumerable
    {
        [DispId(0x60020002)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        [DispId(0x60020003)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60020004)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [DispId(0x60020005)]
        public virtual extern short NumAttributes();
        [DispId(0x60020006)]
        public virtual extern void AttributeProperties([In, Out] ref short pintID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// As in the categories collection, the argument may be replaced on return, so keep the
        /// returned interface.
        /// </summary>
        [DispId(0x60020007)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOClass Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOClass pobjClass);
        [DispId(0x60020008)]
        public virtual extern int Count();
        [DispId(0x60020009)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        /// <summary>
        /// Item, Remove and Count work as in the categories collection but deal in clsSELTAVOClass.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x6002000A)]
        public virtual extern clsSELTAVOClass Item([In, Out] ref int plngIndex);
        /// <summary>
        /// This uses the same new-enum id and marshaler as the categories collection, so foreach
        /// over the classes goes through IEnumVARIANT.
        /// </summary>
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
