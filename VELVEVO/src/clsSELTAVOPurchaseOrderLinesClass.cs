/*
 * Declares a managed binding to a COM collection of purchase order lines. Every member is extern,
 * so each call runs in the COM server registered under the class GUID rather than in .NET. Callers
 * can add and remove lines, count them, and look one up by index, line number, item number or
 * vendor item number. They can also walk the lines with foreach and ask for sales tax as a
 * currency amount. Two boolean properties are read and written through separate get and set
 * methods. Most parameters are passed by ref in both directions, so the COM side can change the
 * caller's own variables.
 */
namespace VELVEVO
{


    /// <summary>
    /// FCanCreate lets code create an instance with new. ComSourceInterfaces names the outgoing
    /// event interface, and its string is a null-separated list that must end in a double null.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("FCEE8DD8-C5BE-4DD8-816E-EEC3C7D4FB06")]
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.ComSourceInterfaces("VELVEVO.__clsSELTAVOPurchaseOrderLines\0\0")]
    public class clsSELTAVOPurchaseOrderLinesClass : _clsSELTAVOPurchaseOrderLines, clsSELTAVOPurchaseOrderLines, __clsSELTAVOPurchaseOrderLines_Event, System.Collections.IEnumerable
    {

        /// <summary>
        /// The getter and setter of blnUpdateUI share one dispatch id, the way a COM property's get
        /// and put do, so late-bound callers reach both through that id.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027084)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] public virtual extern bool get_blnUpdateUI();
        /// <summary>
        /// The new value goes in by ref, so it must be held in a bool variable rather than given as
        /// a literal, and the COM side may write back to that variable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027084)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] public virtual extern void set_blnUpdateUI([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool p0);

        /// <summary>
        /// blnUpdateSummary follows the same pattern as blnUpdateUI: one dispatch id for both
        /// accessors and a by-ref bool for the setter.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027083)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] public virtual extern bool get_blnUpdateSummary();
        [System.Runtime.InteropServices.DispIdAttribute(1745027083)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] public virtual extern void set_blnUpdateSummary([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref bool p0);

        /// <summary>
        /// The line is passed by ref, and a line comes back as a COM interface pointer wrapped for
        /// .NET. pblnUpdateUI is optional and takes false when it is omitted.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809365)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPurchaseOrderLine Add([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] ref clsSELTAVOPurchaseOrderLine pobjPurchaseOrderLine, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue(false)] ref bool pblnUpdateUI);

        [System.Runtime.InteropServices.DispIdAttribute(1610809366)]
        public virtual extern int Count();

        [System.Runtime.InteropServices.DispIdAttribute(1610809367)]
        public virtual extern int CountShort();

        /// <summary>
        /// Remove takes its int index by ref and returns a short, not the removed line.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809368)]
        public virtual extern short Remove([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);

        /// <summary>
        /// The lookups differ in key and integer width: Item takes an int index, while ItemLN and
        /// ItemLine take a short line number. Because these are ref parameters, the argument
        /// variable must have exactly that type, and an int variable will not compile for ItemLN.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809369)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPurchaseOrderLine Item([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngIndex);

        [System.Runtime.InteropServices.DispIdAttribute(1610809370)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPurchaseOrderLine ItemLN([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short pintLine);

        /// <summary>
        /// pstr is an optional BSTR that takes "+" when the caller leaves it out.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809371)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPurchaseOrderLine ItemLine([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref short pintLine, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue("+")] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstr);

        /// <summary>
        /// ItemItemNum and ItemVenItemNum both take an optional start line that defaults to 1. It
        /// is a short here but an int in ItemVenItemNum, so a short variable set to 1 works for
        /// this call while ItemVenItemNum needs an int variable.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809372)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPurchaseOrderLine ItemItemNum([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] ref int plngItemNum, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue(((short)(1)))] ref short pintStartLine);

        [System.Runtime.InteropServices.DispIdAttribute(1610809373)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        public virtual extern clsSELTAVOPurchaseOrderLine ItemVenItemNum([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string pstrVenItemNum, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.Optional()] [System.Runtime.InteropServices.DefaultParameterValue(1)] ref int plngStartLine);

        /// <summary>
        /// Dispatch id -4 is the standard COM DISPID_NEWENUM. The custom marshaler wraps the
        /// returned IEnumVARIANT as an IEnumerator, which is what lets foreach walk the collection,
        /// and items come through typed as object.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(-4)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.CustomMarshaler, MarshalType = @"System.Runtime.InteropServices.CustomMarshalers.EnumeratorToEnumVariantMarshaler, CustomMarshalers, Version=2.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a")]
        public virtual extern System.Collections.IEnumerator GetEnumerator();

        [System.Runtime.InteropServices.DispIdAttribute(1610809374)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string DebugPrint();

        /// <summary>
        /// pcur is marshalled as COM CURRENCY, a 64-bit integer scaled by 10,000 that carries four
        /// decimal places, so 12.3456 travels as 123456. Being ref, the caller's decimal may hold a
        /// new amount after the call, apart from the bool that is returned.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809385)]
        public virtual extern bool CalculateSalesTax([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.Out()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Currency)] ref decimal pcur);
    }
}
