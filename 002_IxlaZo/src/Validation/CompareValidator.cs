using System;
using System.Drawing;
using System.Globalization;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Validation
{
	/// <summary>
	/// Checks that the text of ControlToValidate reads as Type (DataTypeCheck), or compares it as
	/// Type with the text of ControlToCompare using Operator. Empty text passes; pair it with a
	/// RequiredFieldValidator when the field is mandatory. When there is nothing to compare with
	/// (no ControlToCompare, or its text does not read as Type), only the type is checked.
	/// </summary>
	public class CompareValidator : BaseValidator
	{
		#region Properties and Fields
		private ValidationDataType _type = ValidationDataType.String;
		[Category("Behavior")]
		[Description("Sets or returns the data type that the values are read as before they are compared.")]
		[DefaultValue(ValidationDataType.String)]
		public ValidationDataType Type
		{
			get { return _type; }
			set { _type = value; }
		}

		private ValidationCompareOperator _operator = ValidationCompareOperator.Equal;
		[Category("Behavior")]
		[Description("Sets or returns the comparison to perform.")]
		[DefaultValue(ValidationCompareOperator.Equal)]
		public ValidationCompareOperator Operator
		{
			get { return _operator; }
			set { _operator = value; }
		}

		private Control _controlToCompare = null;
		[Category("Behavior")]
		[Description("Sets or returns the control whose text the value is compared with.")]
		[DefaultValue(null)]
		[TypeConverter(typeof(ValidatableControlConverter))]
		public Control ControlToCompare
		{
			get { return _controlToCompare; }
			set { _controlToCompare = value; }
		}
		#endregion

		#region Overrides
		protected override bool EvaluateIsValid()
		{
			string text = ControlToValidate.Text.Trim();
			if (text == "")
				return true;

			IComparable value = Convert(text, _type);
			if (value == null)
				return false;
			if (_operator == ValidationCompareOperator.DataTypeCheck || _controlToCompare == null)
				return true;

			IComparable other = Convert(_controlToCompare.Text.Trim(), _type);
			if (other == null)
				return true;

			int result = value.CompareTo(other);
			switch (_operator)
			{
				case ValidationCompareOperator.Equal:
					return result == 0;
				case ValidationCompareOperator.NotEqual:
					return result != 0;
				case ValidationCompareOperator.GreaterThan:
					return result > 0;
				case ValidationCompareOperator.GreaterThanEqual:
					return result >= 0;
				case ValidationCompareOperator.LessThan:
					return result < 0;
				default:
					return result <= 0;
			}
		}
		#endregion

		/// <summary>
		/// Reads text as the data type in the current culture; null when it does not read. Date
		/// keeps only the day, DateTime keeps the time of day too.
		/// </summary>
		private static IComparable Convert(string text, ValidationDataType type)
		{
			CultureInfo culture = CultureInfo.CurrentCulture;
			switch (type)
			{
				case ValidationDataType.Integer:
					int i;
					if (int.TryParse(text, NumberStyles.Integer, culture, out i))
						return i;
					return null;
				case ValidationDataType.Double:
					double d;
					if (double.TryParse(text, NumberStyles.Float | NumberStyles.AllowThousands, culture, out d))
						return d;
					return null;
				case ValidationDataType.Currency:
					decimal m;
					if (decimal.TryParse(text, NumberStyles.Currency, culture, out m))
						return m;
					return null;
				case ValidationDataType.Date:
				case ValidationDataType.DateTime:
					DateTime dt;
					if (!DateTime.TryParse(text, culture, DateTimeStyles.None, out dt))
						return null;
					return type == ValidationDataType.Date ? dt.Date : dt;
				default:
					return text;
			}
		}
	}
}
