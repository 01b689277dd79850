/*
 * Declares a COM collection class for clsSELTAVOCustomer objects with no managed logic; every
 * extern InternalCall method goes to the COM object registered under the class GUID. The
 * collection is filled through GetObjects, Fetch or Load, each taking selection and sequence
 * collections. It is read through Item, Count and foreach, which works because the class
 * implements IEnumerable. This class declares no event source, unlike the item pricing collection.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;
using System.Runtime.CompilerServices;
namespace VELVEVO
{
	[ComImport]
	[Guid("C08FB249-ECFC-4E3A-BC4E-7C7321971561")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class clsSELTAVOCustomersClass : _clsSELTAVOCustomers, clsSELTAVOCustomers, IEnumerable
	{
		[DispId(1610809346)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		/// <summary>
		/// All three parameters are optional here. When selections or sequences are omitted, null
		/// is passed; when pblnLoadReferenceKeys is omitted, it defaults to false.
		/// </summary>
		[DispId(1610809347)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetObjects([In][Out][Optional][DefaultParameterValue(null)][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In]
		[Out][Optional][DefaultParameterValue(null)]
		[MarshalAs(UnmanagedType.Interface)]
		ref clsSELTAVOSequences pcolSequences, [In][Out][Optional][DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

		/// <summary>
		/// Takes the same two collections as GetObjects, but both are required, and it returns a
		/// BSTR string instead of a bool.
		/// </summary>
		[DispId(1610809348)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string Fetch([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In]
		[Out]
		[MarshalAs(UnmanagedType.Interface)]
		ref clsSELTAVOSequences pcolSequences);

		[DispId(1610809349)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();

		[DispId(1610809350)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short NumAttributes();

		/// <summary>
		/// The attribute is identified by a short here, not by a string as in the item pricing
		/// classes.
		/// </summary>
		[DispId(1610809351)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void AttributeProperties([In][Out] ref short pintID, [In]
		[Out]
		[MarshalAs(UnmanagedType.Interface)]
		ref clsSELTAVOProperty pobjProperty);

		[DispId(1610809352)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOCustomer Add([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCustomer pobjCustomer);

		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int Count();

		[DispId(1610809354)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short Remove([In][Out] ref int plngIndex);

		/// <summary>
		/// The index is passed in only, as a VARIANT and not by ref, so any value that marshals to
		/// a VARIANT is accepted and nothing is written back. Remove, by contrast, takes a ref int.
		/// </summary>
		[DispId(1610809355)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOCustomer Item([In][MarshalAs(UnmanagedType.Struct)] object plngIndex);

		/// <summary>
		/// DispId -4 is the COM new-enum member. The marshaler adapts IEnumVARIANT to IEnumerator,
		/// so foreach yields object items that must be cast.
		/// </summary>
		[DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();

		/// <summary>
		/// Returns void, so no success flag comes back from this method, unlike GetObjects.
		/// </summary>
		[DispId(1610809356)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Load([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In]
		[Out]
		[MarshalAs(UnmanagedType.Interface)]
		ref clsSELTAVOSequences pcolSequences);

		/// <summary>
		/// The clsCDRUDA object is passed by reference as an interface, so the caller's variable
		/// may be replaced on return.
		/// </summary>
		[DispId(1610809358)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool getUDAs([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsCDRUDA pobjUDA);

		[DispId(1610809359)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void SortbyUDAName();
	}
}
