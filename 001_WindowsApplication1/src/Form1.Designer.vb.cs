/*
 * Draws the form's picture box and two radio buttons, and wires the picture box's click handling.
 * The constructor hooks Shown and creates the shared black 1-pixel pen before InitializeComponent
 * builds and places the controls. InitializeComponent assigns PictureBox1 through its property,
 * and that setter is what attaches PictureBox1_MouseDown. Size and location set here for the
 * picture box are replaced when the form is first shown.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;

using Microsoft.VisualBasic.CompilerServices;

namespace WindowsApplication1
{
	[DesignerGenerated()]
	public partial class Form1 : System.Windows.Forms.Form
	{
		private System.ComponentModel.IContainer components;
		[AccessedThroughProperty("PictureBox1")]
		private System.Windows.Forms.PictureBox _PictureBox1;

		[AccessedThroughProperty("RadioButton1")]
		private System.Windows.Forms.RadioButton _RadioButton1;

		[AccessedThroughProperty("RadioButton2")]
		private System.Windows.Forms.RadioButton _RadioButton2;
		/// <summary>
		/// The pen is created here because both the Shown handler and the mouse handler draw with
		/// pn.
		/// </summary>
		public Form1()
		{
			Shown += new System.EventHandler(Form1_Shown);
			this.pn = new System.Drawing.Pen(System.Drawing.Brushes.Black, 1f);
			InitializeComponent();
		}
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				// The container is disposed only on an explicit Dispose call, and only when one
				// was assigned.
				if (disposing && this.components != null)
				{
					this.components.Dispose();
				}
			}
			finally
			{
				// Kept in finally so the base form is released even if disposing the container
				// throws.
				base.Dispose(disposing);
			}
		}

		//Windows フォーム デザイナで必要です。
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			this.PictureBox1 = new System.Windows.Forms.PictureBox();
			this.RadioButton1 = new System.Windows.Forms.RadioButton();
			this.RadioButton2 = new System.Windows.Forms.RadioButton();
			((System.ComponentModel.ISupportInitialize)this.PictureBox1).BeginInit();
			SuspendLayout();
			//
			//PictureBox1
			//
			this.PictureBox1.BackColor = System.Drawing.Color.White;
			this.PictureBox1.Location = new System.Drawing.Point(29, 100);
			this.PictureBox1.Name = "PictureBox1";
			this.PictureBox1.Size = new System.Drawing.Size(25, 25);
			this.PictureBox1.TabIndex = 0;
			this.PictureBox1.TabStop = false;
			//
			//RadioButton1
			//
			this.RadioButton1.AutoSize = true;
			this.RadioButton1.Font = new System.Drawing.Font("MS UI Gothic", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)128);
			this.RadioButton1.Location = new System.Drawing.Point(29, 53);
			this.RadioButton1.Name = "RadioButton1";
			this.RadioButton1.Size = new System.Drawing.Size(174, 28);
			this.RadioButton1.TabIndex = 1;
			this.RadioButton1.TabStop = true;
			this.RadioButton1.Text = "RadioButton1";
			this.RadioButton1.UseVisualStyleBackColor = true;
			//
			//RadioButton2
			//
			this.RadioButton2.AutoSize = true;
			this.RadioButton2.Font = new System.Drawing.Font("MS UI Gothic", 18f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, (byte)128);
			this.RadioButton2.Location = new System.Drawing.Point(29, 19);
			this.RadioButton2.Name = "RadioButton2";
			this.RadioButton2.Size = new System.Drawing.Size(174, 28);
			this.RadioButton2.TabIndex = 2;
			this.RadioButton2.TabStop = true;
			this.RadioButton2.Text = "RadioButton2";
			this.RadioButton2.UseVisualStyleBackColor = true;
			//
			//Form1
			//
			this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 12f);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(284, 153);
			this.Controls.Add(this.RadioButton2);
			this.Controls.Add(this.RadioButton1);
			this.Controls.Add(this.PictureBox1);
			this.Name = "Form1";
			this.Text = "Form1";
			((System.ComponentModel.ISupportInitialize)this.PictureBox1).EndInit();
			ResumeLayout(false);
			PerformLayout();

		}
		internal virtual System.Windows.Forms.PictureBox PictureBox1
		{
			[DebuggerNonUserCode()]
			get
			{
				return _PictureBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set
			{
				// A new delegate is built on each set, but -= still detaches the earlier one,
				// because delegates compare equal by target and method.
				System.Windows.Forms.MouseEventHandler value1 = new System.Windows.Forms.MouseEventHandler(PictureBox1_MouseDown);
				if (_PictureBox1 != null)
				{
					_PictureBox1.MouseDown -= value1;
				}
				// Any previous box is unhooked first, so it can no longer raise MouseDown into
				// this form.
				_PictureBox1 = value;
				if (_PictureBox1 != null)
				{
					_PictureBox1.MouseDown += value1;
				}
			}
		}

		internal virtual System.Windows.Forms.RadioButton RadioButton1
		{
			[DebuggerNonUserCode()]
			get
			{
				return _RadioButton1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set
			{
				_RadioButton1 = value;
			}
		}

		internal virtual System.Windows.Forms.RadioButton RadioButton2
		{
			[DebuggerNonUserCode()]
			get
			{
				return _RadioButton2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set
			{
				_RadioButton2 = value;
			}
		}

	}
}
