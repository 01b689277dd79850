/*
 * Declares a creatable COM collection of clsSELTAVOSellingContract references, with every extern
 * member dispatched through the listed interfaces to the server behind its CLSID. GetObjects takes
 * selection and sequence collections. Item and Count give indexed access, and a DISPID_NEWENUM
 * member lets foreach walk the elements.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	#region clsSELTAVOSellingContractsClass class declaration

	[Guid("B8670A5D-7B89-49A0-9896-F2DE2AD88EE1")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class clsSELTAVOSellingContractsClass : _clsSELTAVOSellingContracts, clsSELTAVOSellingContracts, IEnumerable
	{
		[DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual string DebugPrint();

		/// <summary>
		/// Has the same parameters as the allowances collection's GetObjects. The optional ref flag
		/// can be omitted and then defaults to false.
		/// </summary>
		[DispId(1610809347)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

		[DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOProperties ListProperties();

		[DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOSellingContract Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSellingContract pobjSellingContract);

		[DispId(1610809350)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual int Count();

		/// <summary>
		/// The index travels by ref as a 32-bit int, and the result is a 16-bit short rather than a
		/// bool.
		/// </summary>
		[DispId(1610809351)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual short Remove([In, Out] ref int plngIndex);

		[DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOSellingContract Item([In, Out] ref int plngIndex);

		/// <summary>
		/// Dispatch id -4 is DISPID_NEWENUM. The enumerator custom marshaler converts the COM
		/// IEnumVARIANT into the IEnumerator that IEnumerable requires.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public extern virtual IEnumerator GetEnumerator();
	}

	#endregion
}
