/*
 * Dialog for editing the text block in ClassPub.Progetto.BloccoTesto: Load copies its text and
 * height into the controls, OK writes them back, Cancel leaves it unchanged.
 */
using C1.Win.C1Input;
using C1.Win.C1Ribbon;
using C1.Win.C1Themes;
using Dormeto.Translation;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace EasyRefract
{
	public class FormTesto : C1RibbonForm
	{
		private IContainer components;

		private Panel panel1;

		private NumericUpDown numericUpDownHtesto;

		private Label label1;

		private Panel panel2;

		private C1.Win.C1Input.C1Button c1Button1;

		private C1.Win.C1Input.C1TextBox c1TextBox1;

		private C1.Win.C1Input.C1Button c1Button2;

		private C1ThemeController c1ThemeController1;

		public FormTesto()
		{
			this.InitializeComponent();
		}

		/// <summary>
		/// Setting DialogResult closes a form shown with ShowDialog, and the caller gets OK.
		/// </summary>
		private void c1Button1_Click(object sender, EventArgs e)
		{
			ClassPub.Progetto.BloccoTesto.Testo = this.c1TextBox1.Text;
			ClassPub.Progetto.BloccoTesto.HTesto = (double)this.numericUpDownHtesto.Value;
			base.DialogResult = System.Windows.Forms.DialogResult.OK;
		}

		private void c1Button2_Click(object sender, EventArgs e)
		{
			base.DialogResult = System.Windows.Forms.DialogResult.Cancel;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void FormTesto_Load(object sender, EventArgs e)
		{
			ClassTranslate.Translate().translateForm(this);
			this.c1TextBox1.Text = ClassPub.Progetto.BloccoTesto.Testo;
			// The double is converted to decimal. A height outside the control's Minimum–Maximum
			// range makes this assignment throw during Load.
			this.numericUpDownHtesto.Value = (decimal)ClassPub.Progetto.BloccoTesto.HTesto;
		}

		/// <summary>
		/// The height control steps by 0.1 (scale 1 in the decimal bits) and starts at 1 until Load
		/// overwrites it.
		/// </summary>
		private void InitializeComponent()
		{
			this.panel1 = new Panel();
			this.numericUpDownHtesto = new NumericUpDown();
			this.label1 = new Label();
			this.panel2 = new Panel();
			this.c1Button2 = new C1.Win.C1Input.C1Button();
			this.c1Button1 = new C1.Win.C1Input.C1Button();
			this.c1TextBox1 = new C1.Win.C1Input.C1TextBox();
			this.c1ThemeController1 = new C1ThemeController();
			this.panel1.SuspendLayout();
			((ISupportInitialize)this.numericUpDownHtesto).BeginInit();
			this.panel2.SuspendLayout();
			((ISupportInitialize)this.c1TextBox1).BeginInit();
			((ISupportInitialize)this.c1ThemeController1).BeginInit();
			base.SuspendLayout();
			this.panel1.BackColor = Color.FromArgb(241, 241, 241);
			this.panel1.Controls.Add(this.numericUpDownHtesto);
			this.panel1.Controls.Add(this.label1);
			this.panel1.Dock = DockStyle.Top;
			this.panel1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
			this.panel1.ForeColor = Color.FromArgb(68, 68, 68);
			this.panel1.Location = new System.Drawing.Point(0, 0);
			this.panel1.Name = "panel1";
			this.panel1.Size = new System.Drawing.Size(284, 35);
			this.panel1.TabIndex = 0;
			this.c1ThemeController1.SetTheme(this.panel1, "(default)");
			this.numericUpDownHtesto.BackColor = Color.White;
			this.numericUpDownHtesto.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
			this.numericUpDownHtesto.ForeColor = Color.FromArgb(68, 68, 68);
			this.numericUpDownHtesto.Increment = new decimal(new int[] { 1, 0, 0, 65536 });
			this.numericUpDownHtesto.Location = new System.Drawing.Point(88, 7);
			this.numericUpDownHtesto.Name = "numericUpDownHtesto";
			this.numericUpDownHtesto.Size = new System.Drawing.Size(57, 20);
			this.numericUpDownHtesto.TabIndex = 1;
			this.numericUpDownHtesto.TextAlign = HorizontalAlignment.Right;
			this.c1ThemeController1.SetTheme(this.numericUpDownHtesto, "(default)");
			this.numericUpDownHtesto.Value = new decimal(new int[] { 1, 0, 0, 0 });
			this.label1.AutoSize = true;
			this.label1.BackColor = Color.FromArgb(241, 241, 241);
			this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
			this.label1.ForeColor = Color.FromArgb(68, 68, 68);
			this.label1.Location = new System.Drawing.Point(12, 9);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(67, 13);
			this.label1.TabIndex = 0;
			this.label1.Tag = "385";
			this.label1.Text = "Altezza testo";
			this.c1ThemeController1.SetTheme(this.label1, "(default)");
			this.panel2.BackColor = Color.FromArgb(241, 241, 241);
			this.panel2.Controls.Add(this.c1Button2);
			this.panel2.Controls.Add(this.c1Button1);
			this.panel2.Dock = DockStyle.Bottom;
			this.panel2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
			this.panel2.ForeColor = Color.FromArgb(68, 68, 68);
			this.panel2.Location = new System.Drawing.Point(0, 220);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(284, 42);
			this.panel2.TabIndex = 2;
			this.c1ThemeController1.SetTheme(this.panel2, "(default)");
			this.c1Button2.Location = new System.Drawing.Point(197, 12);
			this.c1Button2.Name = "c1Button2";
			this.c1Button2.Size = new System.Drawing.Size(75, 23);
			this.c1Button2.TabIndex = 1;
			this.c1Button2.Tag = "1401";
			this.c1Button2.Text = "Annulla";
			this.c1ThemeController1.SetTheme(this.c1Button2, "(default)");
			this.c1Button2.UseVisualStyleBackColor = true;
			this.c1Button2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
			this.c1Button2.Click += new EventHandler(this.c1Button2_Click);
			this.c1Button1.Location = new System.Drawing.Point(116, 12);
			this.c1Button1.Name = "c1Button1";
			this.c1Button1.Size = new System.Drawing.Size(75, 23);
			this.c1Button1.TabIndex = 0;
			this.c1Button1.Tag = "1400";
			this.c1Button1.Text = "OK";
			this.c1ThemeController1.SetTheme(this.c1Button1, "(default)");
			this.c1Button1.UseVisualStyleBackColor = true;
			this.c1Button1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
			this.c1Button1.Click += new EventHandler(this.c1Button1_Click);
			this.c1TextBox1.BorderStyle = BorderStyle.FixedSingle;
			this.c1TextBox1.Dock = DockStyle.Fill;
			this.c1TextBox1.Location = new System.Drawing.Point(0, 35);
			this.c1TextBox1.Multiline = true;
			this.c1TextBox1.Name = "c1TextBox1";
			this.c1TextBox1.Size = new System.Drawing.Size(284, 185);
			this.c1TextBox1.TabIndex = 3;
			this.c1TextBox1.Tag = null;
			this.c1ThemeController1.SetTheme(this.c1TextBox1, "(default)");
			this.c1TextBox1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
			base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new System.Drawing.Size(284, 262);
			base.Controls.Add(this.c1TextBox1);
			base.Controls.Add(this.panel2);
			base.Controls.Add(this.panel1);
			this.Font = new System.Drawing.Font("Tahoma", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
			base.FormBorderStyle = FormBorderStyle.FixedToolWindow;
			base.MaximizeBox = false;
			base.MinimizeBox = false;
			base.Name = "FormTesto";
			this.c1ThemeController1.SetTheme(this, "(default)");
			base.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Custom;
			base.Load += new EventHandler(this.FormTesto_Load);
			this.panel1.ResumeLayout(false);
			this.panel1.PerformLayout();
			((ISupportInitialize)this.numericUpDownHtesto).EndInit();
			this.panel2.ResumeLayout(false);
			((ISupportInitialize)this.c1TextBox1).EndInit();
			((ISupportInitialize)this.c1ThemeController1).EndInit();
			base.ResumeLayout(false);
		}
	}
}
