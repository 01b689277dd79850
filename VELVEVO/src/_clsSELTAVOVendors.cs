/*
 * Declares the imported COM collection interface for vendor objects. It loads vendors from
 * selection and sequence collections, and offers add, remove and lookup by index, plus UDA
 * retrieval and sorting. Extending IEnumerable lets managed code walk it with foreach.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.CustomMarshalers;
using System.Collections;
using ADODB;

namespace VELVEVO 
{
	[Guid("0020BE85-4831-4B25-8DFB-36CC3AD9E8C2")]
	[ComImport, TypeLibType((short) 0x10d0)]
	public interface _clsSELTAVOVendors : IEnumerable 
	{
		[DispId(0x60030002)]
		string DebugPrint();
		/// <summary>
		/// pblnLoadReferenceKeys is optional, and callers that omit it pass false.
		/// </summary>
		[DispId(0x60030003)]
		bool GetObjects(ref clsSELTAVOSelections pcolSelections, ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
		[DispId(0x60030004)]
		clsSELTAVOProperties ListProperties();
		[DispId(0x60030005)]
		clsSELTAVOVendor Add(ref clsSELTAVOVendor pobjVendor);
		[DispId(0x60030006)]
		int Count();
		[DispId(0x60030007)]
		short Remove(ref int plngIndex);
		[DispId(0x60030008)]
		clsSELTAVOVendor Item(ref int plngIndex);
		/// <summary>
		/// DispId -4 is the standard COM new-enumerator id, and the custom marshaler wraps the
		/// returned IEnumVARIANT as an IEnumerator.
		/// </summary>
		[TypeLibFunc((short)0x40), DispId(-4)]
		[return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalTypeRef=typeof(EnumeratorToEnumVariantMarshaler))]
		IEnumerator GetEnumerator();
		[DispId(0x60030009)]
		bool getUDAs(ref clsCDRUDA pobjUDA);
		[DispId(0x6003000a)]
		void SortbyUDAName();
	}
}
