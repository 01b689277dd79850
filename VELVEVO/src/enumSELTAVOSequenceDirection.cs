/*
 * Sequence direction, ascending (1) or descending (2), and unlike enumGridSortDirection it has no
 * member at 0.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("382D2DD1-D44B-4B40-8BBB-8318880E7F38")]
	public enum enumSELTAVOSequenceDirection
	{
		inteSELTAVOAscending = 1,
		inteSELTAVODescending = 2
	}
}
