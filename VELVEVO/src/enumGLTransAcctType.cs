/*
 * Two account-type choices for a GL transaction, numbered 0 and 1.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("6CE891A7-A9E5-4B22-9FA9-BDEA29F4EBCD")]
	public enum enumGLTransAcctType
	{
		inteGLTransAcctTypeAsset = 0,
		inteGLTransAcctTypeLiaEq = 1
	}
}
