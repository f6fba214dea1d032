/*
 * User control that shows an image held as a byte array, lets the user pick a new image file, and
 * lets them mark the image for removal. Bytes arrive either through RawImageBytes or from a typed
 * or browsed path, whose whole file is read into rawBytes. In both cases LoadRawBytesInPictureBox
 * decodes them, skipping the first ImageOffset bytes, into the scrolling picture box. The Remove
 * check box hides the image and makes RawImageBytes return null, but it keeps rawBytes so that
 * unchecking shows the image again.
 */
using System;
using System.Drawing;
using System.Data;
using System.IO;
using System.Windows.Forms;
using IxlaZo.Exceptions;

namespace IxlaZo.Windows	{
	/// <summary>
	/// Summary description for EditablePictureBox.
	/// </summary>
	public class EditablePictureBox : System.Windows.Forms.UserControl	{
		private System.Windows.Forms.TextBox tbNewFilePath;
		private System.Windows.Forms.Button btnNewFilePath;
		private System.Windows.Forms.CheckBox cbRemove;
		private System.Windows.Forms.Panel pnlPictureBox;
		private System.Windows.Forms.PictureBox pictureBox;

		//the raw bytes for the image we will display
		private byte[] rawBytes = null;
		//the offset for when we pull in the raw bytes for the image we will display
		private int imageOffset = 0;

		/// <summary> 
		/// Required designer variable.
		/// </summary>
		private System.ComponentModel.Container components = null;

		public EditablePictureBox()
		{
			// This call is required by the Windows.Forms Designer.
			InitializeComponent();
		}

