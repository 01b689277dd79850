/*
 * Declares the COM interface of a single class object. Calls go to the COM implementation by
 * vtable slot, or by the listed DispIds for late binding. Every argument is passed by reference in
 * both directions, money crosses as CURRENCY and strings as BSTR, so values the COM side writes
 * back show up in the caller's variables.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using ADODB;

namespace VELVEVO
{
    /// <summary>
    /// 0x10d0 is 0x1000 + 0x80 + 0x40 + 0x10, which are the TypeLibTypeFlags dispatchable,
    /// nonextensible, dual and hidden. Being dual is what lets this interface be called both
    /// through the vtable and through IDispatch.
    /// </summary>
    [ComImport]
    [Guid("DEF7EB7F-DA1D-4011-90A5-004C47A0B054")]
    [TypeLibType((short)0x10d0)]
    public interface _clsSELTAVOClass
    {
        [DispId(0x60030017)]
        bool NameExist([MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrName);
        [DispId(0x60030018)]
        short getMaxNum();
        [DispId(0x60030019)]
        bool LoadObject([Out, In] ref int plngObjId);
        [DispId(0x6003001a)]
        bool GetObject([Out, In] ref int plngClassNum);
        /// <summary>
        /// All five arguments are ref, so one call can return an ID, a quantity and three CURRENCY
        /// amounts through the caller's variables.
        /// </summary>
        [DispId(0x6003001b)]
        bool GetValue([Out, In] ref int plngOID, [Out, In] ref int plngQty, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurActCost, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurNetCost, [MarshalAs(UnmanagedType.Currency), Out, In] ref decimal pcurListPrice);
        [DispId(0x6003001c)]
        bool SaveObject();
        [DispId(0x6003001d)]
        bool RemoveObject();
        [DispId(0x6003001e)]
        bool RestoreObject();
        [DispId(0x6003001f)]
        bool Deleted([Out, In] ref bool pblnDelete);
        [DispId(0x60030020)]
        bool LockObject();
        [DispId(0x60030021)]
        bool UnlockObject();
        [DispId(0x60030022)]
        bool ObjectIsValid();
        [DispId(0x60030023)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string DebugPrint();
        [DispId(0x60030024)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object AttributeValue([MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrID);
        /// <summary>
        /// This optional BSTR argument may be omitted by C# callers because the method belongs to a
        /// COM interface, and an empty string is then passed.
        /// </summary>
        [DispId(0x60030025)]
        short NumAttributes([Optional, MarshalAs(UnmanagedType.BStr), Out, In, DefaultParameterValue("")] ref string pstrID);
        [DispId(0x60030026)]
        void AttributeProperties([MarshalAs(UnmanagedType.BStr), Out, In] ref string pstrID, [Out, In, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOProperty pobjProperty);
        [DispId(0x60030027)]
        bool isChanged();
        [DispId(0x60030028)]
        bool isDeleted();
        [DispId(0x60030029)]
        bool isReadOnly();
        [DispId(0x6003002a)]
        void ReferenceObject();
        /// <summary>
        /// The Recordset and the flag both travel in and out. An omitted flag is sent as false, and
        /// the caller's Recordset variable may be replaced by the call.
        /// </summary>
        [DispId(0x6003002b)]
        bool FillAClass([Out, In, MarshalAs(UnmanagedType.Interface)] ref Recordset rstResult, [Optional, DefaultParameterValue(false), Out, In] ref bool pblnLoadReferenceKeys);
        /// <summary>
        /// The quantity is a single-precision float, while the three totals are CURRENCY with four
        /// fixed decimals. Mixing them in arithmetic can give rounding differences.
        /// </summary>
        [DispId(0x60030043)]
        bool OnHand([Out, In] ref float psngStdSellQty, [Out, In, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalActualCost, [Out, In, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalNetCost, [Out, In, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTotalListPrice);
        [DispId(0x60030050)]
        bool HasItemInIt();
    }
}
