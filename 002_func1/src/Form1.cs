/*
 * Opens a window whose paint handler draws a rosette of circles of radius 60, centered on points
 * 30 degrees apart around (150,150).
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace func1
{
	public partial class Form1 : System.Windows.Forms.Form
	{
		public static void Main()
		{
			Application.Run(new Form1());
		}
		public Form1()
		{
            Paint += new PaintEventHandler(Form1_Paint);
            Load += new EventHandler(Form1_Load);
			InitializeComponent();
		}
		private System.ComponentModel.IContainer components = null;
		protected override void Dispose(bool disposing)
		{
			if (disposing)
                if (components != null)
                    components.Dispose();
			base.Dispose(disposing);
		}
        private void InitializeComponent()
        {
            this.AutoScaleBaseSize = new System.Drawing.Size(5, 12);
            this.ClientSize = new System.Drawing.Size(292, 273);
            this.Name = "Form1";
            this.Text = "Form1";
        }
		private void Form1_Load(object sender, System.EventArgs e)
		{
		}
		
        private void Form1_Paint(object sender, PaintEventArgs e)
        {
            // Runs 13 times, and the 360-degree pass lands on the same center as 0 degrees.
            for (int i = 0; i <= 360; i += 30) {
                int cx = (int)Math.Round(150 + 60 * Math.Cos(i * 3.14159 / 180));
                // Subtracts because screen y grows downward, so at 90 degrees the center is (150,
                // 90).
                int cy = (int)Math.Round(150 - 60 * Math.Sin(i * 3.14159 / 180));
                // The circle radius equals the ring radius, so every circle passes through
                // (150,150).
                e.Graphics.DrawEllipse(Pens.Black, cx - 60, cy - 60, 120, 120);
            }
        }
	}
}
