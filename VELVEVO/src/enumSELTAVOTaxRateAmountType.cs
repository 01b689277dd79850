/*
 * How a tax rate is expressed: as an amount (0), as a percentage (1), or as exempt (2).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("896BD8C3-7B80-4F33-B5A3-9B4CB81DCE12")]
	public enum enumSELTAVOTaxRateAmountType
	{
		inteSELTAVOTaxRateAmount = 0,
		inteSELTAVOTaxRatePercentage = 1,
		inteSELTAVOTaxRateExempt = 2
	}
}
