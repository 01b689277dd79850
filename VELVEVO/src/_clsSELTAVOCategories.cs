/*
 * Declares the COM interface that managed code uses to drive a collection of clsSELTAVOCategory
 * objects. GetObjects fills the collection from a selections object and a sequences object. Add,
 * Item, Remove and Count work on it by an int index, and GetEnumerator lets foreach walk it. Each
 * call is passed straight to the COM object.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    /// <summary>
    /// The Guid must match the interface ID in the type library. The members must keep their
    /// written order, because the runtime binds each one to a vtable slot by its position.
    /// </summary>
    [ComImport]
    [Guid("8D73D8CE-A48B-47B6-898A-DD06A6AD00F9")]
    [TypeLibType((short)0x10d0)]
    public interface _clsSELTAVOCategories : IEnumerable
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030002)]
        string DebugPrint();
        /// <summary>
        /// All three arguments go by reference both ways. C# callers of a COM method may leave out
        /// the optional flag, and false is then sent.
        /// </summary>
        [DispId(0x60030003)]
        bool GetObjects([Out, In, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [MarshalAs(UnmanagedType.Interface), Out, In] ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false), Out, In] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030004)]
        bool IsEmptyTable();
        [DispId(0x60030005)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOProperties ListProperties();
        [DispId(0x60030006)]
        short NumAttributes();
        [DispId(0x60030007)]
        void AttributeProperties([Out, In] ref short pintID, [Out, In, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOCategory Add([Out, In, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCategory pobjCategory);
        [DispId(0x60030009)]
        int Count();
        [DispId(0x6003000a)]
        short Remove([Out, In] ref int plngIndex);
        [DispId(0x6003000b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        clsSELTAVOCategory Item([Out, In] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard ID for a new enumerator. The marshaler wraps the returned
        /// IEnumVARIANT as an IEnumerator.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4)]
        IEnumerator GetEnumerator();
    }
}
