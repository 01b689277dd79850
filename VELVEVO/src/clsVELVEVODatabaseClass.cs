/*
 * Declares a managed binding to a COM class for a single database object, with every member extern
 * and run in the COM server identified by the class GUID. It covers loading by numeric id or by
 * string code, saving, removing, restoring, locking and unlocking. It also covers the changed,
 * deleted, read-only and new-object queries, and filling from an ADO recordset. Nearly every
 * operation returns a bool.
 */
namespace VELVEVO
{


    /// <summary>
    /// FCanCreate allows new clsVELVEVODatabaseClass(), which creates the COM object from its GUID.
    /// ClassInterfaceType.None leaves the two implemented interfaces as the way its members are
    /// reached.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("5EC97280-0E1C-4BAA-99B6-038B2AC20EE8")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class clsVELVEVODatabaseClass : _clsVELVEVODatabase, clsVELVEVODatabase
    {
        /// <summary>
        /// The id here and the code in GetObject go by ref, so they must be passed as int and
        /// string variables, and the call may change them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809360)]
        public virtual extern bool LoadObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngObjId);

        [System.Runtime.InteropServices.DispIdAttribute(1610809361)]
        public virtual extern bool GetObject([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrCode);

        [System.Runtime.InteropServices.DispIdAttribute(1610809362)]
        public virtual extern bool SaveObject();

        [System.Runtime.InteropServices.DispIdAttribute(1610809363)]
        public virtual extern bool RemoveObject();

        [System.Runtime.InteropServices.DispIdAttribute(1610809364)]
        public virtual extern bool RestoreObject();

        /// <summary>
        /// Deleted takes its flag by ref, unlike the parameterless isDeleted query further down.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809365)]
        public virtual extern bool Deleted([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool pblnDelete);

        [System.Runtime.InteropServices.DispIdAttribute(1610809366)]
        public virtual extern bool LockObject();

        [System.Runtime.InteropServices.DispIdAttribute(1610809367)]
        public virtual extern bool UnlockObject();

        [System.Runtime.InteropServices.DispIdAttribute(1610809368)]
        public virtual extern bool ObjectIsValid();

        [System.Runtime.InteropServices.DispIdAttribute(1610809369)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        [System.Runtime.InteropServices.DispIdAttribute(1610809370)]
        public virtual extern bool isChanged();

        [System.Runtime.InteropServices.DispIdAttribute(1610809371)]
        public virtual extern bool isDeleted();

        [System.Runtime.InteropServices.DispIdAttribute(1610809372)]
        public virtual extern bool isReadOnly();

        [System.Runtime.InteropServices.DispIdAttribute(1610809373)]
        public virtual extern bool isNewObject();

        /// <summary>
        /// ReferenceObject is the only member of this class that returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809374)]
        public virtual extern void ReferenceObject();

        /// <summary>
        /// The recordset crosses as a COM interface pointer by ref, so after the call the caller's
        /// variable may refer to a different Recordset than the one it passed in.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809375)]
        public virtual extern bool FillASLDatabase([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
    }
}
