/*
 * Declares a creatable managed view of a single COM object, with every extern member dispatched
 * through the implemented interfaces to the server behind the CLSID. Its members load by id,
 * locate by related objects, save, remove, restore, lock, unlock, query state, look up prices and
 * fill from an ADODB Recordset. All but DebugPrint and ReferenceObject return a bool. Inputs and
 * outputs both travel through ref parameters marked In and Out, so the server can overwrite the
 * caller's variables.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using ADODB;

namespace VELVEVO
{
	#region clsSELTAVOSellingContractClass class declaration

	[Guid("32DFF4F2-7235-4C6B-B135-501DBBA9504A")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class clsSELTAVOSellingContractClass : _clsSELTAVOSellingContract, clsSELTAVOSellingContract
	{
		[DispId(1610809364)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool LoadObject([In, Out] ref int plngObjId);

		/// <summary>
		/// Besides the pricing group, this takes two 32-bit ints and a 16-bit short unit
		/// restriction, all by ref.
		/// </summary>
		[DispId(1610809365)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetObject([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup, [In, Out] ref int plngWhatCID, [In, Out] ref int plngWhatOID, [In, Out] ref short pintRestrictToUnit);

		[DispId(1610809366)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool SaveObject();

		[DispId(1610809367)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool RemoveObject();

		[DispId(1610809368)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool RestoreObject();

		[DispId(1610809369)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool Deleted([In, Out] ref bool pblnDelete);

		[DispId(1610809370)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool LockObject();

		[DispId(1610809371)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool UnlockObject();

		[DispId(1610809372)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool ObjectIsValid();

		[DispId(1610809373)]
		[return: MarshalAs(UnmanagedType.BStr)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual string DebugPrint();

		/// <summary>
		/// Takes four related object references and a 16-bit unit value, each by ref as In and Out,
		/// so any of them may come back changed.
		/// </summary>
		[DispId(1610809374)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetContract([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOClass pobjClass, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCategory pobjCategory, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOPricingGroup pobjPricingGroup, [In, Out] ref short pintUnit);

		/// <summary>
		/// The three amounts are marshaled as COM CURRENCY, a 64-bit integer scaled by 10,000, so
		/// each carries at most four decimal places. A decimal such as 1.23456 therefore cannot
		/// cross exactly. The comment comes back as a BSTR.
		/// </summary>
		[DispId(1610809375)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool GetUnitPrice([In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurListPrice, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrComment);

		/// <summary>
		/// isChanged, isDeleted and isReadOnly take no arguments, so their answers depend only on
		/// state held inside the COM object.
		/// </summary>
		[DispId(1610809376)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool isChanged();

		[DispId(1610809377)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool isDeleted();

		[DispId(1610809378)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool isReadOnly();

		[DispId(1610809379)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual void ReferenceObject();

		/// <summary>
		/// The ADODB Recordset interface is passed by ref, so the callee may hand back a different
		/// Recordset than the one supplied.
		/// </summary>
		[DispId(1610809380)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool FillASellingContract([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);

		/// <summary>
		/// The single flag is passed by ref as In and Out and may be changed by the call.
		/// </summary>
		[DispId(1610809384)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public extern virtual bool SaveToBackup([In, Out] ref bool pblnNewObject);
	}

	#endregion
}
