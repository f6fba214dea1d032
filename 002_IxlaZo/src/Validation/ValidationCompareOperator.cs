/*
 * The six relational comparisons plus DataTypeCheck, as enum members.
 */
namespace IxlaZo.Validation
{
	public enum ValidationCompareOperator
	{
		DataTypeCheck,
		Equal,
		GreaterThan,
		GreaterThanEqual,
		LessThan,
		LessThanEqual,
		NotEqual
	}
}
