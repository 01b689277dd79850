/*
 * Add-in function numbers running from 1 to 13, with no member at 0.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("A22E848F-8FD8-4B79-B341-781010D44F9D")]
	public enum enumMnfrRptAddInFunctions
	{
		/// <summary>
		/// Numbering starts at 1, so the default value 0 of a field of this type matches no member.
		/// </summary>
		inteAIF_ProductDescription = 1,
		inteAIF_ProductSize = 2,
		inteAIF_PromotionalItem = 3,
		inteAIF_PromotionDescription = 4,
		inteAIF_ManufacturerPromotionCode = 5,
		inteAIF_MSACategoryCode = 6,
		inteAIF_ClassOfTrade = 7,
		inteAIF_TDLinxNumber = 8,
		inteAIF_CashAndCarryCustomer = 9,
		inteAIF_ConsumerProductSize = 10,
		inteAIF_ConsumerProductSizeDescription = 11,
		inteAIF_IncludeInPepsiCoReport = 12,
		inteAIF_CustomerReportingPrivacy = 13
	}
}