		#region formmgmt: overriden methods
		/// <summary> 
		/// Clean up any resources being used.
		/// </summary>
		protected override void Dispose( bool disposing )	{
			if( disposing ) {
				if(components != null)	{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		#endregion

		#region designer code
		/// <summary> 
		/// Required method for Designer support - do not modify 
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent() {
			this.tbNewFilePath = new System.Windows.Forms.TextBox();
			this.btnNewFilePath = new System.Windows.Forms.Button();
			this.cbRemove = new System.Windows.Forms.CheckBox();
			this.pnlPictureBox = new System.Windows.Forms.Panel();
			this.pictureBox = new System.Windows.Forms.PictureBox();
			this.pnlPictureBox.SuspendLayout();
			this.SuspendLayout();
			// 
			// tbNewFilePath
			// 
			this.tbNewFilePath.Anchor = ((System.Windows.Forms.AnchorStyles)(((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left) | System.Windows.Forms.AnchorStyles.Right)));
			this.tbNewFilePath.Location = new System.Drawing.Point(0, 112);
			this.tbNewFilePath.Name = "tbNewFilePath";
			this.tbNewFilePath.Size = new System.Drawing.Size(96, 20);
			this.tbNewFilePath.TabIndex = 1;
			this.tbNewFilePath.Text = "";
			this.tbNewFilePath.TextChanged += new System.EventHandler(this.tbNewFilePath_TextChanged);
			// 
			// btnNewFilePath
			// 
			this.btnNewFilePath.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
			this.btnNewFilePath.Location = new System.Drawing.Point(96, 112);
			this.btnNewFilePath.Name = "btnNewFilePath";
			this.btnNewFilePath.Size = new System.Drawing.Size(32, 23);
			this.btnNewFilePath.TabIndex = 2;
			this.btnNewFilePath.Text = "...";
			this.btnNewFilePath.Click += new System.EventHandler(this.btnNewFilePath_Click);
			// 
			// cbRemove
			// 
			this.cbRemove.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
			this.cbRemove.Location = new System.Drawing.Point(144, 112);
			this.cbRemove.Name = "cbRemove";
			this.cbRemove.Size = new System.Drawing.Size(72, 24);
			this.cbRemove.TabIndex = 3;
			this.cbRemove.Text = "Remove";
			this.cbRemove.CheckedChanged += new System.EventHandler(this.cbRemove_CheckedChanged);
			// 
			// pnlPictureBox
			// 
			this.pnlPictureBox.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
				| System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.pnlPictureBox.AutoScroll = true;
			this.pnlPictureBox.Controls.Add(this.pictureBox);
			this.pnlPictureBox.Location = new System.Drawing.Point(0, 0);
			this.pnlPictureBox.Name = "pnlPictureBox";
			this.pnlPictureBox.Size = new System.Drawing.Size(216, 104);
			this.pnlPictureBox.TabIndex = 4;
			// 
			// pictureBox
			// 
			this.pictureBox.Anchor = ((System.Windows.Forms.AnchorStyles)((((System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom) 
				| System.Windows.Forms.AnchorStyles.Left) 
				| System.Windows.Forms.AnchorStyles.Right)));
			this.pictureBox.Location = new System.Drawing.Point(0, 0);
			this.pictureBox.Name = "pictureBox";
			this.pictureBox.Size = new System.Drawing.Size(216, 104);
			this.pictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
			this.pictureBox.TabIndex = 0;
			this.pictureBox.TabStop = false;
			// 
			// EditablePictureBox
			// 
			this.Controls.Add(this.pnlPictureBox);
			this.Controls.Add(this.cbRemove);
			this.Controls.Add(this.btnNewFilePath);
			this.Controls.Add(this.tbNewFilePath);
			this.Name = "EditablePictureBox";
			this.Size = new System.Drawing.Size(216, 136);
			this.pnlPictureBox.ResumeLayout(false);
			this.ResumeLayout(false);

		}
		#endregion

		#region Event Handlers (private)
		/// <summary>
		/// Seeds the dialog with the current path. A chosen file is written back to the text box,
		/// and its TextChanged handler then loads it.
		/// </summary>
		private void btnNewFilePath_Click(object sender, System.EventArgs e) {
			try {
				OpenFileDialog dialog = new OpenFileDialog();
				if(tbNewFilePath.Text != null)	{
					dialog.FileName = tbNewFilePath.Text;
				}
				if(dialog.ShowDialog(this) == DialogResult.OK)	{
					tbNewFilePath.Text = dialog.FileName;
				}
			} catch(Exception ex)	{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Error Searching for Image");
			}
		}

		/// <summary>
		/// Runs on every keystroke as well as after browsing. A partial path that names no existing
		/// file is ignored, and the previous image stays shown.
		/// </summary>
		private void tbNewFilePath_TextChanged(object sender, System.EventArgs e) {
			try {
				string path = FormHelper.GetString(tbNewFilePath.Text);
				if(path != null && File.Exists(path))	{
					FileStream stream = null;
					BinaryReader reader = null;
					//get the bits of the new image and display it
					try	{
						FileInfo file = new FileInfo(path);
						stream = new FileStream(path, FileMode.Open, FileAccess.Read);
						reader = new BinaryReader(stream);
						// Reads the whole file in one call, sized from FileInfo.Length. The reader
						// and the stream are closed in finally, before decoding starts.
						rawBytes = reader.ReadBytes((int)file.Length);
					} finally {
						if(reader != null)	{
							reader.Close();
						}
						if(stream != null)	{
							stream.Close();
						}
					}
					// Decoding errors, such as a file that is not an image, reach the outer catch
					// and show an error dialog. By then rawBytes already holds the new file's
					// bytes.
					LoadRawBytesInPictureBox();
				}
			} catch(Exception ex)	{
				ExceptionDialogBox.ShowExceptionDialog(ex, "Error Loading Image");
			}

		}
		
		private void LoadRawBytesInPictureBox()	{
			// Null bytes leave the current picture in place, so assigning null to RawImageBytes
			// does not clear the display.
			if(rawBytes == null)	return;

			pictureBox.Image = GetImageFromBytes(rawBytes);
			pnlPictureBox.Invalidate();
		}
		#endregion

		#region Getters & Setters (public)
		/// <summary>
		/// Number of leading bytes skipped before decoding. Set it before assigning RawImageBytes,
		/// because the setter decodes at once.
		/// </summary>
		public int ImageOffset	{
			get { return imageOffset; }
			set { imageOffset = value; }
		}
		
		public byte[] RawImageBytes	{
			get {
				// When Remove is checked the caller gets null, while rawBytes is kept so the image
				// can be shown again if the box is unchecked.
				if(cbRemove.Checked)	{
					return null;
				} else {
					return rawBytes;
				}
			}
			set {
				rawBytes = value;
				LoadRawBytesInPictureBox();
			}
		}
		#endregion

		private Image GetImageFromBytes(byte[] bytes)	{
			// Example: 500 bytes with offset 20 give a stream over indexes 20 to 499, which is 480
			// bytes. An offset larger than the array makes the count negative, and the
			// MemoryStream constructor throws.
			return Image.FromStream(new MemoryStream(bytes, imageOffset,(bytes.Length - imageOffset)));
		}

		/// <summary>
		/// Unchecking decodes rawBytes again instead of keeping the old Image, so the result uses
		/// the current ImageOffset.
		/// </summary>
		private void cbRemove_CheckedChanged(object sender, System.EventArgs e) {
			try {
				if (cbRemove.Checked) {
					pictureBox.Image=null;
				} else {
					if (rawBytes!=null) {
						LoadRawBytesInPictureBox();
					}
				}
			} catch (Exception exc)	{
				ExceptionDialogBox.ShowExceptionDialog(exc, "Error Removing Image");
			}
		}

	}
}
