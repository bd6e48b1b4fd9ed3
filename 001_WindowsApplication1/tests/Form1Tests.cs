/*
 * Tests a circle-drawing form in two ways: by running the program's entry point and closing its
 * first form once idle, or by showing a form directly and injecting mouse presses. Center pixel
 * colors show selection, and black pixels near the left edge show the ring.
 */
using System;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace WindowsApplication1
{
	public class Form1Tests
	{
		static Form1 Shown()
		{
			var form = new Form1();
			form.Show();
			Application.DoEvents();
			return form;
		}

		static void Press(PictureBox box, MouseButtons button, int x, int y)
		{
			// OnMouseDown is protected on Control, so reflection raises a one-click press without
			// a real mouse.
			typeof(Control).GetMethod("OnMouseDown", BindingFlags.Instance | BindingFlags.NonPublic)
				.Invoke(box, new object[] { new MouseEventArgs(button, 1, x, y, 0) });
		}

		static int Pixel(Image image, int x, int y)
		{
			return ((Bitmap)image).GetPixel(x, y).ToArgb();
		}

		static void AssertRings(Image picture)
		{
			Assert.Equal(Color.Black.ToArgb(), Pixel(picture, 0, 10));
			Assert.Equal(Color.Black.ToArgb(), Pixel(picture, 3, 10));
		}

		[Fact]
		public void ProgramShowsTheUnselectedCircleThenEndsWhenClosed()
		{
			Form1 form = null;
			Bitmap picture = null;
			EventHandler closeIt = (sender, e) =>
			{
				// The null check makes this idle handler act only once: it copies the image so its
				// pixels stay readable after Close.
				if (form == null && Application.OpenForms.Count > 0)
				{
					form = (Form1)Application.OpenForms[0];
					picture = new Bitmap(form.PictureBox1.Image);
					form.Close();
				}
			};
			Application.Idle += closeIt;
			try
			{
				// This call returns only when the program ends, which the idle handler brings
				// about by closing the form.
				typeof(Form1).Assembly.EntryPoint.Invoke(null, new object[] { new string[0] });
			}
			finally
			{
				Application.Idle -= closeIt;
			}

			Assert.True(form.IsDisposed);
			Assert.Equal("RadioButton1", form.RadioButton1.Text);
			Assert.Equal("RadioButton2", form.RadioButton2.Text);
			Assert.Equal(new Rectangle(20, 100, 20, 20), form.PictureBox1.Bounds);
			Assert.Equal(Color.AliceBlue.ToArgb(), Pixel(picture, 10, 10));
			AssertRings(picture);
		}

		[Fact]
		public void LeftPressInsideTheCircleSelectsIt()
		{
			using (var form = Shown())
			{
				Press(form.PictureBox1, MouseButtons.Left, 10, 10);
				var picture = form.PictureBox1.Image;
				Assert.Equal(Color.DarkOrchid.ToArgb(), Pixel(picture, 10, 10));
				AssertRings(picture);
			}
		}

		[Fact]
		public void RightPressOrLeftPressOutsideTheCircleLeavesThePicture()
		{
			using (var form = Shown())
			{
				var before = form.PictureBox1.Image;
				Press(form.PictureBox1, MouseButtons.Right, 10, 10);
				Press(form.PictureBox1, MouseButtons.Left, 1, 1);
				// Assert.Same shows that neither press replaced the image, since (1,1) lies
				// outside the circle.
				Assert.Same(before, form.PictureBox1.Image);
				Assert.Equal(Color.AliceBlue.ToArgb(), Pixel(before, 10, 10));
			}
		}
	}
}
