/*
 * Declares the COM interface for a collection of clsSELTAVOClass objects, with the same shape as
 * the categories collection. GetObjects fills it from a selections object and a sequences object,
 * with an optional flag that defaults to false. Add, Item and Remove take or return class objects
 * by int index, and GetEnumerator exposes it to foreach.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    [ComImport]
    [TypeLibType((short)0x10d0)]
    [Guid("D29200D5-A221-4005-B80F-944A4B16FA0D")]
    public interface _clsSELTAVOClasses : IEnumerable
    {
        [DispId(0x60030002)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60030003)]
        bool GetObjects([MarshalAs(UnmanagedType.Interface), Out, In] ref clsSELTAVOSelections pcolSelections, [Out, In, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Out, In, Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030004)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [DispId(0x60030005)]
        short NumAttributes();
        [DispId(0x60030006)]
        void AttributeProperties([Out, In] ref short pintID, [Out, In, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// The class object is passed by reference and another is returned, so the returned
        /// reference may not be the same object the caller supplied.
        /// </summary>
        [DispId(0x60030007)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOClass Add([MarshalAs(UnmanagedType.Interface), Out, In] ref clsSELTAVOClass pobjClass);
        [DispId(0x60030008)]
        int Count();
        /// <summary>
        /// The index is ref, so the COM side may change the caller's index variable during removal.
        /// </summary>
        [DispId(0x60030009)]
        short Remove([Out, In] ref int plngIndex);
        [DispId(0x6003000a)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOClass Item([Out, In] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard new-enumerator ID. The custom marshaler adapts the
        /// IEnumVARIANT returned by COM to the IEnumerator that foreach uses.
        /// </summary>
        [DispId(-4)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        IEnumerator GetEnumerator();
    }
}
