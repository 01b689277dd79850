/*
 * Declares a COM-imported coclass for a single buying allowance record. It exposes the same load,
 * save, lock and state members as the brand coclass, plus allowance lookup and price calculation
 * calls. All members are extern, so the COM server named by the class GUID does the work and the
 * runtime marshals arguments both ways. GetAllowance takes an item, class, vendor, unit and sale
 * date. GetUnitPrice and GetFreeItem exchange cost, quantity and free-item values through by-ref
 * parameters, so any value the server writes arrives in the caller's own variables.
 */
namespace VELVEVO
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("33CB37E8-F893-4FB1-92E2-FFEEE5118B20"), ClassInterface(ClassInterfaceType.None), ComImport, TypeLibType(2)]
    public class clsSELTAVOBuyingAllowanceClass : _clsSELTAVOBuyingAllowance, clsSELTAVOBuyingAllowance
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030027)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// GetObject takes a description string as a by-ref BSTR, where the brand coclass takes a
        /// name.
        /// </summary>
        [DispId(0x60030028), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetObject([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrDescription);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030029)]
        public virtual extern bool SaveObject();
        [DispId(0x6003002a), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool RemoveObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002b)]
        public virtual extern bool RestoreObject();
        [DispId(0x6003002c), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(0x6003002d), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool LockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002e)]
        public virtual extern bool UnlockObject();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002f)]
        public virtual extern bool ObjectIsValid();
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030030)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// pdateOfSale is a DateTime marshaled as an OLE Automation DATE, a double of whole days
        /// plus a fractional day, so time of day travels as the fraction. pintUnit is a 16-bit
        /// short.
        /// </summary>
        [DispId(0x60030031), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool GetAllowance([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjItem, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOClass pobjClass, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOVendor pobjVendor, [In, Out] ref short pintUnit, [In, Out] ref DateTime pdateOfSale);
        /// <summary>
        /// The decimal arguments are marshaled as OLE CURRENCY, a 64-bit integer scaled by 10000,
        /// so only four decimal places cross the boundary: 2.5 travels as 25000. Values beyond
        /// roughly plus or minus 922 trillion cannot be represented. Both quantities are 32-bit
        /// ints and pintFreeUnit is a short.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030032)]
        public virtual extern bool GetUnitPrice([In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurNetCost, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurListPrice, [In, Out] ref int plngQuantity, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurUnitPrice, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurDiscount, [In, Out] ref int plngFreeQuantity, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjFreeItem, [In, Out] ref short pintFreeUnit, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrComment);
        /// <summary>
        /// GetFreeItem returns nothing, so results reach the caller only through its by-ref
        /// arguments. These include pobjFreeItem, which the server may set to a different item
        /// object.
        /// </summary>
        [DispId(0x60030033), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void GetFreeItem([In, Out] ref int plngQuantity, [In, Out] ref short pintUnit, [In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOItem pobjFreeItem, [In, Out] ref int plngFreeQuantity, [In, Out] ref short pintFreeUnit);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030034)]
        public virtual extern bool isChanged();
        [DispId(0x60030035), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isDeleted();
        [DispId(0x60030036), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isReadOnly();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030037)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// Both Fill members take an ADODB Recordset by ref. FillAGridRow has the same signature
        /// but is a separate member with its own dispatch number.
        /// </summary>
        [DispId(0x60030038), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool FillABuyingAllowance([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        [DispId(0x60030039), MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool FillAGridRow([In, Out, MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);
        /// <summary>
        /// The dispatch numbers are not contiguous here, so a caller binding by DispId must use the
        /// exact value rather than counting from the previous member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003d)]
        public virtual extern bool SaveToBackup([In, Out] ref bool pblnNewObject);
    }
}
