/*
 * Declares a COM-imported class whose members have no C# bodies: each is an extern InternalCall,
 * so the runtime forwards every call to the registered COM component and all customer state lives
 * inside that component, not in managed fields. Loading, saving, locking, attribute access,
 * allowance lookup and the linked pricing, tax and sales-rep objects are all reached through these
 * stubs. Events arrive through the source interface named on the class. Creating an instance needs
 * the coclass to be registered, and FCanCreate marks it as creatable.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	/// <summary>
	/// COM coclass wrapper for the customer record; members dispatch by DispId, so the numbers must
	/// stay aligned with the registered type library.
	/// </summary>
	[ComImport]
	[Guid("9C1CC004-EDAF-497C-A56A-39FE904683A5")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("VELVEVO.__clsSELTAVOCustomer\0\0")]
	public class clsSELTAVOCustomerClass : _clsSELTAVOCustomer, clsSELTAVOCustomer, __clsSELTAVOCustomer_Event
	{
		/// <summary>
		/// The id is passed in and out by reference, so the component may write a value back into
		/// the caller's variable; callers must pass a variable, not a literal.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030040)]
		public virtual extern bool LoadObject([In][Out] ref int plngObjId);

		/// <summary>
		/// Takes its number by reference like LoadObject, but through its own DispId, so the two
		/// stay separate entry points into the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030041)]
		public virtual extern bool GetObject([In][Out] ref int plngNum);

		/// <summary>
		/// The name travels as a BSTR by reference, so the component may rewrite the caller's
		/// string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030042)]
		public virtual extern bool GetObjectByName([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrName);

		/// <summary>
		/// Takes no arguments, so it works on whatever record the component currently holds, which
		/// makes its result depend on earlier load calls on the same instance.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030043)]
		public virtual extern bool SaveObject();

		/// <summary>
		/// Also acts on the component's current record, with no argument to name which one.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030044)]
		public virtual extern bool RemoveObject();

		/// <summary>
		/// Parameterless like SaveObject; what is restored is decided inside the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030045)]
		public virtual extern bool RestoreObject();

		/// <summary>
		/// The flag is by reference; the bool result is separate from the flag and may differ from
		/// it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030046)]
		public virtual extern bool Deleted([In][Out] ref bool pblnDelete);

		/// <summary>
		/// Nothing in this wrapper pairs this call with UnlockObject, and there is no finalizer, so
		/// callers must release any lock themselves.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030047)]
		public virtual extern bool LockObject();

		/// <summary>
		/// Must be called explicitly; the wrapper never calls it on its own.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030048)]
		public virtual extern bool UnlockObject();

		/// <summary>
		/// Reports through the bool result alone, with no out parameter.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030049)]
		public virtual extern bool ObjectIsValid();

		/// <summary>
		/// The BSTR from the component is marshaled into a managed string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004A)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		/// <summary>
		/// The result is a VARIANT marshaled to object, so callers must cast it; the id is a 16-bit
		/// short, the same type NumAttributes returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004B)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object AttributeValue([In][Out] ref short pintID);

		/// <summary>
		/// Returns a 16-bit count, matching the short ids taken by AttributeValue and
		/// AttributeProperties.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004C)]
		public virtual extern short NumAttributes();

		/// <summary>
		/// Returns nothing; its output comes back only through the by-reference property interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004D)]
		public virtual extern void AttributeProperties([In][Out] ref short pintID, [In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);

		/// <summary>
		/// Item, unit and sale date are all by reference and may be altered by the component; the
		/// unit is a 16-bit value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004E)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOSellingAllowance GetAllowance([In][Out][MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In][Out] ref short pintUnit, [In][Out] ref DateTime pdateOfSale);

		/// <summary>
		/// This and the two state queries below take no arguments and report on the current record
		/// through their bool results.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x6003004F)]
		public virtual extern bool isChanged();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030050)]
		public virtual extern bool isDeleted();

		/// <summary>
		/// Same parameterless pattern as isChanged and isDeleted, with its own DispId.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030051)]
		public virtual extern bool isReadOnly();

		/// <summary>
		/// Has no arguments and no result, so any effect stays inside the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030052)]
		public virtual extern void ReferenceObject();

		/// <summary>
		/// The load flag defaults to false when omitted; the recordset is by reference, so the
		/// component may replace it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030053)]
		public virtual extern bool FillACustomer([In][Out][MarshalAs(UnmanagedType.Interface)] ref global::ADODB.Recordset rstResult, [In][Out][Optional][DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

		/// <summary>
		/// The flag is by reference, so the component may change it before returning.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030058)]
		public virtual extern bool SaveToBackup([In][Out] ref bool pblnNewObject);

		/// <summary>
		/// The DispIds skip from 0x60030058 here, so the numbers are not contiguous; a new member
		/// must take its id from the type library, not the next free number.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(0x60030078)]
		public virtual extern void objCustomerARAddedQuickPay();
        /// <summary>
        /// Property DispIds are written in decimal and run in sequence; getter and setter share one
        /// DispId, as COM property get and put do.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern int lngNum { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// Follows the same shared-DispId pattern as lngNum.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027302)]
        public virtual extern bool blnCustomerStatus { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027302)] [param: System.Runtime.InteropServices.In] set; }
        /// <summary>
        /// Both accessors marshal the value as a COM interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027303)]
        public virtual extern VELVEVO.clsSELTAVOPricingGroup objPricingGroup { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027303)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// Marshaled as an interface in both directions, like objPricingGroup.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027304)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdiction objTaxJurisdiction { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027304)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
        /// <summary>
        /// Uses the next DispId in the sequence, with interface marshaling on get and set.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027305)]
        public virtual extern VELVEVO.clsSELTAVOSalesRep objSalesRep { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027305)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
	}
}
