/*
 * Paints a 20-pixel round button into a bitmap that the picture box displays, and repaints it with
 * a filled centre after a left click inside the circle. Both handlers share the space bitmap and
 * the pn pen. Each new image is drawn with the same two outlines.
 */
using System;

namespace WindowsApplication1
{
	public partial class Form1
	{
		System.Drawing.Bitmap space;
		const int pointx = 0;
		const int pointy = 0;
		const int pictx = 20;
		const int picty = 100;
		const int sze = 20;
		System.Drawing.Pen pn;
		private void Form1_Shown(Object sender, System.EventArgs e)
		{
			// This overrides the designer's 25x25 size, so the bitmap matches the sze-based
			// drawing coordinates.
			this.PictureBox1.Size = new System.Drawing.Size(sze, sze);
			this.PictureBox1.Location = new System.Drawing.Point(pictx, picty);
			space = new System.Drawing.Bitmap(this.PictureBox1.Width, this.PictureBox1.Height);
			System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(space);
			g.FillEllipse(System.Drawing.Brushes.AliceBlue, 0, 0, sze, sze);
			// A width of 19 rather than 20 keeps the 1-pixel outline's right and bottom edges
			// inside the 20-pixel bitmap.
			g.DrawEllipse(pn, 0, 0, 19, 19);
			g.DrawEllipse(pn, 3, 3, 13, 13);
			g.Dispose();
			PictureBox1.Image = space;
		}

		private void PictureBox1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			// Hit test for a circle centred at (10,10) with radius 10. A click at (15,15) gives
			// 25+25=50<100, so it counts. A click at (19,19) gives 162, so it is ignored.
			if (e.Button == System.Windows.Forms.MouseButtons.Left && (Math.Pow(e.X - 10, 2) + Math.Pow(e.Y - 10, 2)) < Math.Pow(10, 2))
			{
				// The old bitmap is disposed only after the box shows the new one, so the box
				// never holds a disposed image.
				var old = space;
				space = new System.Drawing.Bitmap(this.PictureBox1.Width, this.PictureBox1.Height);
				System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(space);
				g.FillEllipse(System.Drawing.Brushes.DarkOrchid, 3, 3, 13, 13);
				g.DrawEllipse(pn, 0, 0, 19, 19);
				g.DrawEllipse(pn, 3, 3, 13, 13);
				g.Dispose();
				PictureBox1.Image = space;
				old.Dispose();
			}
		}

	}
}
