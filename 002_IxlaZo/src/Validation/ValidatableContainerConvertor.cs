using System;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Offers the containers whose controls can be validated (see ContainerControlConverter).
	/// </summary>
	public class ValidatableContainerConvertor : ContainerControlConverter
	{
		public ValidatableContainerConvertor(System.Type type)
			: base(type)
		{
		}
	}
}
