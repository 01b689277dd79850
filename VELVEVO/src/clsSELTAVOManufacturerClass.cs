/*
 * Wraps a COM manufacturer object whose members are extern stubs forwarded to the component. Its
 * signatures cover loading by integer ID or by string code, attribute lookup by string ID, save,
 * remove and restore calls, lock and unlock, and status flags. FillAManufacturer takes an ADODB
 * Recordset from the caller. All data stays in the COM object between calls.
 */
using ADODB;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	[Guid("70BC3580-6EEB-494D-AA1C-CC1541DBE7BF")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ComImport]
	public class clsSELTAVOManufacturerClass : _clsSELTAVOManufacturer, clsSELTAVOManufacturer
	{
		/// <summary>
		/// Returns a VARIANT marshalled as object, so callers must cast it to the attribute's
		/// actual type. The ID string is passed by reference.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809354)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object AttributeValue([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrID);
		/// <summary>
		/// pstrID is optional and defaults to an empty string here, unlike the parameterless
		/// NumAttributes on the collection classes.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809355)]
		public virtual extern short NumAttributes([In][Out][MarshalAs(UnmanagedType.BStr)][Optional][DefaultParameterValue("")] ref string pstrID);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809356)]
		public virtual extern void AttributeProperties([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809357)]
		public virtual extern bool LoadObject([In][Out] ref int plngObjId);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		public virtual extern bool GetObject([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809359)]
		public virtual extern bool SaveObject();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809360)]
		public virtual extern bool RemoveObject();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809361)]
		public virtual extern bool RestoreObject();
		/// <summary>
		/// Takes the flag by reference in both directions and returns a bool of its own, separate
		/// from the isDeleted query below.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809362)]
		public virtual extern bool Deleted([In][Out] ref bool pblnDelete);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809363)]
		public virtual extern bool LockObject();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809364)]
		public virtual extern bool UnlockObject();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809365)]
		public virtual extern bool ObjectIsValid();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809366)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809367)]
		public virtual extern bool isChanged();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809368)]
		public virtual extern bool isDeleted();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		public virtual extern bool isReadOnly();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809370)]
		public virtual extern bool isNewObject();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809371)]
		public virtual extern void ReferenceObject();
		/// <summary>
		/// Receives an ADODB Recordset by reference, so the component may replace the recordset
		/// variable the caller passed.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809372)]
		public virtual extern bool FillAManufacturer([In][Out][MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809376)]
		public virtual extern bool HasBrandsInIt();
	}
}
