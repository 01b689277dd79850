/*
 * Declares .NET wrappers for COM coclasses, and the enumerations that go with them, so managed
 * code can create these objects and call them. Each class is marked ComImport and its members are
 * extern, so a call goes through the runtime to the COM object. The object is found by its class
 * Guid, and each member by its DispId. Parameters passed by ref with In and Out are copied both
 * ways, so the COM side can change the caller's variable. The collection classes expose a hidden
 * enumerator member that the runtime turns into an IEnumerator for foreach.
 */
using System;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    /// <summary>
    /// TypeLibType 2 is the can-create flag, which lets new instantiate the coclass through its
    /// Guid. ClassInterfaceType.None means no class interface is generated, so late-bound callers
    /// reach members only through the listed interfaces. DefaultMember names Item as the default
    /// member, which matches its dispatch id of 0.
    /// </summary>
    [ComImport]
    [TypeLibType(2)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("49F90F07-9BFB-4FCA-B6D0-97FFB1D4E310")]
    [DefaultMember("Item")]
    public class clsSELTAVOUnitSurchargesClass : _clsSELTAVOUnitSurcharges, clsSELTAVOUnitSurcharges, System.Collections.IEnumerable
    {
        /// <summary>
        /// The BStr return is copied into a managed string by the marshaler.
        /// </summary>
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        /// <summary>
        /// Takes the selection and sequence collections by reference. The third argument is
        /// optional with a default of false, so COM-aware callers may leave it out. The bool is the
        /// method's own return value: a failing HRESULT is raised as an exception instead.
        /// </summary>
        [DispId(1610809347)]
        public virtual extern bool GetObjects([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In] [Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In] [Out] [Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();

        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOUnitSurcharge Add([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOUnitSurcharge pobjUnitSurcharge);

        [DispId(1610809350)]
        public virtual extern int Count();

        /// <summary>
        /// The index travels by reference, so the COM side may rewrite plngIndex. Pass a local
        /// variable whose value you can afford to see changed.
        /// </summary>
        [DispId(1610809351)]
        public virtual extern short Remove([In] [Out] ref int plngIndex);

        /// <summary>
        /// Dispatch id 0 makes this the value member, so a late-bound caller writing collection(i)
        /// reaches Item.
        /// </summary>
        [DispId(0)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOUnitSurcharge Item([In] [Out] ref int plngIndex);

        /// <summary>
        /// Dispatch id -4 is the standard new-enumerator id, and TypeLibFunc 64 hides the member
        /// from type browsers. The custom marshaler wraps the returned IEnumVARIANT as an
        /// IEnumerator, which is what lets foreach walk the collection.
        /// </summary>
        [DispId(-4)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();
    }

    /// <summary>
    /// Declares load, fetch-by-code, save, remove, restore and lock calls, plus state queries, as
    /// separate extern members. Nothing in these declarations enforces an order between them.
    /// </summary>
    [ComImport]
    [TypeLibType(2)]
    [Guid("54542A6D-759A-4695-88D9-8D955DEF66BF")]
    [ClassInterface(ClassInterfaceType.None)]
    public class clsSELTAVOVendorClass : _clsSELTAVOVendor, clsSELTAVOVendor
    {
        [DispId(1610809386)]
        public virtual extern bool LoadObject([In] [Out] ref int plngObjId);

        [DispId(1610809387)]
        public virtual extern bool GetObject([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string pstrCode);

        [DispId(1610809388)]
        public virtual extern bool SaveObject();

        [DispId(1610809389)]
        public virtual extern bool RemoveObject();

        [DispId(1610809390)]
        public virtual extern bool RestoreObject();

        [DispId(1610809391)]
        public virtual extern bool Deleted([In] [Out] ref bool pblnDelete);

        [DispId(1610809392)]
        public virtual extern bool LockObject();

        [DispId(1610809393)]
        public virtual extern bool UnlockObject();

        [DispId(1610809394)]
        public virtual extern bool ObjectIsValid();

        [DispId(1610809395)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        [DispId(1610809396)]
        public virtual extern bool isChanged();

        [DispId(1610809397)]
        public virtual extern bool isDeleted();

        [DispId(1610809398)]
        public virtual extern bool isReadOnly();

        [DispId(1610809399)]
        public virtual extern void ReferenceObject();

        /// <summary>
        /// The ADODB Recordset crosses as an interface pointer by reference, so the COM side works
        /// on the caller's recordset object.
        /// </summary>
        [DispId(1610809400)]
        public virtual extern bool FillAVendor([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);

        [DispId(1610809404)]
        public virtual extern bool SaveToBackup([In] [Out] ref bool pblnNewObject);

        /// <summary>
        /// A DateTime return is marshaled from an OLE Automation DATE value by default.
        /// </summary>
        [DispId(1610809432)]
        public virtual extern DateTime CalculateExpectedDate();
    }

    /// <summary>
    /// Has the same member shape as the vendor class, but its dispatch ids start at 1610809365. Ids
    /// taken from one class therefore can't be reused on the other when calling through IDispatch.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("08730073-3067-4098-844C-D16E1846CB84")]
    [TypeLibType(2)]
    public class clsSELTAVOVendorPaymentTermClass : _clsSELTAVOVendorPaymentTerm, clsSELTAVOVendorPaymentTerm
    {
        [DispId(1610809365)]
        public virtual extern bool LoadObject([In] [Out] ref int plngObjId);

        [DispId(1610809366)]
        public virtual extern bool GetObject([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string pstrCode);

        [DispId(1610809367)]
        public virtual extern bool SaveObject();

        [DispId(1610809368)]
        public virtual extern bool RemoveObject();

        [DispId(1610809369)]
        public virtual extern bool RestoreObject();

        [DispId(1610809370)]
        public virtual extern bool Deleted([In] [Out] ref bool pblnDelete);

        [DispId(1610809371)]
        public virtual extern bool LockObject();

        [DispId(1610809372)]
        public virtual extern bool UnlockObject();

        [DispId(1610809373)]
        public virtual extern bool ObjectIsValid();

        [DispId(1610809374)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        [DispId(1610809375)]
        public virtual extern bool isChanged();

        [DispId(1610809376)]
        public virtual extern bool isDeleted();

        [DispId(1610809377)]
        public virtual extern bool isReadOnly();

        [DispId(1610809378)]
        public virtual extern void ReferenceObject();

        [DispId(1610809379)]
        public virtual extern bool FillAVendorPaymentTerm([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref ADODB.Recordset rstResult);

        [DispId(1610809383)]
        public virtual extern bool SaveToBackup([In] [Out] ref bool pblnNewObject);
    }

    /// <summary>
    /// Unlike the surcharge collection, this class carries no DefaultMember attribute.
    /// </summary>
    [ComImport]
    [TypeLibType(2)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("92FF462E-3098-4C15-AB32-17C5C8EFECE4")]
    public class clsSELTAVOVendorsClass : _clsSELTAVOVendors, clsSELTAVOVendors, System.Collections.IEnumerable
    {
        [DispId(1610809346)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        [DispId(1610809347)]
        public virtual extern bool GetObjects([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSelections pcolSelections, [In] [Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSequences pcolSequences, [In] [Out] [Optional] [DefaultParameterValue(false)] ref bool pblnLoadReferenceKeys);

        [DispId(1610809348)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOProperties ListProperties();

        [DispId(1610809349)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOVendor Add([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOVendor pobjVendor);

        [DispId(1610809350)]
        public virtual extern int Count();

        [DispId(1610809351)]
        public virtual extern short Remove([In] [Out] ref int plngIndex);

        /// <summary>
        /// Item here has an ordinary dispatch id instead of 0, so late-bound callers must name Item
        /// explicitly rather than rely on a default member.
        /// </summary>
        [DispId(1610809352)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOVendor Item([In] [Out] ref int plngIndex);

        [DispId(-4)]
        [TypeLibFunc(64)]
        [return: MarshalAs(UnmanagedType.CustomMarshaler, MarshalType = "System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        [DispId(1610809353)]
        public virtual extern bool getUDAs([In] [Out] [MarshalAs(UnmanagedType.Interface)] ref clsCDRUDA pobjUDA);

        [DispId(1610809354)]
        public virtual extern void SortbyUDAName();
    }

    /// <summary>
    /// Holds setup values as COM properties. Each property is a get_/set_ pair marked SpecialName,
    /// and both halves share one dispatch id; IDispatch tells a read from a write of that id by the
    /// invoke kind.
    /// </summary>
    [ComImport]
    [TypeLibType(2)]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("F93C5FA1-C6FD-4EE9-8609-424B9D529733")]
    public class clsDLLSetUpCoreClass : _clsDLLSetUpCore, clsDLLSetUpCore
    {
        [DispId(1610809356)]
        public virtual extern bool ReloadSystemOptions();

        [SpecialName]
        [DispId(1745027078)]
        public virtual extern bool get_blnDebug();

        /// <summary>
        /// The setter takes its value by reference, so a C# caller must pass a variable, not a
        /// literal.
        /// </summary>
        [SpecialName]
        [DispId(1745027078)]
        public virtual extern void set_blnDebug([In] [Out] ref bool p0);

        [SpecialName]
        [DispId(1745027077)]
        public virtual extern bool get_blnProfile();

        [SpecialName]
        [DispId(1745027077)]
        public virtual extern void set_blnProfile([In] [Out] ref bool p0);

        [SpecialName]
        [DispId(1745027076)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strDebug();

        [SpecialName]
        [DispId(1745027076)]
        public virtual extern void set_strDebug([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [DispId(1610809357)]
        public virtual extern void ClearProfileData();

        [DispId(1610809358)]
        public virtual extern void SaveProfileData([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string pstrFileName);

        [DispId(1610809359)]
        public virtual extern void ProfileData([In] [Out] ref short pintSource, [In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string pstrType);

        /// <summary>
        /// The server, database, lock manager and computer name properties are BSTR values, read
        /// and written the same way as strDebug.
        /// </summary>
        [SpecialName]
        [DispId(1745027075)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strDataBaseSvr();

        [SpecialName]
        [DispId(1745027075)]
        public virtual extern void set_strDataBaseSvr([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [SpecialName]
        [DispId(1745027074)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strDataBaseName();

        [SpecialName]
        [DispId(1745027074)]
        public virtual extern void set_strDataBaseName([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [SpecialName]
        [DispId(1745027073)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strLockManagerName();

        [SpecialName]
        [DispId(1745027073)]
        public virtual extern void set_strLockManagerName([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);

        [SpecialName]
        [DispId(1745027072)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_strComputerName();

        [SpecialName]
        [DispId(1745027072)]
        public virtual extern void set_strComputerName([In] [Out] [MarshalAs(UnmanagedType.BStr)] ref string p0);
    }


    /// <summary>
    /// Each enum carries a Guid so it keeps a fixed identity when exported to COM.
    /// </summary>
    [Guid("47C78BB3-5205-43DD-B8CA-18D441B83AEB")]
    public enum enumARAdjustmentType
    {
        /// <summary>
        /// Values 4 and 5 equal inteARTypeAdjDebit and inteARTypeAdjCredit in enumARType. Casting
        /// one enum to the other therefore maps debit to debit and credit to credit by number.
        /// </summary>
        inteARAdjTypeDebit = 4,
        inteARAdjTypeCredit = 5,
    }

    [Guid("6E2BF367-987D-44E9-BBE6-C2F3DAFB8CCD")]
    public enum enumARBalSortBy
    {
        inteARBalSortByNumber = 0,
        inteARBalSortByName = 1,
        inteARBalSortByDue = 2,
    }

    [Guid("6D0D66FE-C7A8-4968-9778-2F3084BAB64B")]
    public enum enumARPayStatus
    {
        /// <summary>
        /// Each rejected state from 4 to 6 is its matching normal state plus 3. For example,
        /// inteARPayStatusRejectedDeposited 5 is inteARPayStatusDeposited 2 plus 3.
        /// inteARPayStatusRejected 7 has no normal counterpart.
        /// </summary>
        inteARPayStatusReceived = 1,
        inteARPayStatusDeposited = 2,
        inteARPayStatusCleared = 3,
        inteARPayStatusRejectedReceived = 4,
        inteARPayStatusRejectedDeposited = 5,
        inteARPayStatusRejectedCleared = 6,
        inteARPayStatusRejected = 7,
    }

    [Guid("AFCBD7BE-5653-4C09-8BD7-16493373332F")]
    public enum enumARPayType
    {
        /// <summary>
        /// First at 0 and Last at 8 bracket the ordinary types 1 through 7. inteARPayTypeOther at
        /// 99 lies outside that range, so a First &lt; value &lt; Last check rejects it.
        /// </summary>
        inteARPayTypeFirst = 0,
        inteARPayTypeCash = 1,
        inteARPayTypeCheck = 2,
        inteARPayTypeCreditCard = 3,
        inteARPayTypeOnAccount = 4,
        inteARPayTypeEFT = 5,
        inteARPayTypeWireTransfer = 6,
        inteARPayTypeMoneyOrder = 7,
        inteARPayTypeLast = 8,
        inteARPayTypeOther = 99,
    }

    [Guid("C3C7EC53-356E-4C29-9EC9-B997085D4E8F")]
    public enum enumARReports
    {
        /// <summary>
        /// Two entries carry an AM prefix, yet they sit in the same 1 to 5 sequence as the AR
        /// entries.
        /// </summary>
        inteARReportBalance = 1,
        inteARReportOverCreditLimit = 2,
        inteAMReportDailyRecap = 3,
        inteAMReportUnappliedARTrans = 4,
        inteARDailyDepositSheet = 5,
    }

    [Guid("29779F45-4F3C-4C82-8236-CF0E35FCF0B2")]
    public enum enumARSource
    {
        /// <summary>
        /// Starts at 0, so a default-initialized field of this type reads as
        /// inteARSourceOrderEntry.
        /// </summary>
        inteARSourceOrderEntry = 0,
        inteARSourcePOS = 1,
        inteARSourceRemote = 2,
        inteARSourceWeb = 3,
        inteARSourceAREntry = 4,
    }

    [Guid("D2118A4F-3716-4B26-A38B-F309A369591F")]
    public enum enumARStatus
    {
        /// <summary>
        /// First 0 and Last 3 bracket the two real statuses, 1 and 2.
        /// </summary>
        inteARStatusFirst = 0,
        inteARStatusCurrent = 1,
        inteARStatusHistory = 2,
        inteARStatusLast = 3,
    }

    [Guid("4AC01DFB-1C3D-42D9-BF0D-4D61F2DB39CC")]
    public enum enumARType
    {
        /// <summary>
        /// First 0 and Last 7 bracket the six real types, 1 through 6. The two adjustment values
        /// here line up with enumARAdjustmentType.
        /// </summary>
        inteARTypeFirst = 0,
        inteARTypeInvoice = 1,
        inteARTypeCreditMemo = 2,
        inteARTypePayment = 3,
        inteARTypeAdjDebit = 4,
        inteARTypeAdjCredit = 5,
        inteARTypeRefund = 6,
        inteARTypeLast = 7,
    }

    [Guid("FADEF65F-3AF0-4DF6-A680-D9A1EE06416B")]
    public enum enumSELTAVOAllowanceAmountTypes
    {
        /// <summary>
        /// An uninitialized value is 0, which selects inteSELTAVOAllowanceAmount.
        /// </summary>
        inteSELTAVOAllowanceAmount = 0,
        inteSELTAVOAllowancePercentage = 1,
    }

    [Guid("320BDCB5-EB4C-47F9-9E57-84D070D862AC")]
    public enum enumSELTAVOAllowanceCustomerGroups
    {
        /// <summary>
        /// An uninitialized value is 0, which selects inteSELTAVOAllowanceAllCustomers.
        /// </summary>
        inteSELTAVOAllowanceAllCustomers = 0,
        inteSELTAVOAllowancePricingGroup = 1,
        inteSELTAVOAllowanceCustomer = 2,
    }

    [Guid("C10EE4F3-7032-441A-94AD-67E4FDC171BF")]
    public enum enumSELTAVOAllowanceItemGroups
    {
        /// <summary>
        /// An uninitialized value is 0, which selects inteSELTAVOAllowanceClass.
        /// </summary>
        inteSELTAVOAllowanceClass = 0,
        inteSELTAVOAllowanceItem = 1,
    }
}
