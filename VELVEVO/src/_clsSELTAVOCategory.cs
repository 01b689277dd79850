/*
 * Declares the COM interface of a single category object, with no managed code behind it. 19 of
 * its 26 members return a bool, and the rest return strings, shorts, a VARIANT or nothing. Strings
 * cross as BSTR, money as CURRENCY, and every argument is passed by reference both ways, so the
 * COM side can change the caller's variables.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using ADODB;

namespace VELVEVO
{
    /// <summary>
    /// A ComImport interface is laid out by declaration order. Inserting, removing or reordering
    /// members here shifts every later vtable slot, so calls would reach the wrong method.
    /// </summary>
    [ComImport]
    [TypeLibType((short)0x10d0)]
    [Guid("08A6BFED-6B86-47EF-B34E-95D21D1710B9")]
    public interface _clsSELTAVOCategory
    {
        [DispId(0x6003000d)]
        bool LoadObject([Out, In] ref int plngObjId);
        [DispId(0x6003000e)]
        bool LoadObjectByName([MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrName);
        [DispId(0x6003000f)]
        bool GetObject([Out, In] ref int plngNum);
        [DispId(0x60030010)]
        bool SaveObject();
        [DispId(0x60030011)]
        bool RemoveObject();
        [DispId(0x60030012)]
        bool RestoreObject();
        [DispId(0x60030013)]
        bool Deleted([Out, In] ref bool pblnDelete);
        [DispId(0x60030014)]
        bool LockObject();
        [DispId(0x60030015)]
        bool UnlockObject();
        [DispId(0x60030016)]
        bool ObjectIsValid();
        [DispId(0x60030017)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        /// <summary>
        /// The result is marshalled as a VARIANT. It arrives as a boxed object of whatever type the
        /// COM side stored, so callers must cast it.
        /// </summary>
        [DispId(0x60030018)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object AttributeValue([MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrID);
        /// <summary>
        /// Because this optional ref argument belongs to a COM method, C# callers may omit it, and
        /// an empty string is then sent.
        /// </summary>
        [DispId(0x60030019)]
        short NumAttributes([Optional, DefaultParameterValue(""), MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrID);
        [DispId(0x6003001a)]
        void AttributeProperties([MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrID, [Out, In, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x6003001b)]
        bool isChanged();
        [DispId(0x6003001c)]
        bool isDeleted();
        [DispId(0x6003001d)]
        bool isReadOnly();
        [DispId(0x6003001e)]
        bool NameExist([MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrName);
        [DispId(0x6003001f)]
        short getMaxNum();
        [DispId(0x60030020)]
        void ReferenceObject();
        /// <summary>
        /// The Recordset reference goes both ways, so after the call the caller's variable may
        /// point to a different Recordset than the one passed in.
        /// </summary>
        [DispId(0x60030021)]
        bool FillACategory([Out, In, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult);
        /// <summary>
        /// Each money argument crosses as COM CURRENCY, a 64-bit integer scaled by 10,000. That
        /// keeps at most four decimal places, so 12.34567 cannot be held exactly, and a decimal
        /// beyond that range cannot be passed at all.
        /// </summary>
        [DispId(0x60030025)]
        bool GetValue([Out, In] ref int plngOID, [Out, In] ref int plngQty, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurActCost, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurNetCost, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurListPrice);
        [DispId(0x60030027)]
        bool SaveToBackup([Out, In] ref bool pblnNewObject);
        /// <summary>
        /// The quantity goes as a single-precision float, unlike the int quantity in GetValue, so
        /// large or fractional values may lose precision.
        /// </summary>
        [DispId(0x60030031)]
        bool OnHand([Out, In] ref float psngStdSellQty, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurTotalActualCost, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurTotalNetCost, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurTotalListPrice);
        [DispId(0x60030032)]
        bool HasClassInIt();
        [DispId(0x60030033)]
        short HasUnprocessedTransactions();
    }
}
