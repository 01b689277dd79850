/*
 * Declares COM interop interfaces that .NET code uses to reach objects implemented in COM. There
 * are two enumerable collections, of delivery routes and of route stops, and two single-record
 * interfaces with load, save, delete, lock and validity calls. A fifth interface only turns short
 * codes and an enum into strings, and one string back into a short. The collections are filled by
 * GetObjects from selection and sequence objects, then read through Count, Item or foreach. No
 * bodies exist here: each call is forwarded by the runtime to the COM object behind the interface.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System.Collections;
using ADODB;

namespace VELVEVO
{
	
	/// <summary>
	/// None of these interfaces carries an InterfaceType attribute, so the runtime treats each as
	/// dual and binds calls by vtable slot. Member order must therefore match the COM type exactly,
	/// and inserting or reordering a declaration would call the wrong method.
	/// </summary>
	[Guid("D7CD7AA3-0B8A-4DB6-95ED-67D3587931E3")]
	[TypeLibType(4304)]
		[ComImport()]public interface _clsSELTAVODeliveryRoutes: IEnumerable {
		/// <summary>
		/// The COM side returns a BSTR, which is marshaled to a managed string.
		/// </summary>
		[DispId(1610809346)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string DebugPrint();
		/// <summary>
		/// Both collection arguments are In/Out by ref, so the COM call may replace the objects the
		/// caller passed. The third argument is marked optional in the type library with a default
		/// of false.
		/// </summary>
		[DispId(1610809347)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool GetObjects(
			[In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections,
			[In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences,
			[In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
		[DispId(1610809348)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOProperties ListProperties();
		/// <summary>
		/// The route is passed by ref, so the caller must supply a variable rather than an
		/// expression. The route placed in the collection comes back as the return value.
		/// </summary>
		[DispId(1610809349)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVODeliveryRoute Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVODeliveryRoute pobjDeliveryRoute);
		[DispId(1610809350)]
[MethodImpl(MethodImplOptions.InternalCall)]
		int Count();
		/// <summary>
		/// The index is passed by ref, and the result is a short status rather than a bool.
		/// </summary>
		[DispId(1610809351)]
[MethodImpl(MethodImplOptions.InternalCall)]
		short Remove([In, Out] ref int plngIndex);
		[DispId(1610809352)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVODeliveryRoute Item([In, Out] ref int plngIndex);
		/// <summary>
		/// DispId -4 is the standard COM id for a collection's enumerator. The custom marshaler
		/// wraps the COM enumerator as a managed IEnumerator, which is what lets foreach work over
		/// the inherited IEnumerable.
		/// </summary>
		[DispId(-4)][TypeLibFunc((short)64)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		IEnumerator GetEnumerator();
	}

	/// <summary>
	/// Every member except ReferenceObject and DebugPrint returns bool, so callers learn of a
	/// failure from a false result.
	/// </summary>
	[Guid("8E6F38CA-6019-4BF1-8AD8-E5AD08BFD084")]
	[TypeLibType(4304)]
		[ComImport()]public interface _clsSELTAVODeliveryRouteStop {
		[DispId(1610809353)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool LoadObject([In, Out] ref int plngObjId);
		/// <summary>
		/// Finds a stop from its route object together with the stop's number on that route.
		/// </summary>
		[DispId(1610809354)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool GetObject(
			[In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVODeliveryRoute pobjDeliveryRoute,
			[In, Out] ref int plngStopNumber);
		/// <summary>
		/// Finds a stop from its route object and a customer number, not from a stop number.
		/// </summary>
		[DispId(1610809355)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool LoadObjectByRouteCustomer(
			[In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVODeliveryRoute pobjDeliveryRoute,
			[In, Out] ref int plngCustomerNumber);
		[DispId(1610809356)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool SaveObject();
		[DispId(1610809357)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool RemoveObject();
		[DispId(1610809358)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool RestoreObject();
		/// <summary>
		/// The delete flag goes in by ref, and the COM side may write back to it.
		/// </summary>
		[DispId(1610809359)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool Deleted([In, Out] ref bool pblnDelete);
		[DispId(1610809360)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool LockObject();
		[DispId(1610809361)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool UnlockObject();
		[DispId(1610809362)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool ObjectIsValid();
		[DispId(1610809363)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string DebugPrint();
		[DispId(1610809364)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool isChanged();
		[DispId(1610809365)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool isDeleted();
		[DispId(1610809366)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool isReadOnly();
		[DispId(1610809367)]
[MethodImpl(MethodImplOptions.InternalCall)]
		void ReferenceObject();
		/// <summary>
		/// Takes an ADO Recordset by ref, so the COM object may replace the recordset the caller
		/// holds.
		/// </summary>
		[DispId(1610809368)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool FillADeliveryRouteStop([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
		/// <summary>
		/// The new-object flag is passed by ref like the other scalar arguments.
		/// </summary>
		[DispId(1610809373)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool SaveToBackup([In, Out] ref bool pblnNewObject);
	}

	/// <summary>
	/// Stop collection with the same shape as the route collection plus GetObjectsByRouteOID. That
	/// extra member moves the DispIds of every later member up by one, so ids for same-named
	/// members differ between the two collections.
	/// </summary>
	[Guid("ED0D47F4-A3E5-47B8-A1B1-930A8FC1C487")]
	[TypeLibType(4304)]
		[ComImport()]public interface _clsSELTAVODeliveryRouteStops: IEnumerable {
		[DispId(1610809346)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string DebugPrint();
		[DispId(1610809347)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool GetObjects(
			[In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections,
			[In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences,
			[In, Out, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
		/// <summary>
		/// Loads the collection's stops for one route identifier, without using selection or
		/// sequence objects.
		/// </summary>
		[DispId(1610809348)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool GetObjectsByRouteOID([In, Out] ref int plngRouteOID);
		[DispId(1610809349)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOProperties ListProperties();
		[DispId(1610809350)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVODeliveryRouteStop Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVODeliveryRouteStop pobjDeliveryRouteStop);
		[DispId(1610809351)]
[MethodImpl(MethodImplOptions.InternalCall)]
		int Count();
		[DispId(1610809352)]
[MethodImpl(MethodImplOptions.InternalCall)]
		short Remove([In, Out] ref int plngIndex);
		[DispId(1610809353)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVODeliveryRouteStop Item([In, Out] ref int plngIndex);
		/// <summary>
		/// Same enumerator wiring as the route collection, so foreach works here too.
		/// </summary>
		[DispId(-4)][TypeLibFunc((short)64)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		IEnumerator GetEnumerator();
	}

	/// <summary>
	/// Single-record interface with the same lifecycle calls as the route stop, plus an lngObjectID
	/// property and a lookup by string code.
	/// </summary>
	[Guid("AC5226C2-C915-4BF1-AE14-374F9AB46C9F")]
	[TypeLibType(4304)]
		[ComImport()]public interface _clsSELTAVOInvTranReason {
		/// <summary>
		/// The getter and setter share one DispId because they are the two accessors of a single
		/// COM property. C# callers invoke get_lngObjectID and set_lngObjectID as plain methods.
		/// </summary>
		[DispId(1745027074)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[System.Runtime.CompilerServices.SpecialName]
		int get_lngObjectID();
		/// <summary>
		/// The new value is passed by ref, so callers must supply an int variable.
		/// </summary>
		[DispId(1745027074)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[System.Runtime.CompilerServices.SpecialName]
		void set_lngObjectID([In, Out] ref int p0);
		[DispId(1610809352)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool LoadObject([In, Out] ref int plngObjId);
		/// <summary>
		/// The code travels as a BSTR by ref, so the COM side may rewrite the caller's string.
		/// </summary>
		[DispId(1610809353)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCode);
		[DispId(1610809354)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool SaveObject();
		[DispId(1610809355)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool RemoveObject();
		[DispId(1610809356)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool RestoreObject();
		[DispId(1610809357)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool Deleted([In, Out] ref bool pblnDelete);
		[DispId(1610809358)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool LockObject();
		[DispId(1610809359)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool UnlockObject();
		[DispId(1610809360)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool ObjectIsValid();
		[DispId(1610809361)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string DebugPrint();
		[DispId(1610809362)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool isChanged();
		[DispId(1610809363)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool isDeleted();
		[DispId(1610809364)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool isReadOnly();
		[DispId(1610809365)]
[MethodImpl(MethodImplOptions.InternalCall)]
		void ReferenceObject();
		[DispId(1610809366)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool FillAInvTranReason([In, Out, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
		[DispId(1610809370)]
[MethodImpl(MethodImplOptions.InternalCall)]
		bool SaveToBackup([In, Out] ref bool pblnNewObject);
	}

	/// <summary>
	/// Lookup methods that take a numeric code, or an enum, and return its text.
	/// </summary>
	[Guid("06B50D75-BFBC-4A95-8217-51DFA830D362")]
	[TypeLibType(4304)]
		[ComImport()]public interface _clsSELTAVOGlobalConstants {
		/// <summary>
		/// Only this method takes its argument by value, as an enumARPayStatus marked In. The other
		/// lookups take a short by ref.
		/// </summary>
		[DispId(1610809344)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getARPayStatusCode([In] enumARPayStatus pint);
		[DispId(1610809345)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getItemInventoryType([In, Out] ref short pint);
		/// <summary>
		/// This signature runs opposite to getItemInventoryType: it takes the text by ref and
		/// returns a short.
		/// </summary>
		[DispId(1610809346)]
[MethodImpl(MethodImplOptions.InternalCall)]
		short getItemInventoryTypeINT([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstr);
		[DispId(1610809347)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getSalesOrderStatus([In, Out] ref short pint);
		[DispId(1610809348)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getInvBatchStatus([In, Out] ref short pint);
		[DispId(1610809349)]
[MethodImpl(MethodImplOptions.InternalCall)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string getPurchaseOrderStatus([In, Out] ref short pint);
	}
}
