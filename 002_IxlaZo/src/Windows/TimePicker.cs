/*
 * A 12-hour time entry control made of hour and minute boxes and an AM/PM list. Setting DateTime
 * stores the value in m_dateTime and shows it in 12-hour form. Reading DateTime rebuilds a 24-hour
 * time from the controls, taking the date from m_dateTime and zeroing seconds and milliseconds.
 */
using System;
using System.Windows.Forms;
using System.Drawing;
using System.ComponentModel;

namespace IxlaZo.Windows
{
	/// <summary>
	/// UserControl for selecting Time from a set of NumericTextBox and a combo box.
	/// </summary>
	public class TimePicker : UserControl
	{
		#region constants

		private const int AM_INDEX = 0;
		private const int PM_INDEX = 1;

		#endregion

		#region Controls

		private NumericTextBox tbHour;
		private Label lblColon;
		private NumericTextBox tbMinute;
		private ComboBox cbAmPm;
		
		#endregion

		#region Fields

		private System.ComponentModel.Container components = null;
		protected DateTime m_dateTime;
        #endregion
		
		#region Constructors

		public TimePicker()
		{
			InitializeComponent();

			// select AM by default
			cbAmPm.SelectedIndex = AM_INDEX;
			// The boxes stay empty here, and m_dateTime only supplies the date part for later
			// reads.
			m_dateTime = DateTime.Now;
		}

		public TimePicker(DateTime dateTime)
		{	
			InitializeComponent();

			this.m_dateTime = dateTime;
			SetControlsForDateTime(dateTime);
		}

		#endregion

		#region Method overrides

		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if( components != null ) {
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}

		#endregion

		#region Custom methods
	
		protected void SetControlsForDateTime(DateTime dateTime)
		{
			// Examples: hour 0 shows "12" AM, 12 shows "12" PM, 15 shows "3" PM and 9 shows "9"
			// AM. Minute 5 shows "05".
			if(dateTime.Hour == 0) {
				this.tbHour.Text = "12";
				this.cbAmPm.SelectedIndex = AM_INDEX;
			}
			else if(dateTime.Hour >= 12) {
				this.tbHour.Text = Convert.ToString(dateTime.Hour > 12 ? dateTime.Hour - 12 : 12);
				this.cbAmPm.SelectedIndex = PM_INDEX;
			}			
			else {
				this.tbHour.Text = dateTime.Hour.ToString();
				this.cbAmPm.SelectedIndex = AM_INDEX;				
			}
			this.tbMinute.Text = dateTime.Minute.ToString("00");			
		}
		
		protected DateTime GetDateTimeFromControls()
		{
			// An empty hour box counts as 0. With AM that gives midnight, and with PM it becomes
			// 12.
			Int32 hour = 0;
			if(this.tbHour.Text != null && this.tbHour.Text.Trim().Length > 0) {
				hour = FormHelper.GetInteger( this.tbHour.Text );
			}
			// Examples: 3 PM becomes 15 and 12 PM stays 12, while 12 AM becomes 0.
			if(this.cbAmPm.SelectedIndex == PM_INDEX) {
				if(hour != 12) {
					hour += 12;
				}
			}
			else if(hour == 12) {
				hour = 0;
			}
					
			Int32 minute = 0;
			if(this.tbMinute.Text != null && this.tbMinute.Text.Trim().Length > 0) {
				minute = FormHelper.GetInteger( this.tbMinute.Text );
			}
			// Out-of-range input, such as hour 13 with PM (giving 25) or minute 75, makes this
			// constructor throw ArgumentOutOfRangeException.
			return new DateTime( this.m_dateTime.Year, this.m_dateTime.Month, this.m_dateTime.Day, hour, minute, 0, 0 );
		}
		
		#endregion
		
		#region Properties

		public DateTime DateTime 
		{
			get { 
				return GetDateTimeFromControls();
			}
			// The date part of the assigned value is kept in m_dateTime and reused by every later
			// read.
			set {
				this.m_dateTime = value;
				SetControlsForDateTime(m_dateTime);
			}
		}
		
		#endregion

		#region Designer Generated Code

		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.tbHour = new NumericTextBox();
			this.lblColon = new Label();
			this.tbMinute = new NumericTextBox();
			this.cbAmPm = new ComboBox();
			this.SuspendLayout();
			// 
			// tbHour
			// 
			this.tbHour.Location = new Point(0, 0);
			this.tbHour.MaxLength = 2;
			this.tbHour.Name = "tbHour";
			this.tbHour.Size = new Size(24, 20);
			this.tbHour.TabIndex = 0;
			this.tbHour.Text = "";
			this.tbHour.TextAlign = HorizontalAlignment.Right;
			// 
			// lblColon
			// 
			this.lblColon.Location = new Point(24, 0);
			this.lblColon.Name = "lblColon";
			this.lblColon.Size = new Size(8, 23);
			this.lblColon.TabIndex = 1;
			this.lblColon.Text = ":";
			// 
			// tbMinute
			// 
			this.tbMinute.Location = new Point(32, 0);
			this.tbMinute.MaxLength = 2;
			this.tbMinute.Name = "tbMinute";
			this.tbMinute.Size = new Size(24, 20);
			this.tbMinute.TabIndex = 2;
			this.tbMinute.Text = "";
			// 
			// cbAmPm
			// 
			this.cbAmPm.DropDownStyle = ComboBoxStyle.DropDownList;
			this.cbAmPm.Items.AddRange(new object[] {
														"AM",
														"PM"});
			this.cbAmPm.Location = new Point(56, 0);
			this.cbAmPm.Name = "cbAmPm";
			this.cbAmPm.Size = new Size(48, 21);
			this.cbAmPm.TabIndex = 3;
			// 
			// TimePicker
			// 
			this.Controls.Add(this.cbAmPm);
			this.Controls.Add(this.tbMinute);
			this.Controls.Add(this.lblColon);
			this.Controls.Add(this.tbHour);
			this.Name = "TimePicker";
			this.Size = new Size(104, 24);
			this.ResumeLayout(false);

		}
		#endregion


	}
}
