/*
 * Declares managed wrappers for two COM classes, an item object and an item-costing object, so
 * .NET code can create them by GUID and call their members through COM. Every member is an extern
 * InternalCall stub that the runtime forwards to the COM object. Strings travel as BSTR, money as
 * CURRENCY, variants as VARIANT, and object references as COM interfaces. Because most arguments
 * are [In, Out] ref, values written by the COM side are copied back into the caller's variables.
 * Neither class declares fields, so all state lives in the COM objects; both expose a similar set
 * of calls to load, get, save, remove, restore, lock, unlock and query state, plus ADO recordset
 * fill methods.
 */
[assembly: System.Reflection.AssemblyVersion("3.0.0.0")]

namespace VELVEVO {
	
	/// <summary>
	/// The Guid names the COM class the runtime activates when this type is constructed with new,
	/// and FCanCreate marks it creatable. ClassInterfaceType.None generates no class interface, so
	/// members are reached through the implemented interfaces. The ComSourceInterfaces string is a
	/// null-separated list ended by a double null; here it names one event source interface, which
	/// pairs with the implemented __clsSELTAVOItem_Event interface.
	/// </summary>
	[System.Runtime.InteropServices.ComImport]
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
	[System.Runtime.InteropServices.Guid("EC124C43-6125-4B14-802D-965C28A0DF99")]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	[System.Runtime.InteropServices.ComSourceInterfaces("VELVEVO.__clsSELTAVOItem\0\0")]
	public class clsSELTAVOItemClass : _clsSELTAVOItem, clsSELTAVOItem, __clsSELTAVOItem_Event {
		
		/// <summary>
		/// get_objUnit and set_objUnit share one DispId and carry SpecialName, so together they are
		/// the read and write accessors of a single objUnit property indexed by pintUnit. The index
		/// is passed by reference in both directions, so the call can change the caller's variable.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1745027103)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
		[System.Runtime.CompilerServices.SpecialName()]
		public virtual extern VELVEVO.clsSELTAVOUnit get_objUnit([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit) ;
		
		/// <summary>
		/// The index comes first and the assigned clsSELTAVOUnit comes last, following the COM
		/// property-put convention that the assigned value is the final argument. Reordering the
		/// parameters would no longer match the COM signature.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1745027103)]
		[System.Runtime.CompilerServices.SpecialName()]
		public virtual extern void set_objUnit([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] VELVEVO.clsSELTAVOUnit p1) ;
		
		/// <summary>
		/// The result is marshalled as COM CURRENCY, a 64-bit integer scaled by 10,000, so it
		/// carries at most four decimal places; for example, 12.5 crosses as 125000. The
		/// jurisdiction reference is in/out, so the call may replace the caller's reference. The
		/// connection is optional, and IDispatchConstant makes its default a DispatchWrapper around
		/// null.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809393)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
		public virtual extern decimal curNetCostWithTaxJurisdiction([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.CompilerServices.IDispatchConstant()] ref ADODB.Connection pcnn) ;
		
		/// <summary>
		/// Gives the same CURRENCY result as curNetCostWithTaxJurisdiction, but identifies the
		/// jurisdiction by an in/out tax stamp OID integer instead of an object. It has the same
		/// optional connection with a null-dispatch default.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809394)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
		public virtual extern decimal curNetCostWithTaxFindJurisdiction([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.CompilerServices.IDispatchConstant()] ref ADODB.Connection pcnn) ;
		
		/// <summary>
		/// The list-price counterpart of curNetCostWithTaxJurisdiction, with identical parameter
		/// shapes. Each member is bound by its own DispId, so exchanging the net-cost and
		/// list-price DispIds would call the wrong COM member without any type error.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809395)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
		public virtual extern decimal curListPriceWithTaxJurisdiction([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdiction pobjTaxJurisdiction, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.CompilerServices.IDispatchConstant()] ref ADODB.Connection pcnn) ;
		
		/// <summary>
		/// The list-price counterpart of curNetCostWithTaxFindJurisdiction; the tax stamp OID is
		/// again in/out.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809396)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
		public virtual extern decimal curListPriceWithTaxFindJurisdiction([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] [System.Runtime.CompilerServices.IDispatchConstant()] ref ADODB.Connection pcnn) ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809398)]
		public virtual extern bool StampedSlotLocationsExist() ;
		
