/*
 * Declares a COM-imported collection coclass of brand objects. It has Add, Count, Item and Remove,
 * indexed by a 32-bit integer, and a GetObjects call that takes selection and sequence
 * collections. Every member is extern and is carried out by the COM server behind the class GUID.
 * Because the class also implements IEnumerable, a foreach loop over an instance walks the
 * server's items through the enumerator member at the end.
 */
namespace VELVEVO
{
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType(2), Guid("2A5F54B7-4650-4F06-8BC1-E3AF41BA42C1"), ComImport, ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOBrandsClass : _clsSELTAVOBrands, clsSELTAVOBrands, IEnumerable
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string DebugPrint();
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030005)]
        public virtual extern short NumAttributes();
        /// <summary>
        /// Unlike the single-brand AttributeProperties, which takes a string ID, this one takes a
        /// short index. pobjProperty is by ref, so the server can fill or replace it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)]
        public virtual extern void AttributeProperties([In, Out] ref short pintID, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        /// <summary>
        /// Add takes the brand by ref and returns a brand interface, which may be the passed object
        /// or another one supplied by the server.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x60030007), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern clsSELTAVOBrand Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOBrand pobjBrand);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        public virtual extern int Count();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030009)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        public virtual extern clsSELTAVOBrand Item([In, Out] ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM. The custom marshaler wraps the IEnumVARIANT
        /// coming from COM in a managed IEnumerator, which is what lets foreach work, and its named
        /// assembly must resolve at run time.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [DispId(-4), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IEnumerator GetEnumerator();
    }
}
