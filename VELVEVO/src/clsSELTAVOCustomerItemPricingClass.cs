/*
 * Declares a COM class with no managed logic: every method is extern and marked InternalCall, so
 * each call is forwarded through the runtime to the COM object registered under the GUID on the
 * class. Code creates the class with new, which activates that COM object, and then calls it
 * through the two interfaces it implements. Most parameters are [In][Out] ref, so the COM side can
 * overwrite the caller's variables. Strings are passed as BSTRs, prices as COM currency, and
 * connections and recordsets as interface pointers.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
namespace VELVEVO
{
	[ComImport]
	[Guid("18D2BF18-A2C5-4E49-9490-64DC6CE46D3E")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	public class clsSELTAVOCustomerItemPricingClass : _clsSELTAVOCustomerItemPricing, clsSELTAVOCustomerItemPricing
	{
		/// <summary>
		/// Each DispId is the dispatch number used when the member is called late-bound, so
		/// changing one would route calls to a different COM member. The return value is marshaled
		/// from a VARIANT into object, so callers must check its runtime type before casting.
		/// </summary>
		[DispId(1610809379)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object AttributeValue([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrID);

		/// <summary>
		/// pstrID is optional and may be left out; when given, it is passed by reference and can be
		/// changed on return.
		/// </summary>
		[DispId(1610809380)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short NumAttributes([In][Out][Optional][DefaultParameterValue("")][MarshalAs(UnmanagedType.BStr)] ref string pstrID);

		[DispId(1610809381)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void AttributeProperties([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In]
		[Out]
		[MarshalAs(UnmanagedType.Interface)]
		ref clsSELTAVOProperty pobjProperty);

		/// <summary>
		/// The ADODB.Connection is optional and is passed as an interface pointer;
		/// IDispatchConstant marks how its default is supplied when the argument is omitted.
		/// </summary>
		[DispId(1610809382)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool LoadObject([In][Out] ref int plngObjId, [In][Out][Optional][MarshalAs(UnmanagedType.Interface)][IDispatchConstant] ref ADODB.Connection pcnn);

		/// <summary>
		/// The four keys are taken in the order customer, item, tax stamp, unit; pintUnit is a
		/// 16-bit short, so unit values must lie between -32768 and 32767.
		/// </summary>
		[DispId(1610809383)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetObject([In][Out] ref int plngCustomerOID, [In][Out] ref int plngItemOID, [In][Out] ref int plngTaxStampOID, [In][Out] ref short pintUnit);

		[DispId(1610809384)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool SaveObject([In][Out][Optional][MarshalAs(UnmanagedType.Interface)][IDispatchConstant] ref ADODB.Connection pcnn);

		[DispId(1610809385)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool RemoveObject();

		[DispId(1610809386)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool RestoreObject();

		[DispId(1610809387)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool Deleted([In][Out] ref bool pblnDelete);

		[DispId(1610809388)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool LockObject();

		[DispId(1610809389)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool UnlockObject();

		[DispId(1610809390)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool ObjectIsValid();

		[DispId(1610809391)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		[DispId(1610809392)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isChanged();

		[DispId(1610809393)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isDeleted();

		[DispId(1610809394)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isReadOnly();

		[DispId(1610809395)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isNewObject();

		[DispId(1610809396)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void ReferenceObject();

		/// <summary>
		/// The recordset is passed by reference as an interface, so the COM side may replace the
		/// caller's Recordset variable as well as read it.
		/// </summary>
		[DispId(1610809397)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool FillACustomerItemPricing([In][Out][MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);

		[DispId(1610809398)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool FillACustomerItemPricingWithRef([In][Out][MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);

		[DispId(1610809402)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool SaveToBackup([In][Out] ref bool pblnNewObject);

		/// <summary>
		/// The key order here is item, tax stamp, customer, unit, which differs from GetObject, so
		/// positional calls must not be copied between the two. The price is marshaled as COM
		/// currency, a 64-bit integer scaled by 10,000, so 12.3456 is sent as 123456 and only four
		/// decimal places are kept.
		/// </summary>
		[DispId(1610809411)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool NewCustomerItemPricing([In][Out] ref int plngItemOID, [In][Out] ref int plngTaxStampOID, [In][Out] ref int plngCustomerOID, [In][Out] ref short pintUnit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurPrice);
	}
}
