using System.ComponentModel;
using System.Windows.Forms;
using Dormeto.xDirectCad;
using System.Drawing;
using System.Drawing.Drawing2D;

namespace EasyRefract
{
	public class UserControl1 : UserControl
	{
	    public Canvas axVDPro1;
		private IContainer components = null;
        public UserControl1()
		{
			InitializeComponent();
		}
		private void axVDPro1_Load(object sender, System.EventArgs e)
		{
            this.axVDPro1.ActiveDocument.ForeColor = Color.Black;
        }
		protected override void Dispose(bool disposing)
		{
			if (disposing && (components != null))
			{
				components.Dispose();
			}
			base.Dispose(disposing);
		}
		private void InitializeComponent()
		{
            this.axVDPro1 = new Canvas();
            this.SuspendLayout();
            this.axVDPro1.AllowMouseFunct = true;
            this.axVDPro1.AngleDistance = "D=0.00 ang=0.00";
            this.axVDPro1.BackColor = Color.White;
            this.axVDPro1.Cursor = Cursors.Cross;
            this.axVDPro1.Dock = DockStyle.Fill;
            this.axVDPro1.DrawColor = Color.Black;
            this.axVDPro1.DrawSmoothingMode = SmoothingMode.HighSpeed;
            this.axVDPro1.DrawStyle = 0;
            this.axVDPro1.ForeColor = Color.Black;
            this.axVDPro1.GuideLines = false;
            this.axVDPro1.License = "LICENSE-KEY-PLACEHOLDER";
            this.axVDPro1.Location = new System.Drawing.Point(0, 0);
            this.axVDPro1.Name = "axVDPro1";
            this.axVDPro1.Size = new System.Drawing.Size(408, 392);
            this.axVDPro1.TabIndex = 0;
            this.axVDPro1.Trial = false;
            this.axVDPro1.ZoomRWindow = false;
            this.axVDPro1.Load += new System.EventHandler(this.axVDPro1_Load);
            base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
            base.AutoScaleMode = AutoScaleMode.Font;
            base.Controls.Add(this.axVDPro1);
            base.Name = "UserControl1";
            base.Size = new System.Drawing.Size(408, 392);
            this.ResumeLayout(false);
        }
	}
}
