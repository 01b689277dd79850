/*
 * Exposes a COM class for a single combo-item component record to managed code. Every method is
 * extern, so the runtime creates the COM object from the Guid and forwards each call through its
 * dispatch interface using the listed DispId. The members cover loading by id or from an ADO
 * Recordset, reading the two linked items, saving, delete and restore flags, locking, and
 * per-attribute metadata.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using ADODB;

    /// <summary>
    /// ClassInterfaceType.None means no extra class interface is generated, so members are reached
    /// only through the two implemented interfaces. FCanCreate lets callers create an instance with
    /// new.
    /// </summary>
    [Guid("1E135887-8B48-4B83-891C-4E6C1A50CEE2"), ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOComboItemComponentClass : _clsSELTAVOComboItemComponent, clsSELTAVOComboItemComponent
    {
        [DispId(0x6003000a)]
        public virtual extern bool LoadObject(ref int plngObjId);
        /// <summary>
        /// Both arguments are interface pointers passed by reference, so the COM object can write
        /// the combo item and the component item back into the caller's variables.
        /// </summary>
        [DispId(0x6003000b)]
        public virtual extern bool GetObject([MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjComboItem, [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjComponentItem);
        [DispId(0x6003000c)]
        public virtual extern bool SaveObject();
        [DispId(0x6003000d)]
        public virtual extern bool RemoveObject();
        [DispId(0x6003000e)]
        public virtual extern bool RestoreObject();
        [DispId(0x6003000f)]
        public virtual extern bool Deleted(ref bool pblnDelete);
        [DispId(0x60030010)]
        public virtual extern bool LockObject();
        [DispId(0x60030011)]
        public virtual extern bool UnlockObject();
        [DispId(0x60030012)]
        public virtual extern bool ObjectIsValid();
        [DispId(0x60030013)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// AttributeValue returns a late-bound object, so the caller must cast it to the
        /// attribute's actual type.
        /// </summary>
        [DispId(0x60030014)]
        public virtual extern object AttributeValue(ref short pintID);
        [DispId(0x60030015)]
        public virtual extern short NumAttributes();
        [DispId(0x60030016)]
        public virtual extern void AttributeProperties(ref short pintID, [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x60030017)]
        public virtual extern bool isChanged();
        [DispId(0x60030018)]
        public virtual extern bool isDeleted();
        [DispId(0x60030019)]
        public virtual extern bool isReadOnly();
        [DispId(0x6003001a)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// The ADODB Recordset is passed by reference as an interface pointer, so the COM side can
        /// replace the caller's Recordset reference.
        /// </summary>
        [DispId(0x6003001b)]
        public virtual extern bool FillAComboItemComponent([MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        [DispId(0x6003001f)]
        public virtual extern bool SaveToBackup(ref bool pblnNewObject);
    }
}
