/*
 * Declares the imported COM interface through which managed code reads and writes setup values:
 * debug and profile flags, a debug string, database server and name, lock manager name and
 * computer name. It also exposes calls to reload system options and to clear, save or record
 * profile data. Each get_/set_ pair shares one DispId, so COM sees the pair as a single property
 * with get and put accessors.
 */
using System;
using System.Runtime.InteropServices;

namespace VELVEVO 
{
	[Guid("9A66D129-433B-45C7-91C6-D287E612DDA2")]
	[ComImport,TypeLibType((short) 0x10d0)]
	public interface _clsDLLSetUpCore
	{
		[DispId(0x6003000c)]
		bool ReloadSystemOptions();
		[DispId(0x68030006)]
		bool get_blnDebug();
		[DispId(0x68030006)]
		void set_blnDebug(ref bool p0);
		[DispId(0x68030005)]
		bool get_blnProfile();
		[DispId(0x68030005)]
		void set_blnProfile(ref bool p0);
		[DispId(0x68030004)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_strDebug();
		[DispId(0x68030004)]
		void set_strDebug([MarshalAs(UnmanagedType.BStr)] ref string p0);
		[DispId(0x6003000d)]
		void ClearProfileData();
		[DispId(0x6003000e)]
		void SaveProfileData(ref string pstrFileName);
		[DispId(0x6003000f)]
		void ProfileData(ref short pintSource, ref string pstrType);
		[DispId(0x68030003)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_strDataBaseSvr();
		[DispId(0x68030003)]
		void set_strDataBaseSvr([MarshalAs(UnmanagedType.BStr)] ref string p0);
		[DispId(0x68030002)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_strDataBaseName();
		[DispId(0x68030002)]
		void set_strDataBaseName([MarshalAs(UnmanagedType.BStr)] ref string p0);
		[DispId(0x68030001)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_strLockManagerName();
		[DispId(0x68030001)]
		void set_strLockManagerName([MarshalAs(UnmanagedType.BStr)] ref string p0);
		[DispId(0x68030000)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_strComputerName();
		[DispId(0x68030000)]
		void set_strComputerName([MarshalAs(UnmanagedType.BStr)] ref string p0);
	}
}
