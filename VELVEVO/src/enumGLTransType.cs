/*
 * Transaction types with no explicit values, so each is numbered by its position from 0, and the
 * 35 members run from 0 to 34.
 */
namespace VELVEVO
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("3243C263-6FE3-4B92-BDBB-DEBFB1BFE248")]
	public enum enumGLTransType
	{
		inteGLTransTypeInvAuAsset,
		inteGLTransTypeInvAuexp,
		inteGLTransTypeInvAdAsset,
		inteGLTransTypeInvAdReasonExp,
		inteGLTransTypeInvStampAsset,
		inteGLTransTypeInvMoveAsset,
		inteGLTransTypeInvPackAsset,
		/// <summary>
		/// Eighth member, so its value is 7, and adding a member above it would make it 8.
		/// </summary>
		inteGLTransTypeSOTotAR,
		inteGLTransTypeSOTaxLia,
		inteGLTransTypeSOLAsset,
		inteGLTransTypeSOLCost,
		inteGLTransTypeSOLPrice,
		inteGLTransTypeSOLExpense,
		inteGLTransTypeSCTotAR,
		inteGLTransTypeSCTaxLia,
		inteGLTransTypeSCLAsset,
		inteGLTransTypeSCLCost,
		inteGLTransTypeSCLPrice,
		inteGLTransTypeSCLExpense,
		inteGLTransTypeSCLReasonExp,
		inteGLTransTypePOTotAP,
		inteGLTransTypePOTaxExp,
		inteGLTransTypePOLAsset,
		inteGLTransTypePOLExpense,
		inteGLTransTypePCTotAP,
		inteGLTransTypePCTaxExp,
		inteGLTransTypePCLAsset,
		inteGLTransTypePCLExpense,
		inteGLTransTypePCLReasonExp,
		inteGLTransTypeARPayAR,
		inteGLTransTypeARPayOCA,
		inteGLTransTypeARCrdAR,
		inteGLTransTypeARCrdExp,
		inteGLTransTypeARDebAR,
		/// <summary>
		/// Last member, so its value is 34, one less than the member count.
		/// </summary>
		inteGLTransTypeARDebExp
	}
}
