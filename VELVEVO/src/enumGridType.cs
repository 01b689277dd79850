/*
 * Grid kinds numbered 0 to 2, with NotValid set to -1, outside that range.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("8AF74FDF-8244-4A55-9B01-C3945170A407")]
	public enum enumGridType
	{
		inteSELTAVOGridTypeLink = 0,
		inteSELTAVOGridTypeSimple = 1,
		inteSELTAVOGridTypeAdvanced = 2,
		inteSELTAVOGridTypeNotValid = -1
	}
}
