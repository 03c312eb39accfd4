/*
 * Sets up the main form's ribbon items and docked tab pages: labels, sizes, images, themes and
 * event handlers for the scale, axis, margin, symbol and help controls, plus the general-data and
 * interpretation layouts.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Drawing.Imaging;
using System.Net.Mail;
using System.Net.NetworkInformation;
using System.Security;
using System.Security.Cryptography;
using System.Security.Permissions;
using System.Security.Policy;
using System.Text;
using System.Web;
using System.Windows.Forms;

using C1.Win.C1Chart;
using C1.Win.C1Chart3D;
using C1.Win.C1FlexGrid;
using C1.Win.C1Input;
using Dormeto.Report;
using Dormeto.Translation;

using TXTextControl;


namespace EasyRefract
{
    public partial class MDI : C1.Win.C1Ribbon.C1RibbonForm
	{
        /// <summary>
        /// Every control field used here must already be constructed before this runs, because it
        /// only sets properties on them, adds them to containers and wires their handlers.
        /// </summary>
        private void InitializeComponentPart4()
		{
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(MDI));
			this.ribbonNumericBoxSpessoreMax.TextAreaWidth = 30;
			this.ribbonNumericBoxSpessoreMax.ValueChanged += new System.EventHandler(this.ribbonNumericBoxSpessoreMax_ValueChanged);
			// 
			// ribbonSeparator13
			// 
			this.ribbonSeparator13.Name = "ribbonSeparator13";
			// 
			// ribbonNumericBoxScalaX
			// 
			this.ribbonNumericBoxScalaX.Label = "Scala X                                1:";
			this.ribbonNumericBoxScalaX.LabelWidth = 145;
			this.ribbonNumericBoxScalaX.Name = "ribbonNumericBoxScalaX";
			this.ribbonNumericBoxScalaX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.ribbonNumericBoxScalaX.TextAreaWidth = 30;
			this.ribbonNumericBoxScalaX.Visible = false;
			this.ribbonNumericBoxScalaX.ValueChanged += new System.EventHandler(this.ribbonNumericBoxScalaX_ValueChanged);
			// 
			// ribbonNumericBoxScalaY
			// 
			this.ribbonNumericBoxScalaY.Label = "Scala Y                                1:";
			this.ribbonNumericBoxScalaY.LabelWidth = 145;
			this.ribbonNumericBoxScalaY.Name = "ribbonNumericBoxScalaY";
			this.ribbonNumericBoxScalaY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.ribbonNumericBoxScalaY.TextAreaWidth = 30;
			this.ribbonNumericBoxScalaY.Visible = false;
			this.ribbonNumericBoxScalaY.ValueChanged += new System.EventHandler(this.ribbonNumericBoxScalaY_ValueChanged);
			//
			// ribbonButtonTesto
			// 
			this.ribbonButtonTesto.LargeImage = ((System.Drawing.Image)(Properties.Resources.ViewDraftView));
			this.ribbonButtonTesto.Name = "ribbonButtonTesto";
			this.ribbonButtonTesto.Tag = "5004";
			this.ribbonButtonTesto.Text = "Aggiungi testo";
			this.ribbonButtonTesto.Click += new System.EventHandler(this.ribbonButtonTesto_Click);
			// 
			// ribbonSeparator26
			// 
			this.ribbonSeparator26.Name = "ribbonSeparator26";
			// 
			// ribbonTextBoxDidascaliaAsseX
			// 
			this.ribbonTextBoxDidascaliaAsseX.Label = "Didascalia asse x";
			this.ribbonTextBoxDidascaliaAsseX.LabelWidth = 100;
			this.ribbonTextBoxDidascaliaAsseX.Name = "ribbonTextBoxDidascaliaAsseX";
			this.ribbonTextBoxDidascaliaAsseX.TextAreaWidth = 120;
			this.ribbonTextBoxDidascaliaAsseX.ChangeCommitted += new System.EventHandler(this.ribbonTextBoxDidascaliaAsseX_ChangeCommitted);
			// 
			// ribbonTextBoxDidascaliaAsseY
			// 
			this.ribbonTextBoxDidascaliaAsseY.Label = "Didascalia asse y";
			this.ribbonTextBoxDidascaliaAsseY.LabelWidth = 100;
			this.ribbonTextBoxDidascaliaAsseY.Name = "ribbonTextBoxDidascaliaAsseY";
			this.ribbonTextBoxDidascaliaAsseY.TextAreaWidth = 120;
			this.ribbonTextBoxDidascaliaAsseY.ChangeCommitted += new System.EventHandler(this.ribbonTextBoxDidascaliaAsseY_ChangeCommitted);
			// 
			// ribbonSeparator31
			// 
			this.ribbonSeparator31.Name = "ribbonSeparator31";
			//
			// ribbonToggleButtonGrigliaProfilo
			// 
			this.ribbonToggleButtonGrigliaProfilo.LargeImage = ((System.Drawing.Image)(Properties.Resources.DatasheetGridlinesBoth));
			this.ribbonToggleButtonGrigliaProfilo.Name = "ribbonToggleButtonGrigliaProfilo";
			this.ribbonToggleButtonGrigliaProfilo.Tag = "317";
			this.ribbonToggleButtonGrigliaProfilo.Text = "Griglia";
			this.ribbonToggleButtonGrigliaProfilo.Click += new System.EventHandler(this.ribbonToggleButtonGrigliaProfilo_Click);
			//
			// ribbonGroup5
			//
			this.ribbonGroup5.Items.Add(this.ribbonTextBoxMinX);
			this.ribbonGroup5.Items.Add(this.ribbonTextBoxMaxX);
			this.ribbonGroup5.Items.Add(this.ribbonSeparator25);
			this.ribbonGroup5.Items.Add(this.ribbonTextBoxMinY);
			this.ribbonGroup5.Items.Add(this.ribbonTextBoxMaxY);
			this.ribbonGroup5.Name = "ribbonGroup5";
			this.ribbonGroup5.Tag = "5137";
			this.ribbonGroup5.Text = "Margini";
			// 
			// ribbonTextBoxMinX
			// 
			this.ribbonTextBoxMinX.Label = "Min X [m]";
			this.ribbonTextBoxMinX.LabelWidth = 55;
			this.ribbonTextBoxMinX.Name = "ribbonTextBoxMinX";
			this.ribbonTextBoxMinX.Tag = "5139";
			this.ribbonTextBoxMinX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.ribbonTextBoxMinX.TextAreaWidth = 40;
			this.ribbonTextBoxMinX.ChangeCommitted += new System.EventHandler(this.ribbonTextBoxMinX_ChangeCommitted);
			// 
			// ribbonTextBoxMaxX
			// 
			this.ribbonTextBoxMaxX.Label = "Max X [m]";
			this.ribbonTextBoxMaxX.LabelWidth = 55;
			this.ribbonTextBoxMaxX.Name = "ribbonTextBoxMaxX";
			this.ribbonTextBoxMaxX.Tag = "5140";
			this.ribbonTextBoxMaxX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.ribbonTextBoxMaxX.TextAreaWidth = 40;
			this.ribbonTextBoxMaxX.ChangeCommitted += new System.EventHandler(this.ribbonTextBoxMaxX_ChangeCommitted);
			// 
			// ribbonSeparator25
			// 
			this.ribbonSeparator25.Name = "ribbonSeparator25";
			// 
			// ribbonTextBoxMinY
			// 
			this.ribbonTextBoxMinY.Label = "Min Y [m]";
			this.ribbonTextBoxMinY.LabelWidth = 55;
			this.ribbonTextBoxMinY.Name = "ribbonTextBoxMinY";
			this.ribbonTextBoxMinY.Tag = "5141";
			this.ribbonTextBoxMinY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.ribbonTextBoxMinY.TextAreaWidth = 40;
			this.ribbonTextBoxMinY.ChangeCommitted += new System.EventHandler(this.ribbonTextBoxMinY_ChangeCommitted);
			// 
			// ribbonTextBoxMaxY
			// 
			this.ribbonTextBoxMaxY.Label = "Max Y [m]";
			this.ribbonTextBoxMaxY.LabelWidth = 55;
			this.ribbonTextBoxMaxY.Name = "ribbonTextBoxMaxY";
			this.ribbonTextBoxMaxY.Tag = "5142";
			this.ribbonTextBoxMaxY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.ribbonTextBoxMaxY.TextAreaWidth = 40;
			this.ribbonTextBoxMaxY.ChangeCommitted += new System.EventHandler(this.ribbonTextBoxMaxY_ChangeCommitted);
			// 
			// ribbonGroup7
			// 
			this.ribbonGroup7.Items.Add(this.ribbonColorPickerRaggio);
			this.ribbonGroup7.Items.Add(this.ribbonTextBoxRaggio);
			this.ribbonGroup7.Name = "ribbonGroup7";
			this.ribbonGroup7.Tag = "5138";
			this.ribbonGroup7.Text = "Simboli";
			// 
			// ribbonColorPickerRaggio
			// 
			this.ribbonColorPickerRaggio.Name = "ribbonColorPickerRaggio";
			this.ribbonColorPickerRaggio.SmallImage = ((System.Drawing.Image)(resources.GetObject("ribbonColorPickerRaggio.SmallImage")));
			this.ribbonColorPickerRaggio.SelectedColorChanged += new System.EventHandler(this.ribbonColorPickerRaggio_SelectedColorChanged);
			// 
			// ribbonTextBoxRaggio
			// 
			this.ribbonTextBoxRaggio.Label = "Raggio";
			this.ribbonTextBoxRaggio.Name = "ribbonTextBoxRaggio";
			this.ribbonTextBoxRaggio.Tag = "5143";
			this.ribbonTextBoxRaggio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.ribbonTextBoxRaggio.TextAreaWidth = 40;
			this.ribbonTextBoxRaggio.ChangeCommitted += new System.EventHandler(this.ribbonTextBoxRaggio_ChangeCommitted);
			// 
			// ribbonTab2
			// 
			this.ribbonTab2.Groups.Add(this.ribbonGroup10);
			this.ribbonTab2.Groups.Add(this.ribbonGroup6);
			this.ribbonTab2.Name = "ribbonTab2";
			this.ribbonTab2.Tag = "815";
			this.ribbonTab2.Text = "Help";
			// 
			// ribbonGroup10
			// 
			this.ribbonGroup10.Items.Add(this.ribbonButtonLingua);
			this.ribbonGroup10.Items.Add(this.ribbonSeparator6);
			this.ribbonGroup10.Items.Add(this.ribbonButton2);
			this.ribbonGroup10.Items.Add(this.ribbonSeparator34);
			this.ribbonGroup10.Items.Add(this.ribbonButtonHelp1);
			this.ribbonGroup10.Items.Add(this.ribbonSeparator5);
			this.ribbonGroup10.Items.Add(this.ribbonButtonFaq);
			this.ribbonGroup10.Items.Add(this.ribbonSeparator7);
			this.ribbonGroup10.Items.Add(this.RibbonButtonVersioneEControllo);
			this.ribbonGroup10.Items.Add(this.ribbonSeparator4);
			this.ribbonGroup10.Items.Add(this.ribbonButton1);
			this.ribbonGroup10.Items.Add(this.ribbonSeparator20);
			this.ribbonGroup10.Items.Add(this.ribbonButtonInformazioni);
			this.ribbonGroup10.Items.Add(this.ribbonSeparator21);
			this.ribbonGroup10.Items.Add(this.ribbonButtonRegistrazione);
			this.ribbonGroup10.Name = "ribbonGroup10";
			this.ribbonGroup10.Tag = "815";
			this.ribbonGroup10.Text = "Help";
			// 
			// ribbonButtonLingua
			// 
			this.ribbonButtonLingua.LargeImage = ((System.Drawing.Image)(Properties.Resources.LanguageCommands32));
			this.ribbonButtonLingua.Name = "ribbonButtonLingua";
			this.ribbonButtonLingua.Tag = "1300";
			this.ribbonButtonLingua.Text = "Seleziona lingua";
			this.ribbonButtonLingua.Click += new System.EventHandler(this.ribbonButtonLingua_Click);
			// 
			// ribbonSeparator6
			// 
			this.ribbonSeparator6.Name = "ribbonSeparator6";
			// 
			// ribbonButton2
			// 
			this.ribbonButton2.LargeImage = ((System.Drawing.Image)(Properties.Resources.SendNotesAsAttachment));
			this.ribbonButton2.Name = "ribbonButton2";
			this.ribbonButton2.SmallImage = ((System.Drawing.Image)(resources.GetObject("ribbonButton2.SmallImage")));
			this.ribbonButton2.Text = "Invia email";
			this.ribbonButton2.Click += new System.EventHandler(this.ribbonButtonInviaEmail_Click);
			// 
			// ribbonSeparator34
			// 
			this.ribbonSeparator34.Name = "ribbonSeparator34";
			// 
			// ribbonButtonHelp1
			// 
			this.ribbonButtonHelp1.LargeImage = ((System.Drawing.Image)(Properties.Resources.CLViewDialogHelpID));
			this.ribbonButtonHelp1.Name = "ribbonButtonHelp1";
			this.ribbonButtonHelp1.Tag = "815";
			this.ribbonButtonHelp1.Text = "Help";
			this.ribbonButtonHelp1.Click += new System.EventHandler(this.ribbonButtonHelp1_Click);
			// 
			// ribbonSeparator5
			// 
			this.ribbonSeparator5.Name = "ribbonSeparator5";
			this.ribbonSeparator5.Visible = false;
			// 
			// ribbonButtonFaq
			// 
			this.ribbonButtonFaq.LargeImage = ((System.Drawing.Image)(Properties.Resources.SuggestPivot));
			this.ribbonButtonFaq.Name = "ribbonButtonFaq";
			this.ribbonButtonFaq.Tag = "831";
			this.ribbonButtonFaq.Text = "FAQ";
			this.ribbonButtonFaq.Visible = false;
			this.ribbonButtonFaq.Click += new System.EventHandler(this.ribbonButtonFaq_Click);
			// 
			// ribbonSeparator7
			// 
			this.ribbonSeparator7.Name = "ribbonSeparator7";
			// 
			// RibbonButtonVersioneEControllo
			// 
			this.RibbonButtonVersioneEControllo.LargeImage = ((System.Drawing.Image)(Properties.Resources.OpenTargetURL));
			this.RibbonButtonVersioneEControllo.Name = "RibbonButtonVersioneEControllo";
			this.RibbonButtonVersioneEControllo.Tag = "830";
			this.RibbonButtonVersioneEControllo.Text = "Versione e controllo aggiornamenti";
			this.RibbonButtonVersioneEControllo.Click += new System.EventHandler(this.RibbonButtonVersioneEControllo_Click);
			//
			// ribbonSeparator4
			// 
			this.ribbonSeparator4.Name = "ribbonSeparator4";
			// 
			// ribbonButton1
			// 
			this.ribbonButton1.LargeImage = ((System.Drawing.Image)(Properties.Resources.ContactCardShareNow));
			this.ribbonButton1.Name = "ribbonButton1";
			this.ribbonButton1.Tag = "819";
			this.ribbonButton1.Text = "Contattaci";
			this.ribbonButton1.Click += new System.EventHandler(this.ribbonButton1_Click);
			// 
			// ribbonSeparator20
			// 
			this.ribbonSeparator20.Name = "ribbonSeparator20";
			// 
			// ribbonButtonInformazioni
			// 
			this.ribbonButtonInformazioni.LargeImage = ((System.Drawing.Image)(Properties.Resources.OutOfDateInvitation));
			this.ribbonButtonInformazioni.Name = "ribbonButtonInformazioni";
			this.ribbonButtonInformazioni.Tag = "834";
			this.ribbonButtonInformazioni.Text = "Informazioni Programma";
			this.ribbonButtonInformazioni.Click += new System.EventHandler(this.ribbonButtonInformazioni_Click);
			// 
			// ribbonSeparator21
			// 
			this.ribbonSeparator21.Name = "ribbonSeparator21";
			// 
			// ribbonButtonRegistrazione
			// 
			this.ribbonButtonRegistrazione.LargeImage = ((System.Drawing.Image)(Properties.Resources.ContainerLock));
			this.ribbonButtonRegistrazione.Name = "ribbonButtonRegistrazione";
			this.ribbonButtonRegistrazione.Tag = "823";
			this.ribbonButtonRegistrazione.Text = "Registrazione";
			this.ribbonButtonRegistrazione.Click += new System.EventHandler(this.ribbonButtonRegistrazione_Click);
			// 
			// ribbonGroup6
			// 
			this.ribbonGroup6.Items.Add(this.ribbonButtonRSS);
			this.ribbonGroup6.Items.Add(this.ribbonButtonOnline);
			this.ribbonGroup6.Name = "ribbonGroup6";
			this.ribbonGroup6.Tag = "2709";
			this.ribbonGroup6.Text = "Web";
			this.ribbonGroup6.Visible = false;
			// 
			// ribbonButtonRSS
			// 
			this.ribbonButtonRSS.LargeImage = ((System.Drawing.Image)(resources.GetObject("ribbonButtonRSS.LargeImage")));
			this.ribbonButtonRSS.Name = "ribbonButtonRSS";
			this.ribbonButtonRSS.Tag = "829";
			this.ribbonButtonRSS.Text = "RSS";
			this.ribbonButtonRSS.Click += new System.EventHandler(this.ribbonButtonRSS_Click);
			// 
			// ribbonButtonOnline
			// 
			this.ribbonButtonOnline.Name = "ribbonButtonOnline";
			this.ribbonButtonOnline.Tag = "833";
			this.ribbonButtonOnline.Text = "DormeTo OnLine";
			this.ribbonButtonOnline.Click += new System.EventHandler(this.ribbonButtonOnline_Click);
			// 
			// ribbonTopToolBar1
			// 
			this.ribbonTopToolBar1.Name = "ribbonTopToolBar1";
			//
			// c1DockingTab1
			// 
			this.c1DockingTab1.Alignment = System.Windows.Forms.TabAlignment.Left;
			this.c1DockingTab1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.c1DockingTab1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.c1DockingTab1.Controls.Add(this.c1DockingTabPageDatiGenerali);
			this.c1DockingTab1.Controls.Add(this.c1DockingTabPageInputDati);
			this.c1DockingTab1.Controls.Add(this.c1DockingTabPageGrm);
			this.c1DockingTab1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.c1DockingTab1.HotTrack = true;
			this.c1DockingTab1.Location = new System.Drawing.Point(0, 146);
			this.c1DockingTab1.Name = "c1DockingTab1";
			this.c1DockingTab1.SelectedTabBold = true;
			this.c1DockingTab1.ShowToolTips = true;
			this.c1DockingTab1.Size = new System.Drawing.Size(1378, 556);
			this.c1DockingTab1.TabIndex = 1;
			this.c1DockingTab1.TabSizeMode = C1.Win.C1Command.TabSizeModeEnum.FitAllTabs;
			this.c1DockingTab1.TabsShowFocusCues = false;
			this.c1DockingTab1.TabsSpacing = 2;
			this.c1DockingTab1.TabStyle = C1.Win.C1Command.TabStyleEnum.TrapezoidShaped;
			this.c1ThemeController1.SetTheme(this.c1DockingTab1, "(default)");
			this.c1DockingTab1.SelectedIndexChanging += new C1.Win.C1Command.SelectedIndexChangingEventHandler(this.c1DockingTab1_SelectedIndexChanging);
			this.c1DockingTab1.SelectedIndexChanged += new System.EventHandler(this.c1DockingTab1_SelectedIndexChanged);
			// 
			// c1DockingTabPageDatiGenerali
			// 
			this.c1DockingTabPageDatiGenerali.Controls.Add(this.splitContainer3);
			this.c1DockingTabPageDatiGenerali.Location = new System.Drawing.Point(25, 1);
			this.c1DockingTabPageDatiGenerali.Name = "c1DockingTabPageDatiGenerali";
			this.c1DockingTabPageDatiGenerali.Size = new System.Drawing.Size(1352, 554);
			this.c1DockingTabPageDatiGenerali.TabIndex = 2;
			this.c1DockingTabPageDatiGenerali.Tag = "501";
			this.c1DockingTabPageDatiGenerali.Text = "Dati generali";
			// 
			// splitContainer3
			// 
			this.splitContainer3.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.splitContainer3.Dock = System.Windows.Forms.DockStyle.Fill;
			this.splitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
			this.splitContainer3.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.splitContainer3.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.splitContainer3.Location = new System.Drawing.Point(0, 0);
			this.splitContainer3.Name = "splitContainer3";
			// 
			// splitContainer3.Panel1
			// 
			this.splitContainer3.Panel1.Controls.Add(this.c1ButtonEliminaAllegaFoto);
			this.splitContainer3.Panel1.Controls.Add(this.c1ButtonAllegaFoto);
			this.splitContainer3.Panel1.Controls.Add(this.label10);
			this.splitContainer3.Panel1.Controls.Add(this.c1ButtonDatiGeneraliApplica);
			this.splitContainer3.Panel1.Controls.Add(this.groupBox6);
			this.splitContainer3.Panel1.Controls.Add(this.groupBox4);
			this.splitContainer3.Panel1.Padding = new System.Windows.Forms.Padding(8);
			// 
			// splitContainer3.Panel2
			// 
			this.splitContainer3.Panel2.Controls.Add(this.WebBrowser1);
			this.splitContainer3.Panel2.Paint += new System.Windows.Forms.PaintEventHandler(this.splitContainer3_Panel2_Paint);
			this.splitContainer3.Size = new System.Drawing.Size(1352, 554);
			this.splitContainer3.SplitterDistance = 363;
			this.splitContainer3.SplitterWidth = 8;
			this.splitContainer3.TabIndex = 0;
			this.c1ThemeController1.SetTheme(this.splitContainer3, "(default)");
			this.splitContainer3.SplitterMoved += new System.Windows.Forms.SplitterEventHandler(this.splitContainer3_SplitterMoved);
			// 
			// c1ButtonEliminaAllegaFoto
			// 
			this.c1ButtonEliminaAllegaFoto.Image = ((System.Drawing.Image)(Properties.Resources.AdpDiagramDeleteTable));
			this.c1ButtonEliminaAllegaFoto.Location = new System.Drawing.Point(87, 474);
			this.c1ButtonEliminaAllegaFoto.Name = "c1ButtonEliminaAllegaFoto";
			this.c1ButtonEliminaAllegaFoto.Size = new System.Drawing.Size(25, 23);
			this.c1ButtonEliminaAllegaFoto.TabIndex = 61;
			this.c1ThemeController1.SetTheme(this.c1ButtonEliminaAllegaFoto, "(default)");
			this.c1ButtonEliminaAllegaFoto.UseVisualStyleBackColor = true;
			this.c1ButtonEliminaAllegaFoto.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007;
			this.c1ButtonEliminaAllegaFoto.Click += new System.EventHandler(this.c1ButtonEliminaAllegaFoto_Click);
			// 
			// c1ButtonAllegaFoto
			// 
			this.c1ButtonAllegaFoto.Location = new System.Drawing.Point(118, 474);
			this.c1ButtonAllegaFoto.Name = "c1ButtonAllegaFoto";
			this.c1ButtonAllegaFoto.Size = new System.Drawing.Size(25, 23);
			this.c1ButtonAllegaFoto.TabIndex = 60;
			this.c1ButtonAllegaFoto.Text = "...";
			this.c1ThemeController1.SetTheme(this.c1ButtonAllegaFoto, "(default)");
			this.c1ButtonAllegaFoto.UseVisualStyleBackColor = true;
			this.c1ButtonAllegaFoto.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007;
			this.c1ButtonAllegaFoto.Click += new System.EventHandler(this.c1ButtonAllegaFoto_Click);
			//
			// label10
			// 
			this.label10.AutoSize = true;
			this.label10.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label10.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label10.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label10.Location = new System.Drawing.Point(13, 479);
			this.label10.Name = "label10";
			this.label10.Size = new System.Drawing.Size(57, 13);
			this.label10.TabIndex = 59;
			this.label10.Tag = "2726";
			this.label10.Text = "Allega foto";
			this.c1ThemeController1.SetTheme(this.label10, "(default)");
			// 
			// c1ButtonDatiGeneraliApplica
			// 
			this.c1ButtonDatiGeneraliApplica.Location = new System.Drawing.Point(274, 510);
			this.c1ButtonDatiGeneraliApplica.Name = "c1ButtonDatiGeneraliApplica";
			this.c1ButtonDatiGeneraliApplica.Size = new System.Drawing.Size(75, 23);
			this.c1ButtonDatiGeneraliApplica.TabIndex = 11;
			this.c1ButtonDatiGeneraliApplica.Tag = "1402";
			this.c1ButtonDatiGeneraliApplica.Text = "Applica";
			this.c1ThemeController1.SetTheme(this.c1ButtonDatiGeneraliApplica, "(default)");
			this.c1ButtonDatiGeneraliApplica.UseVisualStyleBackColor = true;
			this.c1ButtonDatiGeneraliApplica.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007;
			this.c1ButtonDatiGeneraliApplica.Click += new System.EventHandler(this.c1ButtonApplica_Click);
			//
			// groupBox6
			// 
			this.groupBox6.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.groupBox6.Controls.Add(this.tbvia);
			this.groupBox6.Controls.Add(this.label55);
			this.groupBox6.Controls.Add(this.label70);
			this.groupBox6.Controls.Add(this.TbAltitudine);
			this.groupBox6.Controls.Add(this.label67);
			this.groupBox6.Controls.Add(this.TbLongitudine);
			this.groupBox6.Controls.Add(this.label21);
			this.groupBox6.Controls.Add(this.TbLatitudine);
			this.groupBox6.Controls.Add(this.label20);
			this.groupBox6.Dock = System.Windows.Forms.DockStyle.Top;
			this.groupBox6.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.groupBox6.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.groupBox6.Location = new System.Drawing.Point(8, 385);
			this.groupBox6.Margin = new System.Windows.Forms.Padding(8);
			this.groupBox6.Name = "groupBox6";
			this.groupBox6.Size = new System.Drawing.Size(347, 86);
			this.groupBox6.TabIndex = 57;
			this.groupBox6.TabStop = false;
			this.groupBox6.Tag = "2814";
			this.groupBox6.Text = "Coordinate";
			this.c1ThemeController1.SetTheme(this.groupBox6, "(default)");
			// 
			// tbvia
			// 
			this.tbvia.BackColor = System.Drawing.Color.White;
			this.tbvia.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.tbvia.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.tbvia.Location = new System.Drawing.Point(51, 23);
			this.tbvia.Name = "tbvia";
			this.tbvia.Size = new System.Drawing.Size(269, 20);
			this.tbvia.TabIndex = 7;
			this.tbvia.Text = "Strada Esempio 1 00000 Paese, Provincia Esempio";
			this.c1ThemeController1.SetTheme(this.tbvia, "(default)");
			// 
			// label55
			// 
			this.label55.AutoSize = true;
			this.label55.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label55.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label55.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label55.Location = new System.Drawing.Point(10, 26);
			this.label55.Name = "label55";
			this.label55.Size = new System.Drawing.Size(22, 13);
			this.label55.TabIndex = 33;
			this.label55.Tag = "2703";
			this.label55.Text = "Via";
			this.c1ThemeController1.SetTheme(this.label55, "(default)");
			// 
			// label70
			// 
			this.label70.AutoSize = true;
			this.label70.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label70.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label70.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label70.Location = new System.Drawing.Point(325, 52);
			this.label70.Name = "label70";
			this.label70.Size = new System.Drawing.Size(15, 13);
			this.label70.TabIndex = 32;
			this.label70.Text = "m";
			this.c1ThemeController1.SetTheme(this.label70, "(default)");
			// 
			// TbAltitudine
			// 
			this.TbAltitudine.BackColor = System.Drawing.Color.White;
			this.TbAltitudine.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TbAltitudine.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TbAltitudine.Location = new System.Drawing.Point(280, 49);
			this.TbAltitudine.Name = "TbAltitudine";
			this.TbAltitudine.Size = new System.Drawing.Size(39, 20);
			this.TbAltitudine.TabIndex = 10;
			this.TbAltitudine.Text = "4";
			this.TbAltitudine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.c1ThemeController1.SetTheme(this.TbAltitudine, "(default)");
			// 
			// label67
			// 
			this.label67.AutoSize = true;
			this.label67.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label67.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label67.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label67.Location = new System.Drawing.Point(251, 52);
			this.label67.Name = "label67";
			this.label67.Size = new System.Drawing.Size(22, 13);
			this.label67.TabIndex = 30;
			this.label67.Tag = "5020";
			this.label67.Text = "Alt.";
			this.c1ThemeController1.SetTheme(this.label67, "(default)");
			// 
			// TbLongitudine
			// 
			this.TbLongitudine.BackColor = System.Drawing.Color.White;
			this.TbLongitudine.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TbLongitudine.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TbLongitudine.Location = new System.Drawing.Point(161, 49);
			this.TbLongitudine.Name = "TbLongitudine";
			this.TbLongitudine.Size = new System.Drawing.Size(72, 20);
			this.TbLongitudine.TabIndex = 9;
			this.TbLongitudine.Text = "16.435546";
			this.TbLongitudine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.c1ThemeController1.SetTheme(this.TbLongitudine, "(default)");
			// 
			// label21
			// 
			this.label21.AutoSize = true;
			this.label21.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label21.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label21.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label21.Location = new System.Drawing.Point(128, 52);
			this.label21.Name = "label21";
			this.label21.Size = new System.Drawing.Size(34, 13);
			this.label21.TabIndex = 28;
			this.label21.Tag = "5019";
			this.label21.Text = "Long.";
			this.c1ThemeController1.SetTheme(this.label21, "(default)");
			// 
			// TbLatitudine
			// 
			this.TbLatitudine.BackColor = System.Drawing.Color.White;
			this.TbLatitudine.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TbLatitudine.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TbLatitudine.Location = new System.Drawing.Point(50, 49);
			this.TbLatitudine.Name = "TbLatitudine";
			this.TbLatitudine.Size = new System.Drawing.Size(72, 20);
			this.TbLatitudine.TabIndex = 8;
			this.TbLatitudine.Text = "38.410558";
			this.TbLatitudine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.c1ThemeController1.SetTheme(this.TbLatitudine, "(default)");
			// 
			// label20
			// 
			this.label20.AutoSize = true;
			this.label20.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label20.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label20.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label20.Location = new System.Drawing.Point(13, 52);
			this.label20.Name = "label20";
			this.label20.Size = new System.Drawing.Size(25, 13);
			this.label20.TabIndex = 26;
			this.label20.Tag = "5018";
			this.label20.Text = "Lat.";
			this.c1ThemeController1.SetTheme(this.label20, "(default)");
			//
			// groupBox4
			// 
			this.groupBox4.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.groupBox4.Controls.Add(this.label9);
			this.groupBox4.Controls.Add(this.TBResponsabile);
			this.groupBox4.Controls.Add(this.label8);
			this.groupBox4.Controls.Add(this.TBOperatore);
			this.groupBox4.Controls.Add(this.label7);
			this.groupBox4.Controls.Add(this.TBCantiere);
			this.groupBox4.Controls.Add(this.label5);
			this.groupBox4.Controls.Add(this.TBCommittente);
			this.groupBox4.Controls.Add(this.label1);
			this.groupBox4.Controls.Add(this.dateTimePicker1);
			this.groupBox4.Controls.Add(this.TbDescrizione);
			this.groupBox4.Controls.Add(this.label66);
			this.groupBox4.Dock = System.Windows.Forms.DockStyle.Top;
			this.groupBox4.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.groupBox4.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.groupBox4.Location = new System.Drawing.Point(8, 8);
			this.groupBox4.Margin = new System.Windows.Forms.Padding(8);
			this.groupBox4.Name = "groupBox4";
			this.groupBox4.Size = new System.Drawing.Size(347, 377);
			this.groupBox4.TabIndex = 58;
			this.groupBox4.TabStop = false;
			this.groupBox4.Tag = "501";
			this.groupBox4.Text = "Dati generali";
			this.c1ThemeController1.SetTheme(this.groupBox4, "(default)");
			// 
			// label9
			// 
			this.label9.AutoSize = true;
			this.label9.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label9.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label9.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label9.Location = new System.Drawing.Point(5, 351);
			this.label9.Name = "label9";
			this.label9.Size = new System.Drawing.Size(30, 13);
			this.label9.TabIndex = 12;
			this.label9.Tag = "2722";
			this.label9.Text = "Data";
			this.c1ThemeController1.SetTheme(this.label9, "(default)");
			// 
			// TBResponsabile
			// 
			this.TBResponsabile.BackColor = System.Drawing.Color.White;
			this.TBResponsabile.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TBResponsabile.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TBResponsabile.Location = new System.Drawing.Point(79, 280);
			this.TBResponsabile.Multiline = true;
			this.TBResponsabile.Name = "TBResponsabile";
			this.TBResponsabile.Size = new System.Drawing.Size(261, 59);
			this.TBResponsabile.TabIndex = 5;
			this.c1ThemeController1.SetTheme(this.TBResponsabile, "(default)");
			// 
			// label8
			// 
			this.label8.AutoSize = true;
			this.label8.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label8.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label8.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label8.Location = new System.Drawing.Point(5, 283);
			this.label8.Name = "label8";
			this.label8.Size = new System.Drawing.Size(71, 13);
			this.label8.TabIndex = 10;
			this.label8.Tag = "2720";
			this.label8.Text = "Responsabile";
			this.c1ThemeController1.SetTheme(this.label8, "(default)");
			// 
			// TBOperatore
			// 
			this.TBOperatore.BackColor = System.Drawing.Color.White;
			this.TBOperatore.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TBOperatore.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TBOperatore.Location = new System.Drawing.Point(80, 215);
			this.TBOperatore.Multiline = true;
			this.TBOperatore.Name = "TBOperatore";
			this.TBOperatore.Size = new System.Drawing.Size(261, 59);
			this.TBOperatore.TabIndex = 4;
			this.c1ThemeController1.SetTheme(this.TBOperatore, "(default)");
			// 
			// label7
			// 
			this.label7.AutoSize = true;
			this.label7.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label7.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label7.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label7.Location = new System.Drawing.Point(6, 218);
			this.label7.Name = "label7";
			this.label7.Size = new System.Drawing.Size(54, 13);
			this.label7.TabIndex = 8;
			this.label7.Tag = "2719";
			this.label7.Text = "Operatore";
			this.c1ThemeController1.SetTheme(this.label7, "(default)");
			// 
			// TBCantiere
			// 
			this.TBCantiere.BackColor = System.Drawing.Color.White;
			this.TBCantiere.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TBCantiere.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TBCantiere.Location = new System.Drawing.Point(80, 150);
			this.TBCantiere.Multiline = true;
			this.TBCantiere.Name = "TBCantiere";
			this.TBCantiere.Size = new System.Drawing.Size(261, 59);
			this.TBCantiere.TabIndex = 3;
			this.c1ThemeController1.SetTheme(this.TBCantiere, "(default)");
			// 
			// label5
			// 
			this.label5.AutoSize = true;
			this.label5.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label5.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label5.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label5.Location = new System.Drawing.Point(6, 153);
			this.label5.Name = "label5";
			this.label5.Size = new System.Drawing.Size(32, 13);
			this.label5.TabIndex = 6;
			this.label5.Tag = "2721";
			this.label5.Text = "Zona";
			this.c1ThemeController1.SetTheme(this.label5, "(default)");
			// 
			// TBCommittente
			// 
			this.TBCommittente.BackColor = System.Drawing.Color.White;
			this.TBCommittente.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TBCommittente.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TBCommittente.Location = new System.Drawing.Point(80, 85);
			this.TBCommittente.Multiline = true;
			this.TBCommittente.Name = "TBCommittente";
			this.TBCommittente.Size = new System.Drawing.Size(261, 59);
			this.TBCommittente.TabIndex = 2;
			this.c1ThemeController1.SetTheme(this.TBCommittente, "(default)");
			// 
			// label1
			// 
			this.label1.AutoSize = true;
			this.label1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label1.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label1.Location = new System.Drawing.Point(6, 88);
			this.label1.Name = "label1";
			this.label1.Size = new System.Drawing.Size(65, 13);
			this.label1.TabIndex = 4;
			this.label1.Tag = "2716";
			this.label1.Text = "Committente";
			this.c1ThemeController1.SetTheme(this.label1, "(default)");
			// 
			// dateTimePicker1
			// 
			this.dateTimePicker1.Location = new System.Drawing.Point(80, 345);
			this.dateTimePicker1.Name = "dateTimePicker1";
			this.dateTimePicker1.Size = new System.Drawing.Size(260, 20);
			this.dateTimePicker1.TabIndex = 6;
			// 
			// TbDescrizione
			// 
			this.TbDescrizione.BackColor = System.Drawing.Color.White;
			this.TbDescrizione.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.TbDescrizione.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.TbDescrizione.Location = new System.Drawing.Point(80, 20);
			this.TbDescrizione.Multiline = true;
			this.TbDescrizione.Name = "TbDescrizione";
			this.TbDescrizione.Size = new System.Drawing.Size(261, 59);
			this.TbDescrizione.TabIndex = 1;
			this.c1ThemeController1.SetTheme(this.TbDescrizione, "(default)");
			// 
			// label66
			// 
			this.label66.AutoSize = true;
			this.label66.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label66.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label66.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label66.Location = new System.Drawing.Point(6, 23);
			this.label66.Name = "label66";
			this.label66.Size = new System.Drawing.Size(62, 13);
			this.label66.TabIndex = 0;
			this.label66.Tag = "900";
			this.label66.Text = "Descrizione";
			this.c1ThemeController1.SetTheme(this.label66, "(default)");
			//
			// WebBrowser1
			// 
			this.WebBrowser1.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.WebBrowser1.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.WebBrowser1.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.WebBrowser1.Location = new System.Drawing.Point(0, 0);
			this.WebBrowser1.Name = "WebBrowser1";
			this.WebBrowser1.SelectedLanguage = "IT";
			this.WebBrowser1.Size = new System.Drawing.Size(981, 554);
			this.WebBrowser1.TabIndex = 0;
			this.c1ThemeController1.SetTheme(this.WebBrowser1, "(default)");
			//
			// c1DockingTabPageInputDati
			// 
			this.c1DockingTabPageInputDati.Controls.Add(this.splitContainer1);
			this.c1DockingTabPageInputDati.Location = new System.Drawing.Point(25, 1);
			this.c1DockingTabPageInputDati.Name = "c1DockingTabPageInputDati";
			this.c1DockingTabPageInputDati.Size = new System.Drawing.Size(1352, 554);
			this.c1DockingTabPageInputDati.TabIndex = 0;
			this.c1DockingTabPageInputDati.Tag = "5016";
			this.c1DockingTabPageInputDati.Text = "Input dati";
			// 
			// c1DockingTabPageGrm
			// 
			this.c1DockingTabPageGrm.Controls.Add(this.splitContainer2);
			this.c1DockingTabPageGrm.Location = new System.Drawing.Point(25, 1);
			this.c1DockingTabPageGrm.Name = "c1DockingTabPageGrm";
			this.c1DockingTabPageGrm.Size = new System.Drawing.Size(1352, 554);
			this.c1DockingTabPageGrm.TabIndex = 1;
			this.c1DockingTabPageGrm.Tag = "5017";
			this.c1DockingTabPageGrm.Text = "Interpretazione";
			// 
			// splitContainer2
			// 
			this.splitContainer2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.splitContainer2.Dock = System.Windows.Forms.DockStyle.Fill;
			this.splitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
			this.splitContainer2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.splitContainer2.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.splitContainer2.Location = new System.Drawing.Point(0, 0);
			this.splitContainer2.Name = "splitContainer2";
			// 
			// splitContainer2.Panel1
			// 
			this.splitContainer2.Panel1.Controls.Add(this.splitContainer5);
			this.splitContainer2.Panel1.Controls.Add(this.panel2);
			// 
			// splitContainer2.Panel2
			// 
			this.splitContainer2.Panel2.Controls.Add(this.c1DockingTabTvTg);
			this.splitContainer2.Size = new System.Drawing.Size(1352, 554);
			this.splitContainer2.SplitterDistance = 363;
			this.splitContainer2.SplitterWidth = 8;
			this.splitContainer2.TabIndex = 0;
			this.c1ThemeController1.SetTheme(this.splitContainer2, "(default)");
			// 
			// splitContainer5
			// 
			this.splitContainer5.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.splitContainer5.Dock = System.Windows.Forms.DockStyle.Fill;
			this.splitContainer5.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.splitContainer5.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.splitContainer5.Location = new System.Drawing.Point(0, 37);
			this.splitContainer5.Name = "splitContainer5";
			this.splitContainer5.Orientation = System.Windows.Forms.Orientation.Horizontal;
			// 
			// splitContainer5.Panel1
			// 
			this.splitContainer5.Panel1.Controls.Add(this.c1FlexGridRis);
			// 
			// splitContainer5.Panel2
			// 
			this.splitContainer5.Panel2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(164)))), ((int)(((byte)(195)))), ((int)(((byte)(235)))));
			this.splitContainer5.Panel2.Controls.Add(this.c1FlexGridModuli);
			this.splitContainer5.Size = new System.Drawing.Size(363, 517);
			this.splitContainer5.SplitterDistance = 194;
			this.splitContainer5.TabIndex = 28;
			this.c1ThemeController1.SetTheme(this.splitContainer5, "(default)");
			//
			// c1FlexGridRis
			// 
			this.c1FlexGridRis.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Both;
			this.c1FlexGridRis.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None;
			this.c1FlexGridRis.BackColor = System.Drawing.Color.White;
			this.c1FlexGridRis.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle;
			this.c1FlexGridRis.ColumnInfo = "10,1,0,0,0,95,Columns:";
			this.c1FlexGridRis.Dock = System.Windows.Forms.DockStyle.Fill;
			this.c1FlexGridRis.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F);
			this.c1FlexGridRis.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.c1FlexGridRis.Location = new System.Drawing.Point(0, 0);
			this.c1FlexGridRis.Name = "c1FlexGridRis";
			this.c1FlexGridRis.Rows.DefaultSize = 19;
			this.c1FlexGridRis.ShowThemedHeaders = C1.Win.C1FlexGrid.ShowThemedHeadersEnum.Active;
			this.c1FlexGridRis.Size = new System.Drawing.Size(363, 194);
			this.c1FlexGridRis.StyleInfo = resources.GetString("c1FlexGridRis.StyleInfo");
			this.c1FlexGridRis.TabIndex = 25;
			this.c1ThemeController1.SetTheme(this.c1FlexGridRis, "(default)");
			this.c1FlexGridRis.BeforeEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.c1FlexGridRis_BeforeEdit);
			this.c1FlexGridRis.AfterEdit += new C1.Win.C1FlexGrid.RowColEventHandler(this.c1FlexGridRis_AfterEdit);
			this.c1FlexGridRis.MouseDown += new System.Windows.Forms.MouseEventHandler(this.c1FlexGridRis_MouseDown);
			// 
			// panel2
			// 
			this.panel2.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.panel2.Controls.Add(this.label6);
			this.panel2.Controls.Add(this.c1ButtonXY);
			this.panel2.Controls.Add(this.numericUpDownXYVel);
			this.panel2.Dock = System.Windows.Forms.DockStyle.Top;
			this.panel2.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.panel2.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.panel2.Location = new System.Drawing.Point(0, 0);
			this.panel2.Name = "panel2";
			this.panel2.Size = new System.Drawing.Size(363, 37);
			this.panel2.TabIndex = 27;
			this.c1ThemeController1.SetTheme(this.panel2, "(default)");
			//
			// label6
			// 
			this.label6.AutoSize = true;
			this.label6.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.label6.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.label6.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.label6.Location = new System.Drawing.Point(3, 9);
			this.label6.Name = "label6";
			this.label6.Size = new System.Drawing.Size(55, 13);
			this.label6.TabIndex = 26;
			this.label6.Tag = "5036";
			this.label6.Text = "XY ottimo:";
			this.c1ThemeController1.SetTheme(this.label6, "(default)");
			//
			// c1ButtonXY
			// 
			this.c1ButtonXY.Image = ((System.Drawing.Image)(Properties.Resources.AccessRefreshAllLists));
			this.c1ButtonXY.Location = new System.Drawing.Point(169, 7);
			this.c1ButtonXY.Name = "c1ButtonXY";
			this.c1ButtonXY.Size = new System.Drawing.Size(36, 23);
			this.c1ButtonXY.TabIndex = 17;
			this.c1ButtonXY.Tag = "";
			this.c1ThemeController1.SetTheme(this.c1ButtonXY, "(default)");
			this.c1ButtonXY.UseVisualStyleBackColor = true;
			this.c1ButtonXY.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007;
			this.c1ButtonXY.Click += new System.EventHandler(this.c1ButtonXY_Click);
			// 
			// numericUpDownXYVel
			// 
			this.numericUpDownXYVel.BackColor = System.Drawing.Color.White;
			this.numericUpDownXYVel.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
			this.numericUpDownXYVel.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(68)))), ((int)(((byte)(68)))), ((int)(((byte)(68)))));
			this.numericUpDownXYVel.Location = new System.Drawing.Point(84, 7);
			this.numericUpDownXYVel.Name = "numericUpDownXYVel";
			this.numericUpDownXYVel.Size = new System.Drawing.Size(79, 20);
			this.numericUpDownXYVel.TabIndex = 14;
			this.numericUpDownXYVel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right;
			this.c1ThemeController1.SetTheme(this.numericUpDownXYVel, "(default)");
			this.numericUpDownXYVel.ValueChanged += new System.EventHandler(this.numericUpDownXYVel_ValueChanged);

			//
			// c1DockingTabTvTg
			// 
			this.c1DockingTabTvTg.BackColor = System.Drawing.Color.FromArgb(((int)(((byte)(241)))), ((int)(((byte)(241)))), ((int)(((byte)(241)))));
			this.c1DockingTabTvTg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.c1DockingTabTvTg.Controls.Add(this.c1DockingTabPageFunzVel);
			this.c1DockingTabTvTg.Controls.Add(this.c1DockingTabPageFunzTP);
			this.c1DockingTabTvTg.Controls.Add(this.c1DockingTabPage5);
			this.c1DockingTabTvTg.Controls.Add(this.c1DockingTabPage3);
			this.c1DockingTabTvTg.Dock = System.Windows.Forms.DockStyle.Fill;
			this.c1DockingTabTvTg.HotTrack = true;
			this.c1DockingTabTvTg.Location = new System.Drawing.Point(0, 0);
			this.c1DockingTabTvTg.Name = "c1DockingTabTvTg";
		}

	}
}
