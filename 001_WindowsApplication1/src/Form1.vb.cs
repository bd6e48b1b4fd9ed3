using System;
using System.Runtime.CompilerServices;

using Microsoft.VisualBasic.CompilerServices;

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
			this.PictureBox1.Size = new System.Drawing.Size(20, 20);
			this.PictureBox1.Location = new System.Drawing.Point(20, picty);
			space = new System.Drawing.Bitmap(this.PictureBox1.Width, this.PictureBox1.Height);
			System.Drawing.Graphics g = System.Drawing.Graphics.FromImage(space);
			g.FillEllipse(System.Drawing.Brushes.AliceBlue, 0, 0, 20, 20);
			g.DrawEllipse(pn, 0, 0, 19, 19);
			g.DrawEllipse(pn, 3, 3, 13, 13);
			g.Dispose();
			PictureBox1.Image = space;
		}

		private void PictureBox1_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			var c = space.GetPixel(e.X, e.Y);
			if (e.Button == System.Windows.Forms.MouseButtons.Left && (Math.Pow(e.X - 10, 2) + Math.Pow(e.Y - 10, 2)) < Math.Pow(10, 2))
			{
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
