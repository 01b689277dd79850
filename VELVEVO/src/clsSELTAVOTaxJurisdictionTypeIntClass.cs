/*
 * Declares a creatable COM coclass whose single extern method the runtime forwards to the COM
 * object named by the Guid, passing an ADODB Recordset by reference.
 */
namespace VELVEVO {
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType((short)(2))]
    [System.Runtime.InteropServices.ClassInterface((short)(0))]
    [System.Runtime.InteropServices.Guid("7CD1180F-9440-4943-9923-F4CA3EC8B3D0")]
    public class clsSELTAVOTaxJurisdictionTypeIntClass : _clsSELTAVOTaxJurisdictionTypeInt, clsSELTAVOTaxJurisdictionTypeInt {
        
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1610809350)]
        public virtual extern bool FillATaxJurisdictionTypeInt(ref ADODB.Recordset rstResult);
    }
}
