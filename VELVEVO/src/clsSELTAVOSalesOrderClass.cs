/*
 * Exposes a creatable COM class as managed members, each one extern, so every call crosses into
 * the registered component and the managed object keeps no state. Besides the two call interfaces
 * it names an event interface through ComSourceInterfaces, whose string uses the attribute's
 * null-separated list format, letting managed handlers subscribe to events the component raises.
 * Every parameter is ref, mostly marked In and Out, so callers pass variables and must expect the
 * component to change them. Money crosses as COM CURRENCY, text as BSTR and other component
 * objects as interface pointers. Two values appear as get_ and set_ method pairs, while
 * mcdrMessages is a true property.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
    /// <summary>
    /// COM coclass wrapper; every member is an extern call into the component, so the member order,
    /// DispIds and marshaling attributes must match its type library exactly or calls reach the
    /// wrong slot.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("3E370BDA-BB41-45B1-83E8-E95488DF7342")]
    [ComImport()]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("VELVEVO.__clsSELTAVOSalesOrder\0\0")]
    public class clsSELTAVOSalesOrderClass : _clsSELTAVOSalesOrder, clsSELTAVOSalesOrder, __clsSELTAVOSalesOrder_Event
    {
        /// <summary>
        /// Marshaled as COM CURRENCY, which keeps four decimal places in a 64-bit integer; decimal
        /// values outside that range or precision cannot cross the boundary unchanged.
        /// </summary>
        [DispId(1745027089)]
        [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Currency)] public virtual extern decimal get_curChangeAmount();
        /// <summary>
        /// Setter half of the change amount pair; it takes its value by reference as CURRENCY, so
        /// it needs a decimal variable, which may be rewritten.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void set_curChangeAmount([In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal p0);
        /// <summary>
        /// Loads by a 32-bit object id passed by reference; read the bool result before relying on
        /// the object's state.
        /// </summary>
        [DispId(1610809430), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool LoadObject([In, Out] ref int plngObjId);
        /// <summary>
        /// Looks the order up by its order number rather than by the object id LoadObject takes;
        /// both are 32-bit ints passed by reference.
        /// </summary>
        [DispId(1610809431), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool GetObject([In, Out] ref int plngOrderNumber);
        /// <summary>
        /// This and the next two calls take no arguments, so their only input is the state already
        /// held inside the COM object.
        /// </summary>
        [DispId(1610809432), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool SaveObject();
        [DispId(1610809433), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool RemoveObject();
        [DispId(1610809434), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool RestoreObject();
        /// <summary>
        /// The flag goes by reference as a COM boolean; isDeleted further down reads the state
        /// without an argument.
        /// </summary>
        [DispId(1610809435), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool Deleted([In, Out] ref bool pblnDelete);
        [DispId(1610809436), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool LockObject();
        [DispId(1610809437), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool UnlockObject();
        [DispId(1610809438), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool ObjectIsValid();
        /// <summary>
        /// The property name is plain BSTR text, so a misspelt name is not caught at compile time
        /// and can only fail inside the component.
        /// </summary>
        [DispId(1610809439), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool IndexBy([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrPropertyName);
        /// <summary>
        /// Unlike most members here it returns text, not a bool, marshaled as a BSTR.
        /// </summary>
        [DispId(1610809440)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string DebugPrint();
        /// <summary>
        /// The shift object is passed as an interface pointer by reference, so the caller's
        /// variable may point to another shift afterwards.
        /// </summary>
        [DispId(1610809441), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool POSOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOShift pobjShift);
        /// <summary>
        /// The line type is a 16-bit short; the new line object comes back as an interface pointer,
        /// not a bool.
        /// </summary>
        [DispId(1610809442)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderLine AddLine([In, Out] ref short pinteLineType);
        /// <summary>
        /// Takes an existing line object rather than a type code, so the caller builds the line
        /// first and hands it over by reference.
        /// </summary>
        [DispId(1610809443), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool AddSalesOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrderLine pobjLine);
        /// <summary>
        /// Builds a line from message text alone; the text crosses as a BSTR by reference and the
        /// line returns as an interface pointer.
        /// </summary>
        [DispId(1610809444)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern clsSELTAVOSalesOrderLine AddMessageLine([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrMessage);
        /// <summary>
        /// This and the next two calls take no arguments and report only a bool result.
        /// </summary>
        [DispId(1610809445), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool PlaceOnOrder();
        [DispId(1610809446), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool PickOrder();
        [DispId(1610809447), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool InvoiceOrder();
        /// <summary>
        /// The default of true applies only to callers that omit the argument; an explicit false is
        /// passed through to the component as given.
        /// </summary>
        [DispId(1610809448), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool PostOrder([In, Out, Optional, DefaultParameterValue(true)] ref bool pblnSaveOrder);
        /// <summary>
        /// DispIds jump from 1610809448 to 1610809452 here; the gap follows the type library and
        /// must not be closed by renumbering.
        /// </summary>
        [DispId(1610809452), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CancelOrder();
        /// <summary>
        /// Every argument is passed by reference, so the component can write back into the caller's
        /// variables, including the change amount.
        /// </summary>
        [DispId(1610809453), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool TenderOrder([In, Out] ref short pinteTenderType, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurTenderAmount, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string pstrCheckNum, [In, Out, MarshalAs(UnmanagedType.Currency)] ref decimal pcurChangeAmount);
        /// <summary>
        /// Takes no arguments, so any pricing input must already be held by the component object.
        /// </summary>
        [DispId(1610809454), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool RePriceOrder();
        /// <summary>
        /// The source order and the copy mode both go by reference; InternalCopyOrder below has the
        /// same shape under a separate DispId.
        /// </summary>
        [DispId(1610809455), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CopyOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// Optional copy type defaults to 0 when omitted, matching the default declared for
        /// InternalCopyOrderLines.
        /// </summary>
        [DispId(1610809456), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CopyOrderLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs, [In, Out, Optional, DefaultParameterValue((short)0)] ref short pintCopyType);
        /// <summary>
        /// The line number is a 16-bit short, so only values up to 32767 can be named here.
        /// </summary>
        [DispId(1610809457), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool CopyOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintLineNumber, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// The status queries here take no arguments, and each returns a single bool read from the
        /// component.
        /// </summary>
        [DispId(1610809458), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool isChanged();
        [DispId(1610809459), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool isDeleted();
        [DispId(1610809460), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool isReadOnly();
        /// <summary>
        /// The only method here with no return value, so nothing reports whether it succeeded.
        /// </summary>
        [DispId(1610809461), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void ReferenceObject();
        /// <summary>
        /// DispIds jump from 1610809461 to 1610809505 before the internal copy methods; keep the
        /// numbers as listed.
        /// </summary>
        [DispId(1610809505), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool InternalCopyOrder([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// Same parameters and the same optional default of 0 as CopyOrderLines, under its own
        /// DispId.
        /// </summary>
        [DispId(1610809506), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool InternalCopyOrderLines([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintCopyAs, [In, Out, Optional, DefaultParameterValue((short)0)] ref short pintCopyType);
        /// <summary>
        /// Takes the line number as int, while CopyOrderLine and InternalCopyOrderLine take it as
        /// short.
        /// </summary>
        [DispId(1610809507), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool InternalCopyShortOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref int plngLineNumber, [In, Out] ref short pintCopyType);
        /// <summary>
        /// Same parameters as CopyOrderLine, including the 16-bit line number, under its own
        /// DispId.
        /// </summary>
        [DispId(1610809508), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool InternalCopyOrderLine([In, Out, MarshalAs(UnmanagedType.Interface)] ref clsSELTAVOSalesOrder pobjSalesOrder, [In, Out] ref short pintLineNumber, [In, Out] ref short pintCopyAs);
        /// <summary>
        /// Shares DispId 1745027072 with blnUpdateSummary on the lines class; DispIds are scoped
        /// per interface, so this is not a clash.
        /// </summary>
        [DispId(1745027072)]
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern bool get_blnPrinted();
        /// <summary>
        /// The printed flag is set by reference, so it needs a bool variable; no C# property wraps
        /// this pair.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)] public virtual extern void set_blnPrinted([In, Out] ref bool p0);
        /// <summary>
        /// DispIds resume at 1610809528 after 1610809508, and the gap must stay as the type library
        /// defines it.
        /// </summary>
        [DispId(1610809528)]
        public virtual extern bool CancelLineChangeOrderStatus();
        /// <summary>
        /// The order number is a 32-bit int passed by reference, so the component may write a
        /// different number back.
        /// </summary>
        [DispId(1610809529), System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern bool SetLignumOrderNum([In, Out] ref int plngOrderNum);
        /// <summary>
        /// The setter marks the messages object In only, so assigning it never writes back; the
        /// getter returns an interface pointer.
        /// </summary>
        [System.Runtime.InteropServices.DispId(1745027301)]
        public virtual extern VELVEVO.clsSELTAVOMessages mcdrMessages { [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] get; [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall), System.Runtime.InteropServices.DispId(1745027301)] [param: System.Runtime.InteropServices.In, System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] set; }
    }
}
