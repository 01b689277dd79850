/*
 * Declares the COM binding for one tax stamp item, whose only member is DebugPrint, a string the
 * server returns as a BSTR. The class carries the CLSID and forwards that call through the dual
 * interface.
 */
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;
using System;
namespace VELVEVO
{
	/// <summary>
	/// Coclass interface for one stamp item. Its Guid must equal clsSELTAVOTaxStampItemClass's Guid.
	/// </summary>
	[ComImport]
	[Guid("1DA180F9-400E-496B-A60C-723F91740CEC")]
	[CoClass(typeof(clsSELTAVOTaxStampItemClass))]
	public interface clsSELTAVOTaxStampItem : _clsSELTAVOTaxStampItem
	{
	}
	/// <summary>
	/// Dual interface with a single member, so early-bound callers use its one vtable slot and
	/// late-bound callers use DispId 1610809349.
	/// </summary>
	[ComImport]
	[TypeLibType((TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable))]
	[Guid("F7E0FAA3-A6F8-46EA-AC95-09A2CAD53FC9")]
	public interface _clsSELTAVOTaxStampItem
	{
		/// <summary>
		/// The DispId must match clsSELTAVOTaxStampItemClass.DebugPrint.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		string DebugPrint();
	}
	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[Guid("1DA180F9-400E-496B-A60C-723F91740CEC")]
	public class clsSELTAVOTaxStampItemClass : _clsSELTAVOTaxStampItem, clsSELTAVOTaxStampItem
	{
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(1610809349)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
	}
}
