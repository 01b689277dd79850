/*
 * Declares a COM-imported collection coclass of buying allowance objects, implemented entirely by
 * the COM server behind the class GUID. It offers GetObjects, GetObjectsForGrid and two by-number
 * retrieval members. It also has Count, Item, Add and Remove, indexed by a 32-bit integer.
 * IEnumerable lets foreach walk the items through the enumerator member.
 */
namespace VELVEVO
{
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [ComImport, Guid("5EB64B5D-501C-44BC-9E33-A06B568BE07A"), TypeLibType(2), ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOBuyingAllowancesClass : _clsSELTAVOBuyingAllowances, clsSELTAVOBuyingAllowances, IEnumerable
    {
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(0x60030002), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string DebugPrint();
        [DispId(0x60030003), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetObjects([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// GetObjectsForGrid has the same parameter list as GetObjects: selection and sequence
        /// collections plus an optional flag that defaults to false. It is a separate member with
        /// its own dispatch number.
        /// </summary>
        [DispId(0x60030004), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetObjectsForGrid([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, In, Out, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// The two number lookups differ in type: GetObjectsWhatByNumber takes a 32-bit int and
        /// GetObjectsWhoByNumber takes a BSTR string, both by ref.
        /// </summary>
        [DispId(0x60030005), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetObjectsWhatByNumber([In, Out] ref int plngNum);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030006)]
        public virtual extern bool GetObjectsWhoByNumber([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrNum);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030007)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        public virtual extern clsSELTAVOBuyingAllowance Add([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOBuyingAllowance pobjBuyingAllowance);
        [DispId(0x60030009), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int Count();
        /// <summary>
        /// Remove takes the index by ref and returns a 16-bit short, not a bool like the
        /// single-object members.
        /// </summary>
        [DispId(0x6003000a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern short Remove([In, Out] ref int plngIndex);
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(0x6003000b), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern clsSELTAVOBuyingAllowance Item([In, Out] ref int plngIndex);
        /// <summary>
        /// Besides DISPID_NEWENUM and the enumerator marshaler also used by the brand collection,
        /// TypeLibFunc(0x40) sets the hidden flag. Type-library browsers therefore do not list this
        /// member, although foreach still uses it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(-4), TypeLibFunc(0x40)]
        public virtual extern IEnumerator GetEnumerator();
    }
}
