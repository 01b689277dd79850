/*
 * Binds a managed class to the buffer coclass identified by its Guid, so creating an instance
 * instantiates the COM object. Every extern method forwards to that object by the DispIds of the
 * _clsBuffer interface.
 */
namespace VELVEVO 
{
	using System;
	using System.Runtime.InteropServices;
	using System.Runtime.InteropServices.CustomMarshalers;

	[ClassInterface(ClassInterfaceType.None)]
	[Guid("5275E6E3-5D55-4498-945B-6743738DD436")]
	[TypeLibType((short) 2)]
	[ComImport]
	public class clsBufferClass : _clsBuffer, clsBuffer 
	{
		[DispId(0x60030001)]
		public virtual extern void Initialize(ref short Length, ref int EstimatedCount);

		[DispId(0x60030002)]
		public virtual extern void Add([MarshalAs(UnmanagedType.BStr)] ref string Data);

		[DispId(0x60030003)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string GetState();

		[DispId(0x60030004)]
		public virtual extern void SetState([MarshalAs(UnmanagedType.BStr)] ref string Buffer);

		/// <summary>
		/// get_Item and set_Item share DispId 0x68030000 and together form one indexed Item
		/// property, with Index passed by reference in both.
		/// </summary>
		[DispId(0x68030000)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_Item(ref int Index);

		[DispId(0x60030005)]
		public virtual extern int Count();

		[DispId(0x60030006)]
		public virtual extern int Length();

		[DispId(0x68030000)]
		public virtual extern void set_Item(ref int Index, [MarshalAs(UnmanagedType.BStr)] ref string p1);
	}
}
