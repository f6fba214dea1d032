using System;
using System.Drawing;
using System.Windows.Forms;

namespace IxlaZo.Grid
{
	/// <summary>
	/// DataGrid column that displays Images instead of text.  Assumes that the data
	/// field is a column of type byte[]<br />
	/// 
	/// Image Loading Problems<br />
	/// -The database field must be a field that supports byte arrays (usually a BLOB field)<br />
	/// 
	/// For MS SQL ADO.NET providers this meant that with the SQL/Windows Auth provider 
	/// images were easier to get right, but with the SQL/Mixed Mode Auth provider
	/// I couldn't for the life of me figure out how to get images to load correctly.
	/// I figured out a hack to do it, but you'll have to use slightly different loading
	/// code if you change the authentication mode of SQL Server.<br />
	/// 
	/// If you find yourself at the point where images are failing to load make sure
	/// you check/modify the ImageOffset property of the column, it provides an offset
	/// from the start of the data stream to start loading the image from.<br />
	/// 
	/// For MS Access databases the same procedure applies, if you find red 'x' marks 
	/// appearing throughout your image load up the ImageOffset until it shows up.<br />
	/// 
	/// In these situations it is usually a matter of data corruption - either
	/// your SQL/Access database holds data in the wrong format OR it corrupts the
	/// image data when setting it.  This becomes a real big problem if you need to
	/// use 2 versions of SQL Server, one using SQL auth, the other using Windows Auth
	/// since you can't use the same paradigm for setting/getting data for both modes.
	/// </summary>
	public class DataGridImageColumn : DataGridValidatedTextBoxColumn
	{
        /// <summary>
        /// Stretch fills the cell. Original draws at the image's own pixel size from the cell's
        /// top-left corner. SpecifiedSize draws an ImageWidth by ImageHeight thumbnail.
        /// </summary>
        public enum ImageSizeType
		{
			Stretch = 0,
			Original = 1,
			SpecifiedSize = 2
		}

        private ImageSizeType _sizeType = ImageSizeType.SpecifiedSize;
		/// <summary>
		/// The number of leading bytes to skip before the image data. For example, a 500-byte value
		/// with an offset of 10 gives a 490-byte stream starting at index 10. An offset larger than
		/// the array makes the stream constructor throw, and that is caught in Paint.
		/// </summary>
		private int _imageOffset = 0;
		private int _imageWidth = 64;
		private int _imageHeight = 64;
		/// <summary>
		/// Paint runs repeatedly, so the error dialog is shown at most once per column instance.
		/// Later failures are silent.
		/// </summary>
		private bool showedPaintError = false;
		
		public DataGridImageColumn()
		{
		}

		protected override void Paint(System.Drawing.Graphics g, System.Drawing.Rectangle bounds, CurrencyManager source, int rowNum, System.Drawing.Brush backBrush, System.Drawing.Brush foreBrush, bool alignToRight)
		{
			DataGrid dataGrid = DataGridTableStyle.DataGrid;

			Color c = ValidatedColumnStyleHelper.GetBackgroundColor(this, rowNum, MappingName);
			
			if (c != Color.Empty)
			{
				backBrush = new SolidBrush(c);
			}
			// The background is filled for every row, including rows whose value is null.
			g.FillRectangle(backBrush, bounds);

			object obj = GetColumnValueAtRow(source, rowNum);
			if (obj != null)
			{
                try
                {
                    // Requires a byte[]. Any other type, or data that is not an image, ends in the
                    // catch below.
                    byte[] arrbyte = (byte[])obj;
                    using (Image img = Image.FromStream(new System.IO.MemoryStream(arrbyte, _imageOffset, arrbyte.Length - _imageOffset)))
                    {
                        if (_sizeType == ImageSizeType.Stretch)
                        {
                            g.DrawImage(img, bounds);
                        }
                        else if (_sizeType == ImageSizeType.Original)
                        {
                            g.DrawImageUnscaled(img, bounds);
                        }
                        else if (_sizeType == ImageSizeType.SpecifiedSize)
                        {
                            // The thumbnail ignores the aspect ratio and is drawn at a fixed size from
                            // the cell's corner, independent of the cell bounds.
                            using (Image newImage = img.GetThumbnailImage(_imageWidth, _imageHeight, null, new System.IntPtr()))
                            {
                                g.DrawImage(newImage, bounds.X, bounds.Y, _imageWidth, _imageHeight);
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    if (!showedPaintError)
                    {
                        IxlaZo.Exceptions.ExceptionDialogBox.ShowExceptionDialog(ex, "Error Painting Image Column");
                        showedPaintError = true;
                    }
                }
			}
		}

		public ImageSizeType SizeType
		{
			get { return _sizeType; }
			set { _sizeType = value; }
		}

        public int ImageOffset
		{
			get { return _imageOffset; }
			set { _imageOffset = value; }
		}

		public int ImageWidth
		{
			get { return _imageWidth; }
			set { _imageWidth = value; }
		}

		public int ImageHeight
		{
			get { return _imageHeight; }
			set { _imageHeight = value; }
		}

	}
}
