/*
 * Declares the COM collection of credit reasons, with every member extern and dispatched by DispId
 * to the COM object the runtime creates from the Guid. Unlike the combo-item component collection,
 * it has no lookup by item id and no per-attribute metadata methods. Its GetObjects call also
 * requires the selection and sequence arguments.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("A1CAE147-36E7-4348-859D-CFBCDF651D94"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOCreditReasonsClass : _clsSELTAVOCreditReasons, clsSELTAVOCreditReasons, IEnumerable
    {
        [DispId(0x60030002)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// pcolSelections and pcolSequences are not optional here, so C# callers must pass
        /// variables for them. Only pblnLoadReferenceKeys can be omitted, and it then defaults to
        /// false.
        /// </summary>
        [DispId(0x60030003)]
        public virtual extern bool GetObjects([MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [Optional, DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);
        [DispId(0x60030004)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [DispId(0x60030005)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOCreditReason Add([MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOCreditReason pobjCreditReason);
        [DispId(0x60030006)]
        public virtual extern int Count();
        /// <summary>
        /// Remove takes the index by reference and returns a 16-bit value, not the removed entry.
        /// </summary>
        [DispId(0x60030007)]
        public virtual extern short Remove(ref int plngIndex);
        [DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOCreditReason Item(ref int plngIndex);
        /// <summary>
        /// This is the same hidden DISPID_NEWENUM enumerator as in the other collection, converted
        /// to an IEnumerator for foreach.
        /// </summary>
        [DispId(-4), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
