/*
 * Declares managed COM bindings for four server types: one tax stamp, one denomination, and a list
 * of each. Every type comes as three parts: a dual interface that holds the members and its IID, a
 * CoClass interface that lets C# write new, and an extern class that carries the CLSID. The
 * runtime forwards each extern member to the registered COM server. The single objects share a
 * surface of load, get, save, remove, restore, lock, unlock and state queries. The lists offer
 * GetObjects, ListProperties, Add, Count, Remove and Item, and support foreach through the
 * enumerator at DispId -4. No member has a managed body, so results and failures all come from the
 * server.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System;
namespace VELVEVO
{
	/// <summary>
	/// Coclass interface. Because of CoClass, "new clsSELTAVOTaxStamp()" creates clsSELTAVOTaxStampClass.
	/// Its Guid is the class's CLSID, so it must stay equal to the Guid on clsSELTAVOTaxStampClass.
	/// </summary>
	[ComImport]
	[Guid("D123E1AE-0A8A-4EC8-944E-212A299AF0A4")]
	[CoClass(typeof(clsSELTAVOTaxStampClass))]
	public interface clsSELTAVOTaxStamp : _clsSELTAVOTaxStamp
	{
	}
	/// <summary>
	/// Dual interface of one tax stamp. Because it is FDual, early-bound calls use vtable slots
	/// taken from declaration order, while late-bound calls use the DispIds. Inserting, removing or
	/// reordering members shifts every later slot and sends early-bound calls to a different server
	/// method.
	/// </summary>
	[ComImport]
	[Guid("09EEAFE4-A693-4BBF-BC7E-0241284F54A2")]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	public interface _clsSELTAVOTaxStamp
	{
		/// <summary>
		/// Getter and setter share DispId 1745027075. IDispatch tells them apart by invoke kind,
		/// property get versus property put, so the property and both accessors must keep the same
		/// id.
		/// </summary>
		[DispId(1745027075)]
		int lngObjectID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] set; }
	
		/// <summary>
		/// plngObjId is passed by reference, so the server reads the caller's variable and can
		/// write a different value back into it before the call returns.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809355)]
		bool LoadObject(ref int plngObjId);
	
		/// <summary>
		/// No MarshalAs is given, but a string on a COM interface method defaults to BSTR, which
		/// matches the explicit BStr on the class member. The ref lets the server return a new
		/// string.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809356)]
		bool GetObject(ref string pstrDescription);
	
		/// <summary>
		/// After GetObject's 1610809356 the next id is 1610809358, so no member of this interface
		/// uses 1610809357. Keep each value as declared rather than renumbering.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809358)]
		bool SaveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809359)]
		bool RemoveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809360)]
		bool RestoreObject();
	
		/// <summary>
		/// A bool here marshals as VARIANT_BOOL by default, so the server sees -1 for true and 0
		/// for false. This holds for pblnDelete going in, for its value coming back, and for the
		/// result.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809361)]
		bool Deleted(ref bool pblnDelete);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809362)]
		bool LockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809363)]
		bool UnlockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809364)]
		bool ObjectIsValid();
	
		/// <summary>
		/// The server allocates the returned BSTR. The interop layer copies it into a managed
		/// string and frees the native one, so callers do nothing to release it.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809365)]
		string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809366)]
		bool isChanged();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809367)]
		bool isDeleted();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809368)]
		bool isReadOnly();
	
		/// <summary>
		/// A failing HRESULT from any member here is turned into a .NET exception instead of being
		/// returned. Void members therefore report failure only by throwing, and the bool results
		/// are values the server chose.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809369)]
		void ReferenceObject();
	}
	/// <summary>
	/// Creating this class activates the COM object by its CLSID, and the runtime routes each
	/// extern member to the server. ClassInterface None exposes no class interface of its own, so
	/// the two listed interfaces are the only ways in.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("D123E1AE-0A8A-4EC8-944E-212A299AF0A4")]
	[ClassInterface(ClassInterfaceType.None)]
	public class clsSELTAVOTaxStampClass : _clsSELTAVOTaxStamp, clsSELTAVOTaxStamp
	{
		/// <summary>
		/// Each DispId here must equal the one on the matching member of _clsSELTAVOTaxStamp, or
		/// late-bound calls reach a different member.
		/// </summary>
		[DispId(1745027075)]
		public virtual extern int lngObjectID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] set; }
	
		/// <summary>
		/// [In, Out] states explicitly what ref already implies: the int goes to the server, and
		/// its possibly changed value is copied back to the caller.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809355)]
		public virtual extern bool LoadObject([In, Out] ref int plngObjId);
	
		/// <summary>
		/// pstrDescription is passed in and out as a BSTR, so the caller's string is sent to the
		/// server and replaced by whatever string comes back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809356)]
		public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809358)]
		public virtual extern bool SaveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809359)]
		public virtual extern bool RemoveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809360)]
		public virtual extern bool RestoreObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809361)]
		public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809362)]
		public virtual extern bool LockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809363)]
		public virtual extern bool UnlockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809364)]
		public virtual extern bool ObjectIsValid();
	
		/// <summary>
		/// The BStr return attribute fixes the native type as BSTR, matching the default that the
		/// interface declaration relies on.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809365)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809366)]
		public virtual extern bool isChanged();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809367)]
		public virtual extern bool isDeleted();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809368)]
		public virtual extern bool isReadOnly();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809369)]
		public virtual extern void ReferenceObject();
	}
	/// <summary>
	/// Coclass interface for denominations. The Guid must equal clsSELTAVOTaxStampDenomClass's Guid.
	/// </summary>
	[ComImport]
	[Guid("3DFE3893-AC49-4EA1-88A0-D59EFF27B3DF")]
	[CoClass(typeof(clsSELTAVOTaxStampDenomClass))]
	public interface clsSELTAVOTaxStampDenom : _clsSELTAVOTaxStampDenom
	{
	}
	/// <summary>
	/// The DispIds here start two lower than in _clsSELTAVOTaxStamp. Each type's ids belong to that
	/// type alone and must not be copied from a sibling.
	/// </summary>
	[ComImport]
	[Guid("34A4C68C-F707-4F2E-83C3-FDD199418172")]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	public interface _clsSELTAVOTaxStampDenom
	{
		/// <summary>
		/// Uses the same DispId 1745027075 as the stamp's lngObjectID. DispIds need only be unique
		/// within one interface, so equal values across different types do not clash.
		/// </summary>
		[DispId(1745027075)]
		int lngObjectID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] set; }
	
		/// <summary>
		/// From LoadObject to FillATaxStampDenom the ids run one apart without gaps, from
		/// 1610809353 up to 1610809367.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809353)]
		bool LoadObject(ref int plngObjId);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809354)]
		bool GetObject(ref string pstrDescription);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809355)]
		bool SaveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809356)]
		bool RemoveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809357)]
		bool RestoreObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809358)]
		bool Deleted(ref bool pblnDelete);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809359)]
		bool LockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809360)]
		bool UnlockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809361)]
		bool ObjectIsValid();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809362)]
		string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809363)]
		bool isChanged();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809364)]
		bool isDeleted();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809365)]
		bool isReadOnly();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809366)]
		void ReferenceObject();
	
		/// <summary>
		/// The recordset travels as an interface pointer in both directions. The server can use the
		/// one passed in or put another in its place, and the caller's variable then refers to
		/// whatever came back. This member has no counterpart in the stamp interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809367)]
		bool FillATaxStampDenom([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
	}
	/// <summary>
	/// Mirrors _clsSELTAVOTaxStampDenom. Its DispIds and member order must match that interface
	/// exactly.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("3DFE3893-AC49-4EA1-88A0-D59EFF27B3DF")]
	public class clsSELTAVOTaxStampDenomClass : _clsSELTAVOTaxStampDenom, clsSELTAVOTaxStampDenom
	{
		/// <summary>
		/// Extern with no body: the runtime supplies both accessors and routes them through DispId
		/// 1745027075.
		/// </summary>
		[DispId(1745027075)]
		public virtual extern int lngObjectID { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1745027075)] set; }
	
		/// <summary>
		/// Id 1610809353 belongs to the denomination types. The stamp types put LoadObject at
		/// 1610809355, so the two cannot share one declaration.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809353)]
		public virtual extern bool LoadObject([In, Out] ref int plngObjId);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809354)]
		public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809355)]
		public virtual extern bool SaveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809356)]
		public virtual extern bool RemoveObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809357)]
		public virtual extern bool RestoreObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809358)]
		public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809359)]
		public virtual extern bool LockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809360)]
		public virtual extern bool UnlockObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809361)]
		public virtual extern bool ObjectIsValid();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809362)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809363)]
		public virtual extern bool isChanged();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809364)]
		public virtual extern bool isDeleted();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809365)]
		public virtual extern bool isReadOnly();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809366)]
		public virtual extern void ReferenceObject();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809367)]
		public virtual extern bool FillATaxStampDenom([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
	}
	/// <summary>
	/// Coclass interface for the denomination list. Its Guid must equal clsSELTAVOTaxStampDenomsClass's
	/// Guid.
	/// </summary>
	[ComImport]
	[CoClass(typeof(clsSELTAVOTaxStampDenomsClass))]
	[Guid("D10271ED-0159-4446-929B-C5058F822524")]
	public interface clsSELTAVOTaxStampDenoms : _clsSELTAVOTaxStampDenoms
	{
	}
	/// <summary>
	/// List interface for denominations. Deriving from IEnumerable lets managed code use foreach on
	/// it. The GetEnumerator below supplies the items at DispId -4, the standard COM id for a
	/// collection's enumerator.
	/// </summary>
	[ComImport]
	[Guid("F2BC60BB-1441-4248-8FF7-C63176EFAD23")]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	public interface _clsSELTAVOTaxStampDenoms : System.Collections.IEnumerable
	{
		/// <summary>
		/// List ids start at 1610809346 and run one apart to 1610809352. The stamp and tax type
		/// list interfaces use the same values, which is allowed because each interface has its own
		/// id space.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		string DebugPrint();
	
		/// <summary>
		/// Both collections are in-out interface pointers, so the server can replace the caller's
		/// references. pblnLoadReferenceKeys is optional with a default of false, so a caller that
		/// leaves it out sends false.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809347)]
		bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOProperties ListProperties();
	
		/// <summary>
		/// Argument and result are both denomination interface pointers, and the argument is passed
		/// by reference. After the call, treat the returned reference and the caller's variable as
		/// possibly different objects.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOTaxStampDenom Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxStampDenom pobjTaxStampDenom);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		int Count();
	
		/// <summary>
		/// Returns a 16-bit short rather than a bool. It takes the index by reference, so the
		/// server may write a changed index back.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		short Remove(ref int plngIndex);
	
		/// <summary>
		/// This declaration does not fix whether the first index is 0 or 1; the server decides
		/// that.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOTaxStampDenom Item(ref int plngIndex);
	
		/// <summary>
		/// EnumeratorToEnumVariantMarshaler wraps the server's IEnumVARIANT as a managed
		/// IEnumerator. The new modifier hides the inherited IEnumerable.GetEnumerator, so foreach
		/// calls this marshaled one. Unlike the stamp, item and tax type lists, this member carries
		/// no FHidden flag.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
	}
	/// <summary>
	/// Lists IEnumerable again so the created object itself can be used in foreach. The call still
	/// ends in the server's enumerator through the same custom marshaler.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("D10271ED-0159-4446-929B-C5058F822524")]
	[ClassInterface(ClassInterfaceType.None)]
	public class clsSELTAVOTaxStampDenomsClass : _clsSELTAVOTaxStampDenoms, clsSELTAVOTaxStampDenoms, System.Collections.IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809347)]
		public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOTaxStampDenom Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxStampDenom pobjTaxStampDenom);
	
		/// <summary>
		/// Declared as a method, so C# callers write Count(), and the dispatch entry is a method
		/// rather than a property get.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		public virtual extern int Count();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		public virtual extern short Remove([In, Out] ref int plngIndex);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOTaxStampDenom Item([In, Out] ref int plngIndex);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern System.Collections.IEnumerator GetEnumerator();
	}
	/// <summary>
	/// Coclass interface for the tax stamp list. Its Guid must equal clsSELTAVOTaxStampsClass's Guid.
	/// </summary>
	[ComImport]
	[Guid("7564A87D-0BF5-4E83-9B06-4F7FA6F38F42")]
	[CoClass(typeof(clsSELTAVOTaxStampsClass))]
	public interface clsSELTAVOTaxStamps : _clsSELTAVOTaxStamps
	{
	}
	/// <summary>
	/// Same shape as _clsSELTAVOTaxStampDenoms, but typed for clsSELTAVOTaxStamp. Its own Guid and DispIds
	/// apply.
	/// </summary>
	[ComImport]
	[Guid("BA97B54D-73C1-41BA-8E9C-4061F574DC76")]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	public interface _clsSELTAVOTaxStamps : System.Collections.IEnumerable
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809347)]
		bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOProperties ListProperties();
	
		/// <summary>
		/// C# accepts only a clsSELTAVOTaxStamp here. A denomination object is an unrelated
		/// interface type and will not compile in this position.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOTaxStamp Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxStamp pobjTaxStamp);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		int Count();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		short Remove(ref int plngIndex);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		clsSELTAVOTaxStamp Item(ref int plngIndex);
	
		/// <summary>
		/// FHidden marks the enumerator hidden in the type library, so object browsers leave it
		/// out. COM clients running For Each still find it through DispId -4.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		new System.Collections.IEnumerator GetEnumerator();
	}
	/// <summary>
	/// Member order and DispIds must track _clsSELTAVOTaxStamps.
	/// </summary>
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("7564A87D-0BF5-4E83-9B06-4F7FA6F38F42")]
	[ClassInterface(ClassInterfaceType.None)]
	public class clsSELTAVOTaxStampsClass : _clsSELTAVOTaxStamps, clsSELTAVOTaxStamps, System.Collections.IEnumerable
	{
		/// <summary>
		/// Every member is extern, and the runtime sends each one to the COM object. The class
		/// declares no fields of its own.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809346)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809347)]
		public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In, Out, Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809348)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOTaxStamp Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOTaxStamp pobjTaxStamp);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809350)]
		public virtual extern int Count();
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809351)]
		public virtual extern short Remove([In, Out] ref int plngIndex);
	
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809352)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOTaxStamp Item([In, Out] ref int plngIndex);
	
		/// <summary>
		/// Keeps FHidden and DispId -4 in step with the interface member it implements.
		/// </summary>
		[TypeLibFunc(TypeLibFuncFlags.FHidden)]
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
		public virtual extern System.Collections.IEnumerator GetEnumerator();
	}
}
