/*
 * Declares a creatable managed view of a COM collection object. Because the class is marked
 * ComImport with a CLSID, `new` creates the COM object, and the runtime routes each extern
 * InternalCall method to the matching member of the implemented interfaces. Queries take selection
 * and sequence collections, and elements are passed as clsSELTAVOSellingAllowance interface
 * references. Enumeration goes through a DISPID_NEWENUM member, so the collection works in
 * foreach.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	#region clsSELTAVOSellingAllowancesClass class declaration

	/// <summary>
	/// ClassInterfaceType.None generates no class interface, so members are reached only through
	/// the listed interfaces. FCanCreate marks the coclass as creatable from the type library.
	/// </summary>
	[Guid("F221D3C6-D01D-4870-A811-F138ADC95BE7")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class clsSELTAVOSellingAllowancesClass : _clsSELTAVOSellingAllowances, clsSELTAVOSellingAllowances, IEnumerable
	{
		[DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual string DebugPrint();

		/// <summary>
		/// Both collections pass by ref as In and Out, so the COM side may replace the caller's
		/// references. The optional flag can be left out, and false is then sent.
		/// </summary>
		[DispId(1610809347)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

		/// <summary>
		/// Uses the same parameter list and marshaling as GetObjects, under its own dispatch id.
		/// </summary>
		[DispId(1610809348)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetObjectsForGrid([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

		/// <summary>
		/// The number travels by ref as a 32-bit int here, while GetObjectsWhoByNumber takes its
		/// number as a BSTR string.
		/// </summary>
		[DispId(1610809349)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetObjectsWhatByNumber([In, Out] ref int plngNum);

		[DispId(1610809350)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetObjectsWhoByNumber([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrNum);

		[DispId(1610809351)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOProperties ListProperties();

		[DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOSellingAllowance Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSellingAllowance pobjSellingAllowance);

		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual int Count();

		/// <summary>
		/// Remove reports its result as a 16-bit short rather than the bool used by the query
		/// methods. The index is passed by ref and may be changed by the call.
		/// </summary>
		[DispId(1610809354)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual short Remove([In, Out] ref int plngIndex);

		[DispId(1610809355)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOSellingAllowance Item([In, Out] ref int plngIndex);

		/// <summary>
		/// Dispatch id -4 is DISPID_NEWENUM. The custom marshaler turns the IEnumVARIANT returned
		/// by COM into an IEnumerator, which lets IEnumerable and foreach work on this object.
		/// </summary>
		[DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public extern virtual IEnumerator GetEnumerator();
	}

	#endregion
}
