/*
 * Unit roles numbered 0 to 2: buying, selling and retail.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("3985060A-DCAD-4830-904A-65951D0A0DD1")]
	public enum enumSELTAVOUnitType
	{
		inteSELTAVOBuyingUnit = 0,
		inteSELTAVOSellingUnit = 1,
		inteSELTAVORetailUnit = 2
	}
}
