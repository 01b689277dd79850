/*
 * Binds a managed class to the COM collection coclass that holds transaction-applied-to objects.
 * It exposes add, remove, count, lookup by index, lookup by customer OID with debit and credit
 * numbers, and property metadata. Each extern method forwards to the COM object by DispId, and
 * events arrive through the __clsCDRARTransAppliedTos source interface. Implementing IEnumerable
 * lets foreach iterate it.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;
using System.Collections;
using ADODB;

namespace VELVEVO 
{
	[Guid("E65BCA62-F01B-48B0-9AD6-CACCE2BAA91C")]
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType((short) 2)]
	[ComImport, ComSourceInterfaces("VELVEVO.__clsCDRARTransAppliedTos\0\0")]
	public class clsCDRARTransAppliedTosClass : _clsCDRARTransAppliedTos, clsCDRARTransAppliedTos, __clsCDRARTransAppliedTos_Event, IEnumerable 
	{
		[DispId(0x60030003)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		[DispId(0x60030009)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsSELTAVOProperties ListProperties();

		[DispId(0x6003000a)]
		public virtual extern short NumAttributes();

		[DispId(0x6003000b)]
		public virtual extern void AttributeProperties(ref short pintID, [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);

		[DispId(0x6003000c)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransAppliedTo Add([MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransAppliedTo pobjARTransAppliedTo);

		[DispId(0x6003000d)]
		public virtual extern int Count();

		/// <summary>
		/// Remove takes the item object itself, whereas the vendors collection removes by index.
		/// </summary>
		[DispId(0x6003000e)]
		public virtual extern short Remove([MarshalAs(UnmanagedType.Interface)] ref clsCDRARTransAppliedTo pobjARTransAppliedTo);

		[DispId(0x60030010)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransAppliedTo Item(ref int plngIndex);

		[DispId(0x60030011)]
		[return: MarshalAs(UnmanagedType.Interface)]
		public virtual extern clsCDRARTransAppliedTo Find(ref int plngCustomerOID, ref int plngDebit, ref int plngCredit);

		/// <summary>
		/// DispId -4 marks the new-enumerator member, and the marshaler turns the COM IEnumVARIANT
		/// into a managed IEnumerator.
		/// </summary>
		[DispId(-4), TypeLibFunc((short)0x40)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
		public virtual extern IEnumerator GetEnumerator();
	}
}
