/*
 * Enum with two choices of validation scope: ContainerOnly and All.
 */
namespace IxlaZo.Validation
{
	public enum ValidationDepth
	{
		ContainerOnly,
		All
	}
}
