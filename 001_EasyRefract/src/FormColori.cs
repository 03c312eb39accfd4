/*
 * Lets the user view and edit the drawing colours held by the ClassOpzioniDisegno singleton. On
 * load it fills a 41-row grid. Row 0 is the header, rows 1 to 8 hold fixed entries, and rows 9 to
 * 40 hold the 32 ColoriBattute entries. Each row gets its own CellStyle in column 2, and that
 * style's BackColor carries the colour. The cell button edits that style in place, OK copies every
 * style back to the singleton in the same row order, and Cancel writes nothing.
 */
using Dormeto.Translation;
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using C1.Win.C1Themes;
using C1.Win.C1Input;

namespace EasyRefract
{
	public class FormColori : C1RibbonForm
	{
		private IContainer components;

        private C1Button c1Button1;

        private C1Button c1Button2;

        private C1FlexGrid c1FlexGrid1;

        private C1ThemeController c1ThemeController1;

		public FormColori()
		{
			this.InitializeComponent();
		}

        private void FormColori_Load(object sender, EventArgs e)
		{
			// Translation runs before the rows are filled, so the row labels come from their own
			// Lr calls rather than the form's translation pass.
			ClassTranslate.Translate().translateForm(this);
			// 41 rows are the header row plus 8 fixed rows plus 32 battute rows.
			int righe = 41;
			((RowColCollection)this.c1FlexGrid1.Rows).Count = righe;
			// The array is indexed by grid row number, so slot 0, the header, stays null.
			CellStyle[] stili = new CellStyle[righe];
			((RowColCollection)this.c1FlexGrid1.Cols).Count = 3;
			int riga = 1;
			// Naming the style after the row number keeps every name distinct and gives each row
			// its own style object, so changing one colour leaves the others alone.
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColorePosSorgenti;
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5083, "Posizioni sorgenti");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColorePosGeofoni;
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5084, "Posizioni geofoni");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColoreStrato[1];
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5087, "Arrivi diretti");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColoreStrato[2];
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5088, "Primo rifrattore");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColoreStrato[3];
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5089, "Secondo rifrattore");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColoreStrato[4];
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5090, "Terzio rifrattore");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColoreStrato[5];
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5091, "Quarto rifrattore");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
			stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColoreSemionda;
			this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5149, "Colore semionda");
			this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
			riga++;
			// Battuta i lands on row i + 8, for example i = 1 on row 9 and i = 32 on row 40, the
			// last row.
			for (int i = 1; i <= 32; i++)
			{
				stili[riga] = this.c1FlexGrid1.Styles.Add(riga.ToString());
				stili[riga].BackColor = ClassOpzioniDisegno.Istanza().ColoriBattute[i];
				this.c1FlexGrid1[riga, 1] = ClassTranslate.Translate().Lr(5041, "Battuta") + " " + i.ToString();
				this.c1FlexGrid1.SetCellStyle(riga, 2, stili[riga]);
				riga++;
			}
			((RowCol)this.c1FlexGrid1.Cols[2]).ComboList = "...";
		}

		private void c1Button2_Click(object sender, EventArgs e)
		{
			// Returning without touching the singleton discards any colours edited in the grid.
			base.DialogResult = DialogResult.Cancel;
		}

		private void c1FlexGrid1_CellButtonClick(object sender, RowColEventArgs e)
		{
			ColorDialog colorDialog = new ColorDialog();
			// The dialog opens on the cell's current colour.
			colorDialog.Color = this.c1FlexGrid1.GetCellStyle(e.Row, e.Col).BackColor;
			if (colorDialog.ShowDialog() == DialogResult.OK)
			{
				// The new colour is written into the row's own style object, which c1Button1_Click
				// later reads, so the singleton changes only on OK.
				this.c1FlexGrid1.GetCellStyle(e.Row, e.Col).BackColor = colorDialog.Color;
			}
		}

		private void c1Button1_Click(object sender, EventArgs e)
		{
			// Rows are read in exactly the order FormColori_Load wrote them; reordering either
			// method would save colours into the wrong settings.
			int num = 1;
			ClassOpzioniDisegno.Istanza().ColorePosSorgenti = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			ClassOpzioniDisegno.Istanza().ColorePosGeofoni = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			ClassOpzioniDisegno.Istanza().ColoreStrato[1] = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			ClassOpzioniDisegno.Istanza().ColoreStrato[2] = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			ClassOpzioniDisegno.Istanza().ColoreStrato[3] = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			ClassOpzioniDisegno.Istanza().ColoreStrato[4] = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			ClassOpzioniDisegno.Istanza().ColoreStrato[5] = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			ClassOpzioniDisegno.Istanza().ColoreSemionda = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
			num++;
			for (int i = 1; i <= 32; i++)
			{
				// Row num runs from 9 to 40 here, matching the load loop.
				ClassOpzioniDisegno.Istanza().ColoriBattute[i] = this.c1FlexGrid1.GetCellStyle(num, 2).BackColor;
				num++;
			}
			// Setting DialogResult closes the form when it is shown modally.
			base.DialogResult = DialogResult.OK;
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		/// <summary>
		/// Wires the Load, Click and CellButtonClick handlers, so FormColori_Load runs only after
		/// this method has built the grid.
		/// </summary>
		private void InitializeComponent()
		{
            var resources = new System.ComponentModel.ComponentResourceManager(typeof(FormColori));
            this.c1Button1 = new C1Button();
            this.c1Button2 = new C1Button();
            this.c1FlexGrid1 = new C1FlexGrid();
            this.c1ThemeController1 = new C1ThemeController();
            ((System.ComponentModel.ISupportInitialize)(this.c1FlexGrid1)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ThemeController1)).BeginInit();
            this.SuspendLayout();
            // 
            // c1Button1
            // 
            this.c1Button1.Location = new System.Drawing.Point(150, 442);
            this.c1Button1.Name = "c1Button1";
            this.c1Button1.Size = new System.Drawing.Size(75, 23);
            this.c1Button1.TabIndex = 0;
            this.c1Button1.Tag = "1400";
            this.c1Button1.Text = "OK";
            this.c1ThemeController1.SetTheme(this.c1Button1, "(default)");
            this.c1Button1.UseVisualStyleBackColor = true;
            this.c1Button1.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.c1Button1.Click += new System.EventHandler(this.c1Button1_Click);
            // 
            // c1Button2
            // 
            this.c1Button2.Location = new System.Drawing.Point(231, 442);
            this.c1Button2.Name = "c1Button2";
            this.c1Button2.Size = new System.Drawing.Size(75, 23);
            this.c1Button2.TabIndex = 1;
            this.c1Button2.Tag = "1401";
            this.c1Button2.Text = "Annulla";
            this.c1ThemeController1.SetTheme(this.c1Button2, "(default)");
            this.c1Button2.UseVisualStyleBackColor = true;
            this.c1Button2.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2010Blue;
            this.c1Button2.Click += new System.EventHandler(this.c1Button2_Click);
            // 
            // c1FlexGrid1
            // 
            this.c1FlexGrid1.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None;
            this.c1FlexGrid1.BackColor = System.Drawing.Color.White;
            this.c1FlexGrid1.ColumnInfo = "10,1,0,0,0,85,Columns:0{Width:15;}\t1{Width:134;}\t";
            this.c1FlexGrid1.Dock = System.Windows.Forms.DockStyle.Top;
            this.c1FlexGrid1.ExtendLastCol = true;
            this.c1FlexGrid1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
            this.c1FlexGrid1.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
            this.c1FlexGrid1.Location = new System.Drawing.Point(0, 0);
            this.c1FlexGrid1.Name = "c1FlexGrid1";
            this.c1FlexGrid1.Rows.DefaultSize = 19;
            this.c1FlexGrid1.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Rows;
            this.c1FlexGrid1.Size = new System.Drawing.Size(318, 436);
            this.c1FlexGrid1.StyleInfo = resources.GetString("c1FlexGrid1.StyleInfo");
            this.c1FlexGrid1.TabIndex = 2;
            this.c1ThemeController1.SetTheme(this.c1FlexGrid1, "(default)");
            this.c1FlexGrid1.CellButtonClick += new C1.Win.C1FlexGrid.RowColEventHandler(this.c1FlexGrid1_CellButtonClick);
            // 
            // FormColori
            // 
            this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            this.ClientSize = new System.Drawing.Size(318, 477);
            this.Controls.Add(this.c1FlexGrid1);
            this.Controls.Add(this.c1Button2);
            this.Controls.Add(this.c1Button1);
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "FormColori";
            this.ShowIcon = false;
            this.Tag = "1601";
            this.Text = "Colori";
            this.c1ThemeController1.SetTheme(this, "(default)");
            this.VisualStyleHolder = C1.Win.C1Ribbon.VisualStyle.Custom;
            this.Load += new System.EventHandler(this.FormColori_Load);
            ((System.ComponentModel.ISupportInitialize)(this.c1FlexGrid1)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(this.c1ThemeController1)).EndInit();
            this.ResumeLayout(false);

		}
	}
}
