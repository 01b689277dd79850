/*
 * Declares the imported COM interface for a single vendor payment term object. It covers loading
 * by numeric id or by code, saving, removing, restoring, locking and unlocking, state queries, and
 * filling an ADODB recordset. Calls are dispatched by the DispIds given, which must match the
 * component's type library.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;

namespace VELVEVO 
{
	[Guid("A3549294-8ADB-4DBA-9D90-E6F721D38B4C")]
	[ComImport, TypeLibType((short) 0x10d0)]
	public interface _clsSELTAVOVendorPaymentTerm 
	{
		[DispId(0x60030015)]
		bool LoadObject(ref int plngObjId);
		[DispId(0x60030016)]
		bool GetObject(ref string pstrCode);
		[DispId(0x60030017)]
		bool SaveObject();
		[DispId(0x60030018)]
		bool RemoveObject();
		[DispId(0x60030019)]
		bool RestoreObject();
		[DispId(0x6003001a)]
		bool Deleted(ref bool pblnDelete);
		[DispId(0x6003001b)]
		bool LockObject();
		[DispId(0x6003001c)]
		bool UnlockObject();
		[DispId(0x6003001d)]
		bool ObjectIsValid();
		[DispId(0x6003001e)]
		string DebugPrint();
		[DispId(0x6003001f)]
		bool isChanged();
		[DispId(0x60030020)]
		bool isDeleted();
		[DispId(0x60030021)]
		bool isReadOnly();
		[DispId(0x60030022)]
		void ReferenceObject();
		/// <summary>
		/// The recordset is passed by reference, so the component may assign a different recordset
		/// to the caller's variable.
		/// </summary>
		[DispId(0x60030023)]
		bool FillAVendorPaymentTerm(ref ADODB.Recordset rstResult);
		[DispId(0x60030027)]
		bool SaveToBackup(ref bool pblnNewObject);
	}
}
