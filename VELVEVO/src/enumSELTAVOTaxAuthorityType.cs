/*
 * Tax authority levels numbered 0 to 3: state, county and city, plus Other for the rest.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("B4F8E175-2311-495D-B837-42B936D3809B")] 
	public enum enumSELTAVOTaxAuthorityType
	{
		inteSELTAVOTaxAuthorityTypeState = 0,
		inteSELTAVOTaxAuthorityTypeCounty = 1,
		inteSELTAVOTaxAuthorityTypeCity = 2,
		inteSELTAVOTaxAuthorityTypeOther = 3
	}
}
