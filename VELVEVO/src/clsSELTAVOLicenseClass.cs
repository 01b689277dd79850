/*
 * Wraps a COM license object with three string properties (strLMServer, strDBServer, strDBName)
 * and two key-checking calls, all forwarded to the component at runtime.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace VELVEVO
{
	[Guid("D7A2F5AF-D053-425A-B7A5-6A436B469E31")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComImport]
	public class clsSELTAVOLicenseClass : _clsSELTAVOLicense, clsSELTAVOLicense
	{
		/// <summary>
		/// This getter and the setter below share dispatch ID 1745027077, so together they form the
		/// property-get and property-put halves of a single COM property.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(1745027077)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_strLMServer();
		/// <summary>
		/// The setter takes its value by reference, so a C# caller must pass a variable rather than
		/// a literal.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(1745027077)]
		public virtual extern void set_strLMServer([In][Out][MarshalAs(UnmanagedType.BStr)] ref string p0);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(1745027076)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_strDBServer();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(1745027076)]
		public virtual extern void set_strDBServer([In][Out][MarshalAs(UnmanagedType.BStr)] ref string p0);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(1745027075)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_strDBName();
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(1745027075)]
		public virtual extern void set_strDBName([In][Out][MarshalAs(UnmanagedType.BStr)] ref string p0);
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809351)]
		public virtual extern bool ValidateKey([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrKey);
		/// <summary>
		/// All three arguments are by reference, so the component can write the level, the key and
		/// the expiry DateTime back into the caller's variables.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809358)]
		public virtual extern bool CheckLicenseKey([In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrLevel, [In][Out][MarshalAs(UnmanagedType.BStr)] ref string pstrKey, [In][Out] ref DateTime pdteExpired);
	}
}
