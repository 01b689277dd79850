/*
 * Declares a COM collection class with no managed logic: every method is extern and InternalCall,
 * so each call goes to the COM object registered under the class GUID. Members are added and read
 * through Add, Item, Count and Remove, which use clsSELTAVOCustomerItemPricing objects and int
 * indexes. Because the class implements IEnumerable, foreach can walk the collection through the
 * enumerator at DispId -4. The class also exposes a COM event source. The pricing methods take tax
 * stamp, customer and unit keys and pass prices as COM currency.
 */
using System;
using System.Runtime.InteropServices;
using System.Collections;
using System.Runtime.CompilerServices;
namespace VELVEVO
{
	/// <summary>
	/// ComSourceInterfaces names the COM event source interface, and the doubled null ends that
	/// list. Together with the __clsSELTAVOCustomerItemPricings_Event interface, it lets .NET
	/// handlers subscribe to events raised by the COM object.
	/// </summary>
	[ComImport]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("E7E71EDD-1DE4-4357-BFE9-7D411A9811D1")]
	[ComSourceInterfaces("VELVEVO.__clsSELTAVOCustomerItemPricings\0\0")]
	public class clsSELTAVOCustomerItemPricingsClass : _clsSELTAVOCustomerItemPricings, clsSELTAVOCustomerItemPricings, __clsSELTAVOCustomerItemPricings_Event, IEnumerable
	{
		[DispId(1610809346)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool isChanged();

		[DispId(1610809347)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		/// <summary>
		/// Unlike the customer collection, selections and sequences are required here; only
		/// pblnLoadReferenceKeys may be omitted, and it then defaults to false.
		/// </summary>
		[DispId(1610809348)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetObjects([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In]
		[Out]
		[MarshalAs(UnmanagedType.Interface)]
		ref clsSELTAVOSequences pcolSequences, [In][Out][Optional][DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

		[DispId(1610809349)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetObjectsForGridByItemOID([In][Out] ref int plngItemOID);

		/// <summary>
		/// This overload takes the item key as a VARIANT (object). GetObjectsForGridByItemOID takes
		/// a plain int, so callers may pass different types to the two methods.
		/// </summary>
		[DispId(1610809350)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool GetObjectsByItemOID([In][Out][MarshalAs(UnmanagedType.Struct)] ref object plngItemOID);

		[DispId(1610809351)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();

		[DispId(1610809352)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short NumAttributes();

		[DispId(1610809353)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void AttributeProperties([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrID, [In]
		[Out]
		[MarshalAs(UnmanagedType.Interface)]
		ref clsSELTAVOProperty pobjProperty);

		[DispId(1610809354)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOCustomerItemPricing Add([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCustomerItemPricing pobjCustomerItemPricing);

		[DispId(1610809355)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int Count();

		/// <summary>
		/// Remove returns a short, not a bool. It takes the same ref int index type as Item.
		/// </summary>
		[DispId(1610809356)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern short Remove([In][Out] ref int plngIndex);

		[DispId(1610809357)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool RemoveAll();

		[DispId(1610809358)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool SaveAll([In][Out][Optional][MarshalAs(UnmanagedType.Interface)][IDispatchConstant] ref ADODB.Connection pcnn);

		[DispId(1610809359)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOCustomerItemPricing Item([In][Out] ref int plngIndex);

		/// <summary>
		/// DispId -4 is the standard COM new-enum member. The custom marshaler wraps the COM
		/// IEnumVARIANT as an IEnumerator, so foreach yields object items that must be cast.
		/// FHidden hides the member from type library browsers.
		/// </summary>
		[DispId(-4)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern IEnumerator GetEnumerator();

		/// <summary>
		/// Takes keys in the order tax stamp, customer, unit and returns COM currency as decimal.
		/// SavePrice uses the same order with the price added, so the two can share argument lists.
		/// </summary>
		[DispId(1610809360)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Currency)]
		public virtual extern decimal GetPrice([In][Out] ref int plngTaxStampOID, [In]
		[Out]
		ref int plngCustomerOID, [In][Out] ref short pintUnit);

		[DispId(1610809361)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern bool SavePrice([In][Out] ref int plngTaxStampOID, [In][Out] ref int plngCustomerOID, [In][Out] ref short pintUnit, [In][Out][MarshalAs(UnmanagedType.Currency)] ref decimal pcurPrice);

		/// <summary>
		/// Takes the unit first and the tax stamp second, which is the reverse of the order used by
		/// GetPrice and SavePrice.
		/// </summary>
		[DispId(1610809362)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Currency)]
		public virtual extern decimal getCustomerItemPricing([In][Out] ref short pUnit, [In][Out] ref int plngTaxStampOID);

		/// <summary>
		/// Uses the same key order as GetPrice but returns a BSTR string instead of a price.
		/// </summary>
		[DispId(1610809363)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetCustomerItemNumber([In][Out] ref int plngTaxStampOID, [In][Out] ref int plngCustomerOID, [In][Out] ref short pintUnit);
	}
}
