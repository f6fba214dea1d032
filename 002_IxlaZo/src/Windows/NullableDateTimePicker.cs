using System;
using System.Drawing;
using System.Globalization;
using System.ComponentModel;
using System.Windows.Forms;

namespace IxlaZo.Windows
{
	/// <summary>
	/// A date box that may be empty: Text is what was typed or picked ("" when empty; setting
	/// null empties it), and the button beside it drops down a calendar that writes the picked day
	/// in DateFormat. Every change of the text raises DateTextChanged and TextChanged.
	/// </summary>
	public class NullableDateTimePicker : UserControl
	{
		private const int BUTTON_WIDTH = 18;

		/// <summary>
		/// Raised with this control as sender whenever the date text changes.
		/// </summary>
		public event DateTextChangedEventHandler DateTextChanged;

		#region Controls
		private TextBox tbDate;
		private Button btnDropDown;
		private MonthCalendar calendar;
		private ToolStripDropDown dropDown;
		#endregion

		private string dateFormat = "MM/dd/yyyy";

		#region Constructors
		public NullableDateTimePicker() : this(false)
		{
		}

		/// <summary>
		/// A flat picker (as grid columns lay over a cell) has a text box without a border.
		/// </summary>
		public NullableDateTimePicker(bool flat)
		{
			tbDate = new TextBox();
			btnDropDown = new Button();
			calendar = new MonthCalendar();
			dropDown = new ToolStripDropDown();

			tbDate.Dock = DockStyle.Fill;
			if (flat)
				tbDate.BorderStyle = BorderStyle.None;
			tbDate.TextChanged += new EventHandler(tbDate_TextChanged);

			btnDropDown.Dock = DockStyle.Right;
			btnDropDown.Width = BUTTON_WIDTH;
			btnDropDown.TabStop = false;
			btnDropDown.Click += new EventHandler(btnDropDown_Click);
			btnDropDown.Paint += new PaintEventHandler(btnDropDown_Paint);

			calendar.MaxSelectionCount = 1;
			calendar.DateSelected += new DateRangeEventHandler(calendar_DateSelected);
			ToolStripControlHost host = new ToolStripControlHost(calendar);
			host.Margin = Padding.Empty;
			host.Padding = Padding.Empty;
			dropDown.Padding = Padding.Empty;
			dropDown.Items.Add(host);

			Controls.Add(tbDate);
			Controls.Add(btnDropDown);
			Size = new Size(110, 20);
		}
		#endregion

		#region Properties
		[Category("Behavior")]
		[Description("Sets or returns the format of a day picked from the calendar.")]
		[DefaultValue("MM/dd/yyyy")]
		public string DateFormat
		{
			get { return dateFormat; }
			set { dateFormat = value; }
		}

		[Browsable(true)]
		[EditorBrowsable(EditorBrowsableState.Always)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)]
		public override string Text
		{
			get { return tbDate.Text; }
			set { tbDate.Text = (value == null) ? "" : value; }
		}
		#endregion

		#region Event handlers
		private void tbDate_TextChanged(object sender, EventArgs e)
		{
			if (DateTextChanged != null)
				DateTextChanged(this);
			OnTextChanged(e);
		}

		/// <summary>
		/// The calendar opens on the typed day when the text reads as a date, else on today.
		/// </summary>
		private void btnDropDown_Click(object sender, EventArgs e)
		{
			DateTime date;
			if (!DateTime.TryParse(tbDate.Text, CultureInfo.CurrentCulture, DateTimeStyles.None, out date))
				date = DateTime.Today;
			if (date >= calendar.MinDate && date <= calendar.MaxDate)
				calendar.SetDate(date);
			dropDown.Show(this, new Point(0, Height));
		}

		/// <summary>
		/// Draws the drop-down arrow, which fits a narrow button better than text.
		/// </summary>
		private void btnDropDown_Paint(object sender, PaintEventArgs e)
		{
			int x = btnDropDown.Width / 2, y = btnDropDown.Height / 2 - 1;
			Point[] arrow = { new Point(x - 4, y - 2), new Point(x + 4, y - 2), new Point(x, y + 2) };
			e.Graphics.FillPolygon(Enabled ? SystemBrushes.ControlText : SystemBrushes.GrayText, arrow);
		}

		private void calendar_DateSelected(object sender, DateRangeEventArgs e)
		{
			dropDown.Close();
			tbDate.Text = e.Start.ToString(dateFormat);
			tbDate.Focus();
		}
		#endregion

		/// <summary>
		/// Focus given to the control goes on to the text box, so typing lands there.
		/// </summary>
		protected override void OnGotFocus(EventArgs e)
		{
			base.OnGotFocus(e);
			tbDate.Focus();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing)
				dropDown.Dispose();
			base.Dispose(disposing);
		}
	}
}
