/*
 * Declares a creatable COM coclass with one extern method, which the runtime forwards to the COM
 * object named by the Guid and which takes an ADODB Recordset by reference.
 */
namespace VELVEVO {
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    [System.Runtime.InteropServices.Guid("E191A38D-FC93-4012-94BC-973F952EA8AC")]
    public class clsSELTAVOTaxRateIntClass : _clsSELTAVOTaxRateInt, clsSELTAVOTaxRateInt {
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809350)]
        public virtual extern bool FillATaxRateInt(ref ADODB.Recordset rstResult);
    }
}
