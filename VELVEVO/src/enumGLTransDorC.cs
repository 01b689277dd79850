/*
 * Marks a transaction line as debit (0) or credit (1).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;


	[Guid("BB2E8981-6EF0-4CDC-833C-E7A3679B1B91")]
	public enum enumGLTransDorC
	{
		inteGLTransDorCDebit = 0,
		inteGLTransDorCCredit = 1
	}
}
