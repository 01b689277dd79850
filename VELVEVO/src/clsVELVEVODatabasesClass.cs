/*
 * Declares a managed binding to a COM collection of database objects, with every member extern and
 * carried out by the COM server registered under the class GUID. GetObjects is given a selections
 * object, a sequences object and an optional flag. Add, Remove, Item and Count work with the
 * contents by int index, and ListProperties hands back a properties object. Implementing
 * IEnumerable over the hidden COM enumerator lets foreach walk the members.
 */
namespace VELVEVO
{


    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("7D810285-1670-4391-962A-92433088DCC9")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsVELVEVODatabasesClass : _clsVELVEVODatabases, clsVELVEVODatabases, System.Collections.IEnumerable
    {

        [System.Runtime.InteropServices.DispIdAttribute(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        /// <summary>
        /// pblnLoadReferenceKeys takes false when it is left out. All three arguments are ref, so
        /// the COM side may replace the selection and sequence objects the caller holds.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809347)]
        public virtual extern bool GetObjects([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSelections pcolSelections, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOSequences pcolSequences, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

        [System.Runtime.InteropServices.DispIdAttribute(1610809351)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOProperties ListProperties();

        /// <summary>
        /// Add takes the database object by ref and returns a clsVELVEVODatabase as a COM interface
        /// wrapped for .NET use.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809352)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsVELVEVODatabase Add([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsVELVEVODatabase pobjSLDatabase);

        [System.Runtime.InteropServices.DispIdAttribute(1610809353)]
        public virtual extern int Count();

        /// <summary>
        /// Remove and Item both take an int index by ref, but Remove returns a short while Item
        /// returns the object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809354)]
        public virtual extern short Remove([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);

        [System.Runtime.InteropServices.DispIdAttribute(1610809355)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsVELVEVODatabase Item([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);

        /// <summary>
        /// FHidden keeps the enumerator out of type browsers, while dispatch id -4, the COM
        /// DISPID_NEWENUM, still lets it be found. The custom marshaler turns the COM IEnumVARIANT
        /// into the IEnumerator that foreach uses, and it yields members as object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [System.Runtime.InteropServices.TypeLibFuncAttribute(System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = @"System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }
}
