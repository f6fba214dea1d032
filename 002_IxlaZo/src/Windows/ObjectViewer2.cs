using System;
using System.Drawing;
using System.Collections;
using System.ComponentModel;
using System.Reflection;
using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// Shows the public properties of an object (such as a set of search criteria) as a column of
	/// labels reading "caption value". The caption is the property's entry in
	/// PropertyDisplayLabels, else its name, followed by LabelSuffix.
	/// </summary>
	public class ObjectViewer2 : Panel
	{
		#region Fields
		private IDictionary propertyDisplayLabels = null;
		private string labelSuffix = ":";
		private int labelHeight = 23;
		private int labelLeftInset = 2;
		private int labelRightMargin = 2;
		private int labelBottomMargin = 2;
		private bool showNullProperties = true;
		private bool showReadWriteOnly = false;
		#endregion

		#region Properties
		/// <summary>
		/// Property name to caption. Null, or a name not in it, shows the property name.
		/// </summary>
		[Browsable(false)]
		[DefaultValue(null)]
		public IDictionary PropertyDisplayLabels
		{
			get { return propertyDisplayLabels; }
			set { propertyDisplayLabels = value; }
		}

		[Category("Appearance")]
		[DefaultValue(":")]
		public string LabelSuffix
		{
			get { return labelSuffix; }
			set { labelSuffix = value; }
		}

		[Category("Layout")]
		[DefaultValue(23)]
		public int LabelHeight
		{
			get { return labelHeight; }
			set { labelHeight = value; }
		}

		[Category("Layout")]
		[DefaultValue(2)]
		public int LabelLeftInset
		{
			get { return labelLeftInset; }
			set { labelLeftInset = value; }
		}

		[Category("Layout")]
		[DefaultValue(2)]
		public int LabelRightMargin
		{
			get { return labelRightMargin; }
			set { labelRightMargin = value; }
		}

		[Category("Layout")]
		[DefaultValue(2)]
		public int LabelBottomMargin
		{
			get { return labelBottomMargin; }
			set { labelBottomMargin = value; }
		}

		/// <summary>
		/// When false, properties that are null or read as empty text are left out.
		/// </summary>
		[Category("Behavior")]
		[DefaultValue(true)]
		public bool ShowNullProperties
		{
			get { return showNullProperties; }
			set { showNullProperties = value; }
		}

		/// <summary>
		/// When true, only properties that can be both read and written are shown.
		/// </summary>
		[Category("Behavior")]
		[DefaultValue(false)]
		public bool ShowReadWriteOnly
		{
			get { return showReadWriteOnly; }
			set { showReadWriteOnly = value; }
		}
		#endregion

		/// <summary>
		/// Replaces the labels with those of obj's properties, in declaration order. Null clears.
		/// </summary>
		public void LoadObject(object obj)
		{
			SuspendLayout();
			while (Controls.Count > 0)
				Controls[0].Dispose();

			if (obj != null)
			{
				int top = 0;
				foreach (PropertyInfo property in obj.GetType().GetProperties(BindingFlags.Instance | BindingFlags.Public))
				{
					if (!property.CanRead || property.GetIndexParameters().Length > 0)
						continue;
					if (showReadWriteOnly && !property.CanWrite)
						continue;
					object value = property.GetValue(obj, null);
					string valueText = (value == null) ? "" : value.ToString();
					if (!showNullProperties && valueText == "")
						continue;

					string caption = property.Name;
					if (propertyDisplayLabels != null && propertyDisplayLabels[property.Name] != null)
						caption = propertyDisplayLabels[property.Name].ToString();

					Label label = new Label();
					label.AutoEllipsis = true;
					label.Text = (caption + labelSuffix).TrimEnd() + " " + valueText;
					label.Location = new Point(labelLeftInset, top);
					label.Size = new Size(Math.Max(ClientSize.Width - labelLeftInset - labelRightMargin, 0), labelHeight);
					label.Anchor = AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right;
					Controls.Add(label);
					top += labelHeight + labelBottomMargin;
				}
			}
			ResumeLayout();
		}
	}
}
