/*
 * Wraps a COM collection of clsSELTAVOTaxRateInt items with add, count, index, remove and foreach,
 * each forwarded by the runtime to the COM object. Enumeration comes from the DispId -4 member
 * through the enumerator marshaler. The collection declares no loading member, so in managed code
 * items enter through Add.
 */
using System.Collections;

namespace VELVEVO {
    /// <summary>
    /// `new` activates the COM object registered under this Guid.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.Guid("23062693-7930-4846-9E78-ED03C1EB6FAB")]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    public class clsSELTAVOTaxRatesIntClass : _clsSELTAVOTaxRatesInt, clsSELTAVOTaxRatesInt, IEnumerable {
        
        /// <summary>
        /// Both the argument and the result are COM interface references. The argument is by
        /// reference, so the callee may replace the caller's variable.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809346)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxRateInt Add([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref VELVEVO.clsSELTAVOTaxRateInt pobjTaxRate);
        
        /// <summary>
        /// The count is read from the COM object on each call.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809347)]
        public virtual extern int Count();
        
        /// <summary>
        /// The index is passed by reference, and the short result is the COM return value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809348)]
        public virtual extern short Remove(ref int plngIndex);
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809349)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern VELVEVO.clsSELTAVOTaxRateInt Item(ref int plngIndex);
        
        /// <summary>
        /// The hidden NEWENUM member, marshaled from IEnumVARIANT to IEnumerator, is what makes
        /// this class usable in foreach.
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
