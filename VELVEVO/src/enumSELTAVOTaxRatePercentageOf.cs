/*
 * What a percentage tax rate is taken of: price (0), actual cost (1) or net cost (2).
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("F22D316D-8A1B-4BE1-AE78-9A1622778DA7")]
	public enum enumSELTAVOTaxRatePercentageOf
	{
		inteSELTAVOTaxRatePercentageOfPrice = 0,
		inteSELTAVOTaxRatePercentageOfActualCost = 1,
		inteSELTAVOTaxRatePercentageOfNetCost = 2
	}
}
