using System;
using System.Collections;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Typed list of BaseValidator items. The hooks below reject any other type, null included,
	/// with ArgumentException.
	/// </summary>
	public class ValidatorCollection : CollectionBase
	{
		#region Property

		public BaseValidator this [int index]
		{
			get
			{
				return (BaseValidator)List[index];
			}
			set
			{
				List[index] = value;
			}
		}

		#endregion

		#region CollectionBase-specific

		public int Add(BaseValidator value)
		{
			return List.Add(value);
		}

		public void Remove(BaseValidator value)
		{
			List.Remove(value);
		}

		protected override void OnValidate(Object value)
		{
			if (!(value is BaseValidator))
				throw new ArgumentException("value must be of type BaseValidator.");
		}

		#endregion
	}
}
