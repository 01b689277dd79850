/*
 * Exposes a COM item inventory transaction object through extern stubs that the runtime forwards
 * to the component. Unlike the collection classes, its load and save calls take an ADODB
 * Connection from the caller, so the database connection comes from outside the object. The other
 * members are lock and unlock calls, a validity check and change-state queries.
 */
using ADODB;
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	[Guid("5CB5E87A-630E-441F-8ABB-D405AE0911DF")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class clsSELTAVOItemInventoryTransClass : _clsSELTAVOItemInventoryTrans, clsSELTAVOItemInventoryTrans
	{
		/// <summary>
		/// Both the connection and the object ID are passed by reference, so the component may
		/// write back to either of the caller's variables.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809378)]
		public virtual extern bool LoadObject([In][Out][MarshalAs(UnmanagedType.Interface)] ref Connection pcnn, [In][Out] ref int plngObjId);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809379)]
		public virtual extern bool SaveObject([In][Out][MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
		/// <summary>
		/// This has the same signature as SaveObject but its own dispatch ID, so the two calls
		/// reach different methods in the component.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809380)]
		public virtual extern bool SaveObject2([In][Out][MarshalAs(UnmanagedType.Interface)] ref Connection pcnn);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809381)]
		public virtual extern bool LockObject();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809382)]
		public virtual extern bool UnlockObject();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809383)]
		public virtual extern bool ObjectIsValid();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809384)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string DebugPrint();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809385)]
		public virtual extern bool isChanged();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809386)]
		public virtual extern bool isDeleted();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809387)]
		public virtual extern bool isReadOnly();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809388)]
		public virtual extern void ReferenceObject();
	}
}
