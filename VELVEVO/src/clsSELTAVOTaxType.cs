/*
 * Declares managed COM bindings for a tax type and a list of tax types. The single-object
 * interface offers the same load, get, save, remove, restore, lock, unlock and state queries as
 * the stamp and denomination bindings. It has no lngObjectID property and adds FillATaxType, which
 * takes an ADODB recordset. The list interface matches the other lists: GetObjects,
 * ListProperties, Add, Count, Remove, Item and an enumerator at DispId -4. Each extern class
 * carries the CLSID and forwards its calls to the registered server.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System;
namespace VELVEVO
{
	/// <summary>
	/// Coclass interface for tax types. Its Guid must equal clsSELTAVOTaxTypeClass's Guid.
	/// </summary>
	[ComImport]
	[Guid("FEF4C2D7-4E73-409A-9A3E-BD4F01B3F2FE")]
	[CoClass(typeof(clsSELTAVOTaxTypeClass))]
	public interface clsSELTAVOTaxType : _clsSELTAVOTaxType
	{
	}
	/// <summary>
	/// Dual interface, so member order sets the vtable slots that early-bound callers use. Its ids
	/// run one apart from 1610809351 to 1610809365 without gaps.
	/// </summary>
	[ComImport]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	[Guid("F56CB669-A327-4E05-929D-DA831C4EC6C2")]
	public interface _clsSELTAVOTaxType
	{
		/// <summary>
		/// The object id goes by reference, so the server can write a new value into the caller's
		/// variable. Unlike the stamp and denomination bindings, this type has no lngObjectID
		/// property.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		bool LoadObject(ref int plngObjId);
	
		/// <summary>
		/// pstrDescription is an in-out BSTR under default marshaling, so the server can hand back
		/// a different string in the caller's variable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		bool GetObject(ref string pstrDescription);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809353)]
		bool SaveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809354)]
		bool RemoveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809355)]
		bool RestoreObject();
	
		/// <summary>
		/// Both the argument and the result marshal as VARIANT_BOOL, with -1 for true and 0 for
		/// false. The argument is copied back after the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809356)]
		bool Deleted(ref bool pblnDelete);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809357)]
		bool LockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809358)]
		bool UnlockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809359)]
		bool ObjectIsValid();
	
		/// <summary>
		/// The interop layer copies the returned BSTR into a managed string and frees the native
		/// one.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809360)]
		string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809361)]
		bool isChanged();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809362)]
		bool isDeleted();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809363)]
		bool isReadOnly();
	
		/// <summary>
		/// Returns nothing. If the server fails the call, the HRESULT becomes a thrown exception,
		/// as for every member here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809364)]
		void ReferenceObject();
	
		/// <summary>
		/// The recordset is an in-out interface pointer: the server may fill the one given or
		/// replace it, and the caller's variable then holds what came back. It has the last id,
		/// 1610809365, and the last vtable slot.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809365)]
		bool FillATaxType([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
	}
	/// <summary>
	/// Every member is extern and forwards to COM. DispIds and order must match _clsSELTAVOTaxType
	/// exactly.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("FEF4C2D7-4E73-409A-9A3E-BD4F01B3F2FE")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class clsSELTAVOTaxTypeClass : _clsSELTAVOTaxType, clsSELTAVOTaxType
	{
		/// <summary>
		/// Each class member repeats the DispId of its interface counterpart; 1610809351 here must
		/// keep pointing at LoadObject.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		public virtual extern bool LoadObject([In, Out] ref int plngObjId);
	
		/// <summary>
		/// BStr is stated explicitly here and agrees with the interface's default string
		/// marshaling.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809353)]
		public virtual extern bool SaveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809354)]
		public virtual extern bool RemoveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809355)]
		public virtual extern bool RestoreObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809356)]
		public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809357)]
		public virtual extern bool LockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809358)]
		public virtual extern bool UnlockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809359)]
		public virtual extern bool ObjectIsValid();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809360)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809361)]
		public virtual extern bool isChanged();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809362)]
		public virtual extern bool isDeleted();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809363)]
		public virtual extern bool isReadOnly();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809364)]
		public virtual extern void ReferenceObject();
	
		/// <summary>
		/// Last in the class as in the interface. The Recordset goes in and out as an interface
		/// pointer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809365)]
		public virtual extern bool FillATaxType([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
	}
	/// <summary>
	/// Coclass interface for the tax type list. Its Guid must equal clsSELTAVOTaxTypesClass's Guid.
	/// </summary>
	[ComImport]
	[Guid("07E6D9D2-A201-4FCC-BD53-624CA3A450EC")]
	[CoClass(typeof(clsSELTAVOTaxTypesClass))]
	public interface clsSELTAVOTaxTypes : _clsSELTAVOTaxTypes
	{
	}
	/// <summary>
	/// List interface for tax types, with the same ids as the other list interfaces: 1610809346 to
	/// 1610809352, plus -4. Deriving from IEnumerable lets managed code use foreach.
	/// </summary>
	[ComImport]
	[Guid("E8C29780-B6DD-45D5-AAB5-ACEE60F0C485")]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	public interface _clsSELTAVOTaxTypes : System.Collections.IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		string DebugPrint();
	
		/// <summary>
		/// Selections and sequences are in-out interface pointers that the server can replace.
		/// pblnLoadReferenceKeys defaults to false when the caller leaves it out.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809347)]
		bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOProperties ListProperties();
	
		/// <summary>
		/// Typed for clsSELTAVOTaxType on both sides. The argument is passed by reference, so the
		/// caller's variable may refer to a different object after the call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOTaxType Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxType pobjTaxType);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		int Count();
	
		/// <summary>
		/// Returns a short, and the index is in-out, so the server may change the caller's index
		/// variable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		short Remove(ref int plngIndex);
	
		/// <summary>
		/// The server chooses the index base; this declaration does not fix it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOTaxType Item(ref int plngIndex);
	
		/// <summary>
		/// FHidden keeps the enumerator out of type-library browsing. The custom marshaler turns
		/// the server's IEnumVARIANT into the managed IEnumerator that foreach uses.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
	}
	/// <summary>
	/// Creating this class activates the list by its CLSID. It lists IEnumerable again so the
	/// object itself works in foreach.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("07E6D9D2-A201-4FCC-BD53-624CA3A450EC")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class clsSELTAVOTaxTypesClass : _clsSELTAVOTaxTypes, clsSELTAVOTaxTypes, System.Collections.IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809347)]
		public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOTaxType Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxType pobjTaxType);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		public virtual extern int Count();
	
		/// <summary>
		/// [In, Out] spells out the by-reference index that the interface's plain ref already
		/// implies.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		public virtual extern short Remove([In, Out] ref int plngIndex);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOTaxType Item([In, Out] ref int plngIndex);
	
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern System.Collections.IEnumerator GetEnumerator();
	}
}
