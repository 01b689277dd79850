/*
 * Declares a creatable COM element with two BSTR-returning members whose code runs in the server
 * behind its CLSID. Add and Item on clsSELTAVOSequencesClass take and return references of its
 * interface type.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	#region clsSELTAVOSequenceClass class declaration

	[Guid("B8578DEC-C654-444E-BA2D-014A990C6540")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class clsSELTAVOSequenceClass : _clsSELTAVOSequence, clsSELTAVOSequence
	{
		[DispId(1610809347)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual string DebugPrint();

		[DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual string strSequence();
	}

	#endregion
}
