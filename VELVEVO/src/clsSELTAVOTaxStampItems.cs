/*
 * Declares the COM binding for a list of tax stamp items that exposes reading only: DebugPrint,
 * Count, Item and enumeration, with no Add, Remove or GetObjects. Item is the default member, so
 * callers can index the list directly. foreach walks the list through the enumerator at DispId -4.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System;
using System.Reflection;
namespace VELVEVO
{
	/// <summary>
	/// Coclass interface for the item list. Its Guid must equal clsSELTAVOTaxStampItemsClass's Guid.
	/// </summary>
	[ComImport]
	[Guid("F4249690-1C09-4D15-9482-604AE6BDD5CF")]
	[CoClass(typeof(clsSELTAVOTaxStampItemsClass))]
	public interface clsSELTAVOTaxStampItems : _clsSELTAVOTaxStampItems
	{
	}
	/// <summary>
	/// DefaultMember Item, together with DispId 0 on Item, makes Item the default member. A
	/// late-bound client's items(i) and a reflection call with an empty member name both reach
	/// Item.
	/// </summary>
	[ComImport]
	[DefaultMember("Item")]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	[Guid("E2762046-0C8F-4AF4-AC26-89002E8F2A4E")]
	public interface _clsSELTAVOTaxStampItems : System.Collections.IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		string DebugPrint();
	
		/// <summary>
		/// Count sits at 1610809350, right after DebugPrint's 1610809346. The ids between are
		/// unused in this interface, and each value must stay as declared.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		int Count();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOTaxStampItem Item(ref int plngIndex);
	
		/// <summary>
		/// Hidden from type browsers, yet For Each still reaches it through DispId -4. The custom
		/// marshaler turns the server's IEnumVARIANT into a managed IEnumerator.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
	}
	/// <summary>
	/// DefaultMember and DispIds here must match _clsSELTAVOTaxStampItems.
	/// </summary>
	[ComImport]
	[Guid("F4249690-1C09-4D15-9482-604AE6BDD5CF")]
	[DefaultMember("Item")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class clsSELTAVOTaxStampItemsClass : _clsSELTAVOTaxStampItems, clsSELTAVOTaxStampItems, System.Collections.IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		public virtual extern int Count();
	
		/// <summary>
		/// Keeps DispId 0 so this class member stays the default, matching the interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOTaxStampItem Item([In, Out] ref int plngIndex);
	
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern System.Collections.IEnumerator GetEnumerator();
	}
}
