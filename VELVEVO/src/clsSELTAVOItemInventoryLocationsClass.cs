/*
 * Declares a managed view of a COM collection of item inventory location objects, and it holds no
 * managed logic. Each method is an extern stub that the runtime forwards to the COM object under
 * the dispatch ID shown, so all state lives in the component. The signatures pair calls that take
 * selection and sequence collections, or an item OID, with index-based access (Count, Item,
 * Remove, RemoveAll), enumeration and SaveObjects. Nearly all arguments are passed by reference in
 * both directions, so the component may overwrite the caller's variables.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace VELVEVO
{
	/// <summary>
	/// Creating this class with new makes the runtime create the COM object registered under this
	/// Guid. ClassInterfaceType.None means the class exposes no interface of its own, so callers
	/// work through the two interfaces it implements.
	/// </summary>
	[Guid("BE9C9A2D-1506-4569-86F4-AE25E349E9B5")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class clsSELTAVOItemInventoryLocationsClass : _clsSELTAVOItemInventoryLocations, clsSELTAVOItemInventoryLocations, IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
		/// <summary>
		/// pblnLoadReferenceKeys is optional and defaults to false. Because every argument here is
		/// ref, the component can replace the selection and sequence objects the caller passed in.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		public virtual extern bool GetObjects([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional][DefaultParameterValue(false)][In][Out] ref bool pblnLoadReferenceKeys);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		public virtual extern bool GetObjectsByItemOID([In][Out] ref int plngItemOID);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809350)]
		public virtual extern short NumAttributes();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		public virtual extern void AttributeProperties([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string getSlotLocationByTaxStampOID([In][Out] ref int plngTaxStampOID);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809353)]
		public virtual extern bool SaveObjects();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809354)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOItemInventoryLocation Add([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItemInventoryLocation pobjItemInventoryLocation);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809355)]
		public virtual extern int Count();
		/// <summary>
		/// The index is passed by reference, and the result is a short rather than the removed
		/// object. How indexes are numbered and what happens when one is out of range is decided
		/// inside the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		public virtual extern short Remove([In][Out] ref int plngIndex);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809357)]
		public virtual extern bool RemoveAll();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOItemInventoryLocation Item([In][Out] ref int plngIndex);
		/// <summary>
		/// DispId -4 is the standard COM new-enum ID. The custom marshaler adapts the component's
		/// IEnumVARIANT to an IEnumerator, which lets C# foreach walk the collection, and FHidden
		/// keeps the member out of type-library browsing.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(-4)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();
	}
}
