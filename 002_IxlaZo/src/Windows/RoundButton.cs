/*
 * Button that paints itself. Each paint clears to BackColor, stretches one background image over
 * the whole control, then draws Image centred and Text on top. Mouse handlers keep two flags that
 * choose the background: the pressed image first, then the hover image, then BackgroundImage.
 * Hover and leave invalidate the control so the change shows at once.
 */
using System;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Windows.Forms;

namespace IxlaZo.Windows {

	public class RoundButton : Button {

		private Pen _pen;
		private Brush _brush;
		private Brush _brushInside;
		private Color _color = Color.Red;
		private bool mouseDown = false;
		private bool mouseOver = false;
		private Image mouseDownBackgroundImage = null;
		private Image mouseOverBackgroundImage = null;

		public RoundButton() {
			_pen = new Pen(_color);
			_brush = new SolidBrush(Color.Red);
			_brushInside = new SolidBrush(_color);
		}
	
		protected override void OnMouseDown(MouseEventArgs e) {
			mouseDown = true;
			base.OnMouseDown(e);
		}

		protected override void OnMouseUp(MouseEventArgs e) {
			mouseDown = false;
			// Releasing the button also clears the hover flag, so after a click the plain
			// background shows until the next hover event.
			mouseOver = false;
			base.OnMouseUp(e);
		}

		protected override void OnClick(EventArgs e) {
			mouseDown = false;
			base.OnClick(e);
		}

		/// <summary>
		/// Hover is raised only after the pointer rests on the control for a moment, so the hover
		/// image appears after that pause rather than on entry.
		/// </summary>
		protected override void OnMouseHover(EventArgs e) {
			base.OnMouseHover(e);
			mouseOver = true;
			this.Invalidate();
		}

		protected override void OnMouseLeave(EventArgs e) {
			base.OnMouseLeave(e);
			mouseOver = false;
			this.Invalidate();
		}

		protected override void OnPaint(PaintEventArgs pe) {
			Graphics g = pe.Graphics;
			Size r = new Size(this.Width, this.Height);

			// this is to ensure it erases when toggling
			g.FillRectangle(new SolidBrush(this.BackColor), 0, 0, this.Width, this.Height);

			// what image to use
			Image i = null;
			if (mouseDown && mouseDownBackgroundImage != null) {
				i = mouseDownBackgroundImage;
			} else if (mouseOver && mouseOverBackgroundImage != null) {
				i = mouseOverBackgroundImage;
			} else {
				i = this.BackgroundImage;
			}

			// draw the background image
			if (i != null) {
				// Bitmap(image, width, height) scales the image to the control's size, and the
				// using block disposes the scaled copy after each paint.
				using (Bitmap b = new Bitmap(i, this.Width, this.Height)) {
					g.DrawImage(b, 0, 0);
				}
			}

			// perform the other drawings
			DrawImage(g);
			DrawText(g);
		}

		private void DrawImage(Graphics g) {
			int offsetX = 0;
			int offsetY = 0;
			// While pressed, the image shifts 2 pixels left and 2 pixels down. For example, a
			// control 100 wide with an image 40 wide gives x = 30, or x = 28 while pressed.
			if (mouseDown) {
				offsetX = -2;
				offsetY = 2;
			}

			if (this.Image != null) {
				Rectangle r = new Rectangle(
					new Point((this.Width - this.Image.Width)/2 + offsetX , (this.Height - this.Image.Height)/2 + offsetY), 
					new Size(this.Image.Width, this.Image.Height));
				g.DrawImage(this.Image, r);
			}
		}

		private void DrawText(Graphics g) {
			SizeF s = g.MeasureString(this.Text, this.Font);

			float x;
			float y;

			// MiddleCenter centres the text both ways. Every other alignment centres it
			// horizontally and places it against the bottom edge. For example, with a height of 30
			// and text 14 high, y is 8 for MiddleCenter and 16 otherwise.
			if (this.TextAlign == ContentAlignment.MiddleCenter) {
				x = (float)((this.Width - s.Width) / 2.0);
				y = (float)((this.Height - s.Height) / 2.0);

			} else if (this.TextAlign == ContentAlignment.BottomCenter) {
				x = (float)((this.Width - s.Width) / 2.0);
				y = (float)(this.Height - s.Height);

			} else {
				x = (float)((this.Width - s.Width) / 2.0);
				y = (float)(this.Height - s.Height);
			}

			g.DrawString(this.Text, this.Font, new SolidBrush(this.ForeColor), x, y);
		}
	
		public Image MouseDownBackgroundImage {
			get {
				return mouseDownBackgroundImage;
			}
			set {
				mouseDownBackgroundImage = value;
			}
		}

		public Image MouseOverBackgroundImage {
			get {
				return mouseOverBackgroundImage;
			}
			set {
				mouseOverBackgroundImage = value;
			}
		}
	}
}
