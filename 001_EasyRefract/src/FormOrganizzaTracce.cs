/*
 * Lets the user change the order of a project's traces and writes the new order into the shared
 * project data in ClassPub.Progetto. On load the grid gets one row per trace of the first shot in
 * fle, each showing its own 1-based position. OK reads the edited positions and rebuilds the trace
 * lists of fle, fleFiltrate, fleVs2 and fleVs2Filtrate, for every shot or, with the check box
 * ticked, only the one at IndexTraccia. For fle it also moves the picks with their traces. The
 * form closes after OK whatever happens.
 */
using C1.Win.C1FlexGrid;
using C1.Win.C1Ribbon;
using C1.Win.C1Themes;
using FileStandard.SEG2;
using Dormeto.Translation;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace EasyRefract
{
	public class FormOrganizzaTracce : C1RibbonForm
	{
		/// <summary>
		/// Shot index used when checkBoxBattutaCorrente is ticked; left at -1, a ticked box matches
		/// no shot and nothing is reordered.
		/// </summary>
		private int _indexTraccia = -1;

		private IContainer components;

		private C1FlexGrid c1FlexGrid1;

		private Button button1;

		private C1ThemeController c1ThemeController1;

		private CheckBox checkBoxBattutaCorrente;

		public int IndexTraccia
		{
			get
			{
				return this._indexTraccia;
			}
			set
			{
				this._indexTraccia = value;
			}
		}

		public FormOrganizzaTracce()
		{
			this.InitializeComponent();
		}

		/// <summary>
		/// Each grid row k (1-based) sends the shot's original trace k-1 to the position typed in
		/// column 2. The same row-to-position mapping is applied to every selected shot of all four
		/// collections.
		/// </summary>
		private void button1_Click(object sender, EventArgs e)
		{
			try
			{
				for (int i = 0; i < ClassPub.Progetto.fle.Count; i++)
				{
					if (!this.checkBoxBattutaCorrente.Checked || i == this._indexTraccia)
					{
						if (ClassPub.Progetto.fle[i].Tracce != null)
						{
							List<ClassTracciaSeg2> classTracciaSeg2s = new List<ClassTracciaSeg2>();
							// Each trace's pick is moved with it, in step with the traces.
							Node[] pickTracce = new Node[ClassPub.Progetto.fle[i].Tracce.Count];
							// Seeded from this shot: this sets the length, and any position that
							// no grid row names keeps this shot's own trace.
							for (int j = 0; j < ClassPub.Progetto.fle[i].Tracce.Count; j++)
							{
								classTracciaSeg2s.Add(ClassPub.Progetto.fle[i].Tracce[j]);
								// Find returns null when the shot has no pick for this trace; that
								// slot stays null and gets no pick when the list is rebuilt.
								pickTracce[j] = ClassPub.Progetto.pick[i].List.Find(nodo => nodo.trkId == j + 1);
							}
							// Row 0 is the header, so k runs over the trace rows only. If a shot
							// has fewer traces than grid rows, Tracce[k-1] throws; extra traces
							// beyond the grid keep their place.
							for (int k = 1; k < this.c1FlexGrid1.Rows.Count; k++)
							{
								// Positions are 1-based; 0 or a value above the trace count makes
								// RemoveAt throw and ends the whole reorder.
								int num = (int)ClassUtility.Valr(this.c1FlexGrid1[k, 2]);
								classTracciaSeg2s.RemoveAt(num - 1);
								// RemoveAt followed by Insert replaces one slot. Example with
								// positions 2,1,3: new[1]=old[0], new[0]=old[1], new[2]=old[2], so
								// traces 1 and 2 swap. If two rows give the same position, the
								// later row's trace wins.
								classTracciaSeg2s.Insert(num - 1, ClassPub.Progetto.fle[i].Tracce[k - 1]);
								// Picks are matched by trkId, which is 1-based and equals row k.
								pickTracce[num - 1] = ClassPub.Progetto.pick[i].List.Find(nodo => nodo.trkId == k);
							}
							ClassPub.Progetto.fle[i].Tracce = classTracciaSeg2s;
							// The pick list is emptied and refilled so that each pick's trkId
							// matches its trace's new 1-based position.
							ClassPub.Progetto.pick[i].List = new List<Node>();
							for (int j = 0; j < pickTracce.Length; j++)
								if (pickTracce[j] != null)
									ClassPub.Progetto.pick[i].Add(pickTracce[j].Time, j + 1);
						}
					}
				}
				// Same replacement for the filtered traces, without picks; a null Tracce here
				// throws.
				for (int l = 0; l < ClassPub.Progetto.fleFiltrate.Count; l++)
				{
					if (!this.checkBoxBattutaCorrente.Checked || l == this._indexTraccia)
					{
						List<ClassTracciaSeg2> classTracciaSeg2s1 = new List<ClassTracciaSeg2>();
						for (int m = 0; m < ClassPub.Progetto.fleFiltrate[l].Tracce.Count; m++)
						{
							classTracciaSeg2s1.Add(ClassPub.Progetto.fleFiltrate[l].Tracce[m]);
						}
						for (int n = 1; n < this.c1FlexGrid1.Rows.Count; n++)
						{
							int num1 = (int)ClassUtility.Valr(this.c1FlexGrid1[n, 2]);
							classTracciaSeg2s1.RemoveAt(num1 - 1);
							classTracciaSeg2s1.Insert(num1 - 1, ClassPub.Progetto.fleFiltrate[l].Tracce[n - 1]);
						}
						ClassPub.Progetto.fleFiltrate[l].Tracce = classTracciaSeg2s1;
					}
				}
				// Shots whose Tracce is null are skipped.
				for (int o = 0; o < ClassPub.Progetto.fleVs2.Count; o++)
				{
					if (!this.checkBoxBattutaCorrente.Checked || o == this._indexTraccia)
					{
						List<ClassTracciaSeg2> classTracciaSeg2s2 = new List<ClassTracciaSeg2>();
						if (ClassPub.Progetto.fleVs2[o].Tracce != null)
						{
							for (int p = 0; p < ClassPub.Progetto.fleVs2[o].Tracce.Count; p++)
							{
								classTracciaSeg2s2.Add(ClassPub.Progetto.fleVs2[o].Tracce[p]);
							}
							for (int q = 1; q < this.c1FlexGrid1.Rows.Count; q++)
							{
								int num2 = (int)ClassUtility.Valr(this.c1FlexGrid1[q, 2]);
								classTracciaSeg2s2.RemoveAt(num2 - 1);
								classTracciaSeg2s2.Insert(num2 - 1, ClassPub.Progetto.fleVs2[o].Tracce[q - 1]);
							}
							ClassPub.Progetto.fleVs2[o].Tracce = classTracciaSeg2s2;
						}
					}
				}
				// This collection may be null, and then nothing is done for it.
				if (ClassPub.Progetto.fleVs2Filtrate != null)
				{
					for (int r = 0; r < ClassPub.Progetto.fleVs2Filtrate.Count; r++)
					{
						if (!this.checkBoxBattutaCorrente.Checked || r == this._indexTraccia)
						{
							if (ClassPub.Progetto.fleVs2Filtrate != null)
							{
								List<ClassTracciaSeg2> classTracciaSeg2s3 = new List<ClassTracciaSeg2>();
								for (int s = 0; s < ClassPub.Progetto.fleVs2Filtrate[r].Tracce.Count; s++)
								{
									classTracciaSeg2s3.Add(ClassPub.Progetto.fleVs2Filtrate[r].Tracce[s]);
								}
								for (int t = 1; t < this.c1FlexGrid1.Rows.Count; t++)
								{
									int num3 = (int)ClassUtility.Valr(this.c1FlexGrid1[t, 2]);
									classTracciaSeg2s3.RemoveAt(num3 - 1);
									classTracciaSeg2s3.Insert(num3 - 1, ClassPub.Progetto.fleVs2Filtrate[r].Tracce[t - 1]);
								}
								ClassPub.Progetto.fleVs2Filtrate[r].Tracce = classTracciaSeg2s3;
							}
						}
					}
				}
			}
			catch (Exception exception)
			{
				MessageBox.Show(exception.Message);
			}
			// Any exception stops the reorder where it happened and its message is shown. Sets
			// already assigned stay reordered, and the dialog closes anyway.
			base.Close();
		}

		protected override void Dispose(bool disposing)
		{
			if (disposing && this.components != null)
			{
				this.components.Dispose();
			}
			base.Dispose(disposing);
		}

		private void FormOrganizzaTracce_Load(object sender, EventArgs e)
		{
			ClassTranslate.Translate().translateForm(this);
			// Any exception, for example when fle is empty, is ignored and leaves the grid as far
			// as it was filled.
			try
			{
				this.c1FlexGrid1[0, 1] = string.Concat(ClassTranslate.Translate().Lr(2524, "Traccia"), " n.");
				this.c1FlexGrid1[0, 2] = ClassTranslate.Translate().Lr(5157, "Posizione nel file");
				// One extra row for the header. The grid is sized from the first shot only.
				this.c1FlexGrid1.Rows.Count = ClassPub.Progetto.fle[0].Tracce.Count + 1;
				for (int i = 0; i < ClassPub.Progetto.fle[0].Tracce.Count; i++)
				{
					this.c1FlexGrid1[i + 1, 1] = string.Concat(ClassTranslate.Translate().Lr(2524, "Traccia"), " ", (i + 1).ToString());
					this.c1FlexGrid1[i + 1, 2] = (i + 1).ToString();
				}
			}
			catch (Exception exception)
			{
			}
		}

		private void InitializeComponent()
		{
			ComponentResourceManager componentResourceManager = new ComponentResourceManager(typeof(FormOrganizzaTracce));
			this.c1FlexGrid1 = new C1FlexGrid();
			this.button1 = new Button();
			this.c1ThemeController1 = new C1ThemeController();
			this.checkBoxBattutaCorrente = new CheckBox();
			((ISupportInitialize)this.c1FlexGrid1).BeginInit();
			((ISupportInitialize)this.c1ThemeController1).BeginInit();
			base.SuspendLayout();
			this.c1FlexGrid1.AllowSorting = AllowSortingEnum.None;
			this.c1FlexGrid1.BackColor = Color.White;
			this.c1FlexGrid1.ColumnInfo = componentResourceManager.GetString("c1FlexGrid1.ColumnInfo");
			this.c1FlexGrid1.Dock = DockStyle.Top;
			this.c1FlexGrid1.ExtendLastCol = true;
			this.c1FlexGrid1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f);
			this.c1FlexGrid1.ForeColor = Color.FromArgb(68, 68, 68);
			this.c1FlexGrid1.Location = new System.Drawing.Point(0, 0);
			this.c1FlexGrid1.Name = "c1FlexGrid1";
			this.c1FlexGrid1.Rows.DefaultSize = 19;
			this.c1FlexGrid1.ShowThemedHeaders = ShowThemedHeadersEnum.Rows;
			this.c1FlexGrid1.Size = new System.Drawing.Size(366, 408);
			this.c1FlexGrid1.StyleInfo = componentResourceManager.GetString("c1FlexGrid1.StyleInfo");
			this.c1FlexGrid1.TabIndex = 1;
			this.c1ThemeController1.SetTheme(this.c1FlexGrid1, "(default)");
			this.button1.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
			this.button1.BackColor = Color.Transparent;
			this.button1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
			this.button1.ForeColor = Color.FromArgb(68, 68, 68);
			this.button1.Location = new System.Drawing.Point(279, 414);
			this.button1.Name = "button1";
			this.button1.Size = new System.Drawing.Size(75, 23);
			this.button1.TabIndex = 2;
			this.button1.Tag = "1400";
			this.button1.Text = "OK";
			this.c1ThemeController1.SetTheme(this.button1, "(default)");
			this.button1.UseVisualStyleBackColor = true;
			this.button1.Click += new EventHandler(this.button1_Click);
			this.checkBoxBattutaCorrente.AutoSize = true;
			this.checkBoxBattutaCorrente.BackColor = Color.Transparent;
			this.checkBoxBattutaCorrente.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
			this.checkBoxBattutaCorrente.ForeColor = Color.FromArgb(68, 68, 68);
			this.checkBoxBattutaCorrente.Location = new System.Drawing.Point(12, 418);
			this.checkBoxBattutaCorrente.Name = "checkBoxBattutaCorrente";
			this.checkBoxBattutaCorrente.Size = new System.Drawing.Size(139, 17);
			this.checkBoxBattutaCorrente.TabIndex = 3;
			this.checkBoxBattutaCorrente.Tag = "5159";
			this.checkBoxBattutaCorrente.Text = "Applica battuta corrente";
			this.c1ThemeController1.SetTheme(this.checkBoxBattutaCorrente, "(default)");
			this.checkBoxBattutaCorrente.UseVisualStyleBackColor = false;
			base.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new System.Drawing.Size(366, 447);
			base.Controls.Add(this.checkBoxBattutaCorrente);
			base.Controls.Add(this.button1);
			base.Controls.Add(this.c1FlexGrid1);
			base.FormBorderStyle = FormBorderStyle.FixedSingle;
			base.MaximizeBox = false;
			base.MinimizeBox = false;
			base.Name = "FormOrganizzaTracce";
			base.StartPosition = FormStartPosition.CenterScreen;
			base.Tag = "5156";
			this.Text = "Ordine tracce";
			this.c1ThemeController1.SetTheme(this, "(default)");
			base.VisualStyleHolder = VisualStyle.Custom;
			base.Load += new EventHandler(this.FormOrganizzaTracce_Load);
			((ISupportInitialize)this.c1FlexGrid1).EndInit();
			((ISupportInitialize)this.c1ThemeController1).EndInit();
			base.ResumeLayout(false);
			base.PerformLayout();
		}
	}
}
