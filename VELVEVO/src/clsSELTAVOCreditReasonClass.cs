/*
 * Declares the COM class for one credit-reason record, with every method extern and dispatched by
 * DispId to the COM object the runtime creates from the Guid. Its load, save, delete, lock and
 * state members mirror those of the combo-item component class. Here GetObject hands back only a
 * description string, and there are no per-attribute metadata methods.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using ADODB;

    [Guid("D32DC288-965F-4B9B-8A5D-ECD5871609CF"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOCreditReasonClass : _clsSELTAVOCreditReason, clsSELTAVOCreditReason
    {
        [DispId(0x60030009)]
        public virtual extern bool LoadObject(ref int plngObjId);
        /// <summary>
        /// The description is marshaled as a BSTR by reference, so the COM object can write the
        /// string into the caller's variable.
        /// </summary>
        [DispId(0x6003000a)]
        public virtual extern bool GetObject([MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [DispId(0x6003000b)]
        public virtual extern bool SaveObject();
        [DispId(0x6003000c)]
        public virtual extern bool RemoveObject();
        [DispId(0x6003000d)]
        public virtual extern bool RestoreObject();
        /// <summary>
        /// pblnDelete is passed by reference, and the bool return value is separate from that flag.
        /// </summary>
        [DispId(0x6003000e)]
        public virtual extern bool Deleted(ref bool pblnDelete);
        [DispId(0x6003000f)]
        public virtual extern bool LockObject();
        [DispId(0x60030010)]
        public virtual extern bool UnlockObject();
        [DispId(0x60030011)]
        public virtual extern bool ObjectIsValid();
        [DispId(0x60030012)]
        public virtual extern string DebugPrint();
        [DispId(0x60030013)]
        public virtual extern bool isChanged();
        [DispId(0x60030014)]
        public virtual extern bool isDeleted();
        [DispId(0x60030015)]
        public virtual extern bool isReadOnly();
        [DispId(0x60030016)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// The ADODB Recordset is passed by reference as an interface pointer.
        /// </summary>
        [DispId(0x60030017)]
        public virtual extern bool FillACreditReason([MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        [DispId(0x6003001b)]
        public virtual extern bool SaveToBackup(ref bool pblnNewObject);
    }
}
