/*
 * Declares a COM class for a single delivery route record with no managed logic; every extern
 * InternalCall method goes to the COM object registered under the class GUID. It uses the same
 * record lifecycle names as the item pricing class. Here, however, LoadObject takes only an int,
 * GetObject takes a string code, and SaveObject takes no connection.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace VELVEVO
{
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("E219AD1C-F8E1-4974-903E-E58FBCF7166D")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class clsSELTAVODeliveryRouteClass : _clsSELTAVODeliveryRoute, clsSELTAVODeliveryRoute
	{
		/// <summary>
		/// Unlike the item pricing LoadObject, there is no ADODB.Connection parameter, so a
		/// connection cannot be passed in through this call.
		/// </summary>
		[DispId(1610809355)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool LoadObject([In][Out] ref int plngObjId);

		/// <summary>
		/// The code is passed as a BSTR by reference and may be changed on return.
		/// </summary>
		[DispId(1610809356)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetObject([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrCode);

		[DispId(1610809357)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool SaveObject();

		[DispId(1610809358)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool RemoveObject();

		[DispId(1610809359)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool RestoreObject();

		/// <summary>
		/// The flag is passed by reference, so the COM side can change the caller's bool in
		/// addition to returning its own result.
		/// </summary>
		[DispId(1610809360)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool Deleted([In][Out] ref bool pblnDelete);

		[DispId(1610809361)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool LockObject();

		[DispId(1610809362)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool UnlockObject();

		[DispId(1610809363)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool ObjectIsValid();

		[DispId(1610809364)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		[DispId(1610809365)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isChanged();

		[DispId(1610809366)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isDeleted();

		[DispId(1610809367)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isReadOnly();

		[DispId(1610809368)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void ReferenceObject();

		/// <summary>
		/// The recordset is passed by reference as an interface pointer, so the caller's Recordset
		/// variable may be replaced.
		/// </summary>
		[DispId(1610809369)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool FillADeliveryRoute([In][Out][MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);

		/// <summary>
		/// pblnNewObject is passed in and out by reference, so check it after the call instead of
		/// assuming the value passed in.
		/// </summary>
		[DispId(1610809373)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool SaveToBackup([In][Out] ref bool pblnNewObject);
	}
}
