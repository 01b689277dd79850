/*
 * Declares a creatable COM collection of clsSELTAVOSequence references whose members run in the
 * server behind its CLSID. Objects of its interface type are what GetObjects on the selling
 * allowance and selling contract collections take as their sequences argument. Besides Add, Count,
 * Remove, Item and enumeration, it exposes strSequence, which returns one BSTR for the whole
 * collection.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	#region clsSELTAVOSequencesClass class declaration

	[Guid("C5806639-2CD3-4C8A-B187-5438CEFA5115")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class clsSELTAVOSequencesClass : _clsSELTAVOSequences, clsSELTAVOSequences, IEnumerable
	{
		[DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual string DebugPrint();

		[DispId(1610809347)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOSequence Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequence pobjSequence);

		[DispId(1610809348)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual int Count();

		/// <summary>
		/// The index is passed by ref, and the 16-bit short result differs from the bool results
		/// used elsewhere.
		/// </summary>
		[DispId(1610809349)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual short Remove([In, Out] ref int plngIndex);

		[DispId(1610809350)]
		[return: MarshalAs(UnmanagedType.Interface)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual clsSELTAVOSequence Item([In, Out] ref int plngIndex);

		/// <summary>
		/// Dispatch id -4 (DISPID_NEWENUM), together with the enumerator custom marshaler, is what
		/// lets foreach walk the elements.
		/// </summary>
		[DispId(-4)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public extern virtual IEnumerator GetEnumerator();

		[DispId(1610809351)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual string strSequence();
	}

	#endregion
}
