/*
 * Binds a managed class to the COM coclass for one transaction-applied-to record, which is loaded
 * from a customer OID plus debit and credit transaction numbers. The extern methods forward to the
 * COM object. ComSourceInterfaces names __clsCDRARTransAppliedTo as the event source, so managed
 * handlers can attach through the _Event interface.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;
using ADODB;

namespace VELVEVO 
{
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("81328362-4EFE-49D8-A40A-D497D5D1BDAC")]
	[TypeLibType((short) 2)]
	[ComImport, ComSourceInterfaces("VELVEVO.__clsCDRARTransAppliedTo\0\0")]
	public class clsCDRARTransAppliedToClass : _clsCDRARTransAppliedTo, clsCDRARTransAppliedTo, __clsCDRARTransAppliedTo_Event 
	{
		[DispId(0x60030010)]
		public virtual extern bool LoadObject(ref int plngCustomerOID, ref int plngARDebitTransNum, ref int plngARCreditTransNum);

		[DispId(0x60030011)]
		public virtual extern bool SaveObject(ref Connection pcnn, ref bool bln);

		[DispId(0x60030012)]
		public virtual extern bool ObjectIsValid();

		[DispId(0x60030013)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();

		/// <summary>
		/// Returns a VARIANT (UnmanagedType.Struct) marshaled as object, so the managed type of the
		/// result depends on which attribute pintID selects.
		/// </summary>
		[DispId(0x60030014)]
		[return: MarshalAs(UnmanagedType.Struct)]
		public virtual extern object AttributeValue(ref short pintID);

		[DispId(0x60030015)]
		public virtual extern short NumAttributes();

		[DispId(0x60030016)]
		public virtual extern void AttributeProperties(ref short pintID, [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);

		/// <summary>
		/// plngIndex is optional, and callers that omit it pass 0.
		/// </summary>
		[DispId(0x60030017)]
		public virtual extern bool FillAARTransAppliedTo([MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult, [Optional, DefaultParameterValue(0)] ref int plngIndex);
	}
}
