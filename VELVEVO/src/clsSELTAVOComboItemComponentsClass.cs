/*
 * Wraps a COM collection of combo-item component objects, with every member an extern call
 * dispatched by DispId to the COM object created from the Guid. Item and Remove take a 32-bit
 * index by reference, and Add returns a clsSELTAVOComboItemComponent interface. Because the class
 * also implements IEnumerable, the collection can be walked with foreach. That loop goes through
 * GetEnumerator and its custom marshaler rather than through Item.
 */
namespace VELVEVO
{
    using System;
    using System.Collections;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("D32E7E0C-F92B-4796-948F-27B9406553A6"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOComboItemComponentsClass : _clsSELTAVOComboItemComponents, clsSELTAVOComboItemComponents, IEnumerable
    {
        [DispId(0x60030002)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// All three arguments are marked optional, and a C# caller that omits
        /// pblnLoadReferenceKeys passes false. Since the flag is passed by reference, the COM side
        /// can change the caller's value.
        /// </summary>
        [DispId(0x60030003)]
        public virtual extern bool GetObjects([Optional, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [Optional, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [DefaultParameterValue(false), Optional] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// The item id is a 32-bit value passed by reference.
        /// </summary>
        [DispId(0x60030004)]
        public virtual extern bool getItemComponents(ref int plngItemOID);
        [DispId(0x60030005)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();
        [DispId(0x60030006)]
        public virtual extern short NumAttributes();
        [DispId(0x60030007)]
        public virtual extern void AttributeProperties(ref short pintID, [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x60030008)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOComboItemComponent Add([MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOComboItemComponent pobjComboItemComponent);
        [DispId(0x60030009)]
        public virtual extern int Count();
        [DispId(0x6003000a)]
        public virtual extern short Remove(ref int plngIndex);
        [DispId(0x6003000b)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOComboItemComponent Item(ref int plngIndex);
        /// <summary>
        /// DispId -4 is the standard DISPID_NEWENUM, and flag 0x40 hides the member from type
        /// browsers. The custom marshaler turns the COM IEnumVARIANT into a .NET IEnumerator so
        /// that foreach works.
        /// </summary>
        [DispId(-4), TypeLibFunc((short) 0x40)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