		/// <summary>
		/// get_curUnitNetCost is a read-only indexed property getter: it carries SpecialName but
		/// has no matching setter. The unit code is passed in and out, and the result is CURRENCY
		/// with four decimal places.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1745027081)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
		[System.Runtime.CompilerServices.SpecialName()]
		public virtual extern decimal get_curUnitNetCost([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit) ;
		
		/// <summary>
		/// This is the list-price getter, shaped like get_curUnitNetCost but bound to a different
		/// DispId. The two DispIds must stay paired with the right names.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1745027080)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)]
		[System.Runtime.CompilerServices.SpecialName()]
		public virtual extern decimal get_curUnitListPrice([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit) ;
		
		/// <summary>
		/// LoadObject takes an object id and GetObject takes a number, both as in/out integers.
		/// Each returns a bool, so callers must check for false as well as handle any exception the
		/// interop layer raises for a failing call.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809399)]
		public virtual extern bool LoadObject([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngObjId) ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809400)]
		public virtual extern bool GetObject([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngNum) ;
		
		/// <summary>
		/// SaveObject, RemoveObject and RestoreObject take no arguments, so they can only act on
		/// state the COM object already holds from earlier calls. Each reports success as a bool.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809401)]
		public virtual extern bool SaveObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809402)]
		public virtual extern bool RemoveObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809403)]
		public virtual extern bool RestoreObject() ;
		
		/// <summary>
		/// Deleted takes its flag as an in/out bool and also returns a bool. These are two separate
		/// outputs, so the return value is not the written-back flag.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809404)]
		public virtual extern bool Deleted([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool pblnDelete) ;
		
		/// <summary>
		/// LockObject and UnlockObject take no arguments, and the wrapper holds no lock state of
		/// its own, so the caller has to keep lock and unlock calls paired.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809405)]
		public virtual extern bool LockObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809406)]
		public virtual extern bool UnlockObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809407)]
		public virtual extern bool ObjectIsValid() ;
		
		/// <summary>
		/// The BSTR result is copied into a managed string and freed by the marshaller, so the
		/// caller holds no native memory afterwards.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809408)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		public virtual extern string DebugPrint() ;
		
		/// <summary>
		/// Returns a BSTR and also takes pstrChanges as an in/out BSTR, so text can reach the
		/// caller both through the result and through the argument.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809409)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		public virtual extern string ShowClassItemChanges([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrChanges) ;
		
		/// <summary>
		/// Takes the same kind of in/out string as ShowClassItemChanges, but reports only success
		/// or failure as a bool.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809410)]
		public virtual extern bool ChangeItemClass([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrChanges) ;
		
		/// <summary>
		/// UnmanagedType.Struct on the return marks a VARIANT, so the managed object's runtime type
		/// depends on the variant type the COM side returns. A VT_EMPTY variant arrives as null, so
		/// callers must test or convert the result before using it.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809411)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object AttributeValue([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID) ;
		
		/// <summary>
		/// pstrID is optional, and DefaultParameterValue supplies an empty string, so a BSTR is
		/// still sent when the caller omits it. The result is a 16-bit short and cannot exceed
		/// 32,767.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809412)]
		public virtual extern short NumAttributes([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue("")] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID) ;
		
		/// <summary>
		/// Returns nothing, and the clsSELTAVOProperty reference is in/out, so any result reaches
		/// the caller only through pobjProperty.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809413)]
		public virtual extern void AttributeProperties([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty) ;
		
		/// <summary>
		/// Returns only a bool, so a converted amount can reach the caller only through the in/out
		/// pcurAmount. That amount crosses as CURRENCY and is held to four decimal places. Both
		/// unit codes are also in/out shorts.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809414)]
		public virtual extern bool ConvertUnit([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurAmount, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintFromUnit, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintToUnit) ;
		
		/// <summary>
		/// Takes an integer quantity but returns a 32-bit float, so a result can be fractional and
		/// is exact only up to about seven significant digits. For example, 16,777,217 cannot be
		/// stored as a float and comes back as 16,777,216.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809415)]
		public virtual extern float ConvertUnitQty([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngQty, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintFromUnit, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintToUnit) ;
		
		/// <summary>
		/// All four integer arguments are in/out, so the COM side can update both quantity totals
		/// in the caller's variables. The bool result reports success separately from those values.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809416)]
		public virtual extern bool ConvertAddToStdSellAndUnit1Qty([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngStdSellQty, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngUnit1Qty, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngQty) ;
		
		/// <summary>
		/// isChanged, isDeleted and isReadOnly are parameterless state queries that return bool.
		/// Unlike the costing class, the item class has no isNewObject.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809417)]
		public virtual extern bool isChanged() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809418)]
		public virtual extern bool isDeleted() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809419)]
		public virtual extern bool isReadOnly() ;
		
		/// <summary>
		/// The name is passed as an in/out BSTR, so the call may replace the caller's string
		/// variable.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809420)]
		public virtual extern bool NameExist([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrName) ;
		
		/// <summary>
		/// Takes and returns nothing, so any effect it has goes unreported to the caller.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809421)]
		public virtual extern void ReferenceObject() ;
		
		/// <summary>
		/// Takes an ADO Recordset by in/out reference. pblnLoadReferenceKeys is optional and
		/// defaults to false through DefaultParameterValue.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809422)]
		public virtual extern bool FillAItem([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys) ;
		
		/// <summary>
		/// A parameterless bool query, separate from LockObject, which returns the outcome of an
		/// actual lock call.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809428)]
		public virtual extern bool AskLockable() ;
		
		/// <summary>
		/// Returns a 32-bit int and takes no unit code, unlike the unit-indexed members.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809460)]
		public virtual extern int BuySellUnitFactor() ;
		
		/// <summary>
		/// Takes a tax stamp OID and a location string, both in/out. This wrapper keeps no list of
		/// its own, so any locations added through this call are held by the COM object.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809482)]
		public virtual extern bool AddItemInventoryLocation([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrLocation) ;
		
		/// <summary>
		/// Takes no arguments and reports success as a bool, acting on locations the COM object
		/// holds.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809483)]
		public virtual extern bool SaveItemInventoryLocations() ;
		
		/// <summary>
		/// Takes no arguments; its bool result is the only sign of whether the removal succeeded.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809484)]
		public virtual extern bool RemoveAllItemInventoryLocations() ;
		
		/// <summary>
		/// getUnstampedOnHand, getTotalOnHand, getStampedOnHand and getAllStampedOnHand all return
		/// 32-bit ints, so their values are limited to the Int32 range.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809485)]
		public virtual extern int getUnstampedOnHand() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809486)]
		public virtual extern int getTotalOnHand() ;
		
		/// <summary>
		/// The only on-hand getter that takes an argument, an in/out tax stamp OID.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809487)]
		public virtual extern int getStampedOnHand([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngTaxStampOID) ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809488)]
		public virtual extern int getAllStampedOnHand() ;
		
		/// <summary>
		/// Returns a BSTR for a unit code, which is passed in/out like the other unit indexes.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809489)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		public virtual extern string getScanCode([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit) ;
		
		/// <summary>
		/// SameAddin takes a single clsCDRUDAObjectValue by in/out reference and returns bool.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809490)]
		public virtual extern bool SameAddin([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobjAddinObjValue) ;
		
		/// <summary>
		/// Returns a BSTR built for one clsCDRUDAObjectValue, which is passed in/out.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809491)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		public virtual extern string ShowClassItemAddinChanges([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobjAddinObjValue) ;
		
		/// <summary>
		/// A bool query on one in/out clsCDRUDAObjectValue, shaped like SameAddin.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809492)]
		public virtual extern bool DontHaveThisObjValue([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobjAddinObjValue) ;
		
		/// <summary>
		/// Takes the plural clsCDRUDAObjectValues type rather than a single value like the
		/// neighbouring addin members, so passing a single value here will not compile.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809493)]
		public virtual extern bool ChangeItemAddin([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValues pobjAddinObjValues) ;
		
		/// <summary>
		/// Returns nothing, so the in/out object reference is its only channel back to the caller.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809494)]
		public virtual extern void CompareUpdateAddin([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsCDRUDAObjectValue pobj) ;
		
		/// <summary>
		/// Returns a BSTR with no arguments; the marshaller frees the native string after copying
		/// it.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809496)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		public virtual extern string GetConsumableUnit() ;
        /// <summary>
        /// lngNum is a read-write property whose accessors carry the property's own DispId, so both
        /// bind to the get and put of one COM property. The setter's value is marshalled in only.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern int lngNum { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In] set; }
	}

	/// <summary>
	/// Coclass for per-vendor item costing; it declares no event source, unlike clsSELTAVOItemClass, so
	/// it raises no COM events to managed handlers.
	/// </summary>
	[System.Runtime.InteropServices.ComImport()]
	[System.Runtime.InteropServices.Guid("65AEB656-7125-4602-96CE-E38B39D16F3B")]
	[System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
	[System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
	public class clsSELTAVOItemCostingClass : _clsSELTAVOItemCosting, clsSELTAVOItemCosting {
		
		/// <summary>
		/// DispIds in this class are numbered independently of clsSELTAVOItemClass; the same number in
		/// both classes refers to different members.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809381)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Struct)]
		public virtual extern object AttributeValue([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID) ;
		
		/// <summary>
		/// Like the item class, pstrID is optional with an empty-string default and the result is a
		/// 16-bit short.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809382)]
		public virtual extern short NumAttributes([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue("")] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID) ;
		
		/// <summary>
		/// Returns nothing; any result reaches the caller only through the in/out pobjProperty
		/// reference.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809383)]
		public virtual extern void AttributeProperties([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOProperty pobjProperty) ;
		
		/// <summary>
		/// Takes one in/out id and reports success as a bool that callers must check.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809384)]
		public virtual extern bool LoadObject([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngObjId) ;
		
		/// <summary>
		/// Addressed by four in/out values named for item, tax stamp, vendor and unit, unlike the
		/// single-number GetObject on the item class. Any of these may be rewritten in the caller's
		/// variables.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809385)]
		public virtual extern bool GetObject([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngItemOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngVendorOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit) ;
		
		/// <summary>
		/// SaveObject, RemoveObject and RestoreObject take no arguments and act on state the COM
		/// object already holds, each returning bool.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809386)]
		public virtual extern bool SaveObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809387)]
		public virtual extern bool RemoveObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809388)]
		public virtual extern bool RestoreObject() ;
		
		/// <summary>
		/// Returns a bool that is separate from the in/out flag it takes.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809389)]
		public virtual extern bool Deleted([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool pblnDelete) ;
		
		/// <summary>
		/// LockObject and UnlockObject have no arguments, and no lock state is kept in the wrapper,
		/// so the caller has to keep them paired.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809390)]
		public virtual extern bool LockObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809391)]
		public virtual extern bool UnlockObject() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809392)]
		public virtual extern bool ObjectIsValid() ;
		
		/// <summary>
		/// The BSTR result is copied into a managed string and freed by the marshaller.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809393)]
		[return : System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
		public virtual extern string DebugPrint() ;
		
		/// <summary>
		/// isChanged, isDeleted and isReadOnly mirror the item class queries but have their own
		/// DispIds.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809394)]
		public virtual extern bool isChanged() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809395)]
		public virtual extern bool isDeleted() ;
		
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809396)]
		public virtual extern bool isReadOnly() ;
		
		/// <summary>
		/// Exists only on the costing class.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809397)]
		public virtual extern bool isNewObject() ;
		
		/// <summary>
		/// Takes and returns nothing, so any effect it has goes unreported to the caller.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809398)]
		public virtual extern void ReferenceObject() ;
		
		/// <summary>
		/// FillAItemCosting and FillAItemCostingWithRef have the same in/out Recordset signature
		/// and differ only by name and DispId. Binding the wrong DispId would call the other member
		/// without any type error.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809399)]
		public virtual extern bool FillAItemCosting([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult) ;
		
		/// <summary>
		/// Same signature as FillAItemCosting and bound by its own DispId.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809400)]
		public virtual extern bool FillAItemCostingWithRef([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult) ;
		
		/// <summary>
		/// pblnNewObject is an in/out bool, so the caller's flag may be rewritten. The bool result
		/// reports success separately.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809404)]
		public virtual extern bool SaveToBackup([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool pblnNewObject) ;
		
		/// <summary>
		/// Takes the same four in/out keys as GetObject plus a cost that crosses as CURRENCY. That
		/// cost is held to four decimal places and limited to about plus or minus 922 trillion.
		/// </summary>
		[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
		[System.Runtime.InteropServices.DispId(1610809413)]
		public virtual extern bool NewItemCosting([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngItemOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngTaxStampOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref int plngVendorOID, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short pintUnit, [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcurCost) ;
	}
}
