/*
 * Declares a COM collection of item objects whose members are extern stubs forwarded to the
 * component at runtime. Three loading calls accept the same selection and sequence collections,
 * and one of them also takes a scanned-unit value by reference. Count, Item, Remove, RemoveAll and
 * enumeration give access to what the component holds. getUDAs and SortbyUDAName work with a
 * clsCDRUDA object passed in by reference. No state is kept on the managed side.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Collections;

namespace VELVEVO
{
	/// <summary>
	/// Constructing this class with new creates the COM object registered under this Guid, and
	/// callers reach it through the implemented interfaces.
	/// </summary>
	[Guid("B1F134C3-22FF-4639-BAD5-876484AC4D45")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class clsSELTAVOItemsClass : _clsSELTAVOItems, clsSELTAVOItems, IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809347)]
		public virtual extern bool GetObjects([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional][DefaultParameterValue(false)][In][Out] ref bool pblnLoadReferenceKeys);
		/// <summary>
		/// pintScannedUnit is a ref short that comes before the optional flag, so callers must pass
		/// a variable for it, and the component may overwrite that variable.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809348)]
		public virtual extern bool GetObjectsWithScancode([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In][Out] ref short pintScannedUnit, [Optional][DefaultParameterValue(false)][In][Out] ref bool pblnLoadReferenceKeys);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809349)]
		public virtual extern bool GetObjectsForManBrandReport([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional][DefaultParameterValue(false)][In][Out] ref bool pblnLoadReferenceKeys);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809350)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		public virtual extern short NumAttributes();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809352)]
		public virtual extern void AttributeProperties([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
		/// <summary>
		/// Add returns a clsSELTAVOItem from the component and takes the item by reference, so the
		/// caller's variable may be replaced.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809353)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOItem Add([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809354)]
		public virtual extern int Count();
		/// <summary>
		/// Returns a short result from the component rather than the removed item, and the index
		/// itself is passed by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809355)]
		public virtual extern short Remove([In][Out] ref int plngIndex);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOItem Item([In][Out] ref int plngIndex);
		/// <summary>
		/// Enumeration uses the COM new-enum dispatch ID -4 together with a marshaler that turns
		/// the returned IEnumVARIANT into an IEnumerator, which is what makes foreach work over
		/// this collection.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();
		/// <summary>
		/// This RemoveAll returns nothing, unlike the bool-returning RemoveAll on the inventory
		/// locations collection, so callers cannot test its outcome.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809357)]
		public virtual extern void RemoveAll();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		public virtual extern bool getUDAs([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRUDA pobjUDA);
		/// <summary>
		/// Takes no arguments and returns nothing, so any ordering it applies shows only through
		/// later Item or enumeration calls.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809359)]
		public virtual extern void SortbyUDAName();
	}
}
