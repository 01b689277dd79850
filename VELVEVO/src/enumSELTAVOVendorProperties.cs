/*
 * Identifiers for vendor properties, numbered 1 to 13, with no member at 0.
 */
using System.Runtime.InteropServices;

namespace VELVEVO
{
	[Guid("8C9E81F1-3708-4E4C-915E-2E4FF2682317")]
	public enum enumSELTAVOVendorProperties
	{
		intePropVendorCode = 1,
		intePropVendorName = 2,
		intePropVendorAttention = 3,
		intePropVendorAddressLine1 = 4,
		intePropVendorAddressLine2 = 5,
		intePropVendorCity = 6,
		/// <summary>
		/// Three state members follow one another: StateOID (7), StateCode (8) and State (9).
		/// </summary>
		intePropVendorStateOID = 7,
		intePropVendorStateCode = 8,
		intePropVendorState = 9,
		intePropVendorZipCode = 10,
		intePropVendorModified = 11,
		intePropVendorDeleted = 12,
		/// <summary>
		/// CodeVendorName (13) is a property of its own, apart from Code (1) and Name (2).
		/// </summary>
		intePropVendorCodeVendorName = 13
	}
}
