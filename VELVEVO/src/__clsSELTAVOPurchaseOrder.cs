/*
 * Declares delegate types for purchase-order notifications. The line-change and status-change
 * handlers take a short by reference, and the two summary handlers take no arguments.
 */
namespace VELVEVO
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Because of the in/out reference, a handler can change the line number it is given.
    /// </summary>
    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrder_LineChangeEventHandler([In, Out] ref short intLineNum);

    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrder_StatusChangeEventHandler([In, Out] ref short intStatus);

    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrder_SummaryChangeEventHandler();

    [ComVisible(false)]
    public delegate void __clsSELTAVOPurchaseOrder_UpdateSummaryEventHandler();
}
