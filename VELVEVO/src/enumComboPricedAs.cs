/*
 * Three pricing choices that pair a combo or component list with a combo or component contract.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("869CFC32-6FFE-4434-B552-F82B91E010A3")]
	public enum enumComboPricedAs
	{
		inteComboListComboContract = 0,
		inteComponentsListComboContract = 1,
		inteComponentsListComponentsContract = 2
	}
}
