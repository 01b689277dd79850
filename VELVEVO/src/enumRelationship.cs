/*
 * Relationship cardinalities numbered 1 to 4, so 0 names no member.
 */
using System.Runtime.InteropServices;

namespace VELVEVO
{
	[Guid("5B1BC3CF-69AD-401D-BE18-7E0FE6FFB784")]
	public enum enumRelationship
	{
		inteOneToOne = 1,
		inteOneToMany = 2,
		inteManyToOne = 3,
		inteManyToMany = 4
	}
}
