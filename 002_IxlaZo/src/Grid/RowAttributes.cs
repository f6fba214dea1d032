using System.Drawing;

namespace IxlaZo.Grid
{
	/// <summary>
	/// Holds the colors used to render enabled and disabled grid rows.
	/// </summary>
	public class RowAttributes
	{
		/// <summary>
		/// Both default to Color.Empty until set.
		/// </summary>
		private Color enabledColor;
		private Color disabledColor;

		public RowAttributes()
		{
		}

		public Color EnabledColor
		{
			get
			{
				return enabledColor;
			}
			set
			{
				enabledColor = value;
			}
		}

		public Color DisabledColor
		{
			get
			{
				return disabledColor;
			}
			set
			{
				disabledColor = value;
			}
		}
	}
}
