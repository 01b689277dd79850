/*
 * Wraps a COM collection of clsSELTAVOTaxJurisdictionTypeInt items for add, count, index, remove
 * and foreach. Each member is an extern stub forwarded to the COM object. Enumeration works
 * through the DispId -4 member and the IEnumVARIANT-to-IEnumerator marshaler. There are no members
 * for loading, debugging or listing properties, so items enter only through Add or through
 * whatever the COM side fills.
 */
using System.Collections;

namespace VELVEVO {
    /// <summary>
    /// Constructing this class activates the COM object registered under this Guid.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("EF501957-B2D3-4F06-AE2A-F2F8D79233BD")]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    public class clsSELTAVOTaxJurisdictionTypesIntClass : _clsSELTAVOTaxJurisdictionTypesInt, clsSELTAVOTaxJurisdictionTypesInt, IEnumerable {
        
        /// <summary>
        /// The parameter and the return value are both COM interface references. Because the
        /// parameter is by reference, the callee may replace the caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdictionTypeInt Add([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxJurisdictionTypeInt pobjTaxJurisdictionType);
        
        /// <summary>
        /// Count is called as a method, and the value comes from the COM object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        public virtual extern int Count();
        
        /// <summary>
        /// The by-reference index is shared in form with Item. The short result is the COM method's
        /// return value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809348)]
        public virtual extern short Remove(ref int plngIndex);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxJurisdictionTypeInt Item(ref int plngIndex);
        
        /// <summary>
        /// The hidden NEWENUM member backs IEnumerable, and the custom marshaler adapts the COM
        /// enumerator so foreach can use it.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(-4)]
        [System.Runtime.InteropServices.TypeLibFunc((short)64)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType="System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, Cust" +
            "omMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a" +
            "")]
        public virtual extern IEnumerator GetEnumerator();
    }
}
