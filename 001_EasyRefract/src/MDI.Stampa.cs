/*
 * Builds the tables and pictures that this program prints, and handles ribbon, menu and form
 * events that redraw the charts and the section after an option changes. CreaMatriceRisultati and
 * CreaMatriceAltriParametri turn the per-layer data of ClassPub.Progetto into a string matrix with
 * a matching alignment matrix for a ClassPrintReport table. StampaGrafici fills the shared list
 * Blist with chart images chosen in FormCheckPreview, and then Document_PrintPage_Maps splits that
 * list over pages. _indexPrint keeps the next image to print between pages. _xins and _yins hold
 * the page origin, which the mouse handlers shift by dragging in the preview. Many redraws depend
 * on _indexSel, the shot currently shown.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Drawing.Imaging;
using System.Drawing.Printing;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using C1.Win.C1Chart;
using C1.Win.C1Command;
using C1.Win.C1Ribbon;
using Dormeto.Report;
using TXTextControl;
using Image = System.Drawing.Image;
using Point = System.Drawing.Point;

namespace EasyRefract
{
    public partial class MDI : C1RibbonForm
    {
        /// <summary>
        /// Fills M with row 0 as a header that has a layer number per column, rows 1 to N with the
        /// geophone positions, row N+1 with the velocity and row N+2 with the description, where N
        /// is the number of geophones. Column 0 holds the labels and each later column holds one
        /// layer in turn.
        /// </summary>
        private void CreaMatriceRisultati(out string[,] M, out ClassPrintReport.EnumAlign[,] Align)
        {
            // Running sum of layer thicknesses under each geophone, so each column shows the depth
            // measured from the surface and not the thickness of a single layer.
            var deltaX = new double[ClassPub.Progetto.PosizioniXGeofoni.Length];
            ENomeStrato strato_profondo = ClassPub.Progetto.GetStratoProfondo();
            // Geophone positions are read from the deepest layer, and their count sets the number
            // of data rows.
            double[] X_Geof = ClassPub.Progetto.stratiGRM[(int)strato_profondo].Xg;
            // N + 3 rows: the header, N geophone rows, the velocity row and the description row.
            M = new string[X_Geof.Length + 3, (int)strato_profondo + 1];
            Align = new ClassPrintReport.EnumAlign[X_Geof.Length + 3, (int)strato_profondo + 1];
            // Each column prints the velocity of the layer above its interface and then moves on
            // to that layer's Vn. The first column therefore shows VelocitaPrimoStrato.
            double velPrecedente = ClassPub.Progetto.VelocitaPrimoStrato;
            for (int i = 0; i < (int)strato_profondo; i++)
            {
                M[0, i + 1] = Lr(5045, "Strato") + " n. " + (i + 1).ToString();
                Align[0, i + 1] = ClassPrintReport.EnumAlign.CentroCentratoVerticalmente;
            }
            int col = 0;
            int row;
            row = 0;
            while (row < X_Geof.Length)
            {
                M[row + 1, col] = "G= " + X_Geof[row].ToString("0.0") + " [m]";
                Align[row + 1, col] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
                row++;
            }
            M[row + 1, col] = Lr(2562, "Velocità") + " [m/sec]";
            Align[row + 1, col] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[row + 2, col] = Lr(1700, "Descrizione");
            Align[row + 2, col] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            col++;
            double[] deltaTstr;
            for (var str = ENomeStrato.Str2; str <= strato_profondo + 1; str++)
            {
                deltaTstr = ClassPub.Progetto.stratiGRM[(int)str].Zg;
                // A layer whose Zg is null, or whose values are all zero or negative, counts as
                // absent. Its column gets "--" in place of depths, and deltaX is not changed.
                if (deltaTstr != null && deltaTstr.Max() > 0)
                {
                    row = 0;
                    while (row < X_Geof.Length)
                    {
                        // Example: Zg of 3.0 in the first layer and 5.0 in the next, at the same
                        // geophone, prints 3.0 and then 8.0.
                        deltaX[row] += deltaTstr[row];
                        M[row + 1, col] = deltaX[row].ToString("0.0");
                        Align[row + 1, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                        row++;
                    }
                    M[row + 1, col] = velPrecedente.ToString("0.0");
                    Align[row + 1, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                    velPrecedente = ClassPub.Progetto.stratiGRM[(int)str].Vn;
                }
                else
                {
                    // Dash columns are written only while col is still inside the result grid's
                    // column count. Past that, only the column counter moves on.
                    if (col < c1FlexGridRis.Cols.Count)
                    {
                        row = 0;
                        while (row < X_Geof.Length)
                        {
                            M[row + 1, col] = "--";
                            Align[row + 1, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                            row++;
                        }
                        M[row + 1, col] = velPrecedente.ToString("0.0");
                        Align[row + 1, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                        velPrecedente = ClassPub.Progetto.stratiGRM[(int)str].Vn;
                    }
                }
                // row equals X_Geof.Length on every path here, so row + 2 is always the
                // description row.
                if (col < c1FlexGridRis.Cols.Count)
                {
                    M[row + 2, col] = ClassPub.Progetto.stratiGRM[(int)str].Descrizione;
                    Align[row + 2, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                }
                col++;
            }
        }
        /// <summary>
        /// Fills a table of nine rows: the header, then Poisson's ratio, density, Vp, Vs, G0, Ed,
        /// M0 and Ey. Column 0 holds the labels and there is one column per layer from Str2 on. As
        /// in the results table, velPrecedente carries the velocity of the layer above into each
        /// column.
        /// </summary>
        private void CreaMatriceAltriParametri(out string[,] M, out ClassPrintReport.EnumAlign[,] Align)
        {
            var deltaX = new double[ClassPub.Progetto.PosizioniXGeofoni.Length]; // Le posizioni dei geofoni sono sempre uguali, quindi indifferente da quale strato guardarle
            ENomeStrato strato_profondo = ClassPub.Progetto.GetStratoProfondo();
            double[] X_Geof = ClassPub.Progetto.stratiGRM[(int)strato_profondo].Xg;
            M = new string[9, (int)strato_profondo + 1];
            Align = new ClassPrintReport.EnumAlign[X_Geof.Length + 3, (int)strato_profondo + 1];
            double velPrecedente = ClassPub.Progetto.VelocitaPrimoStrato;
            for (int i = 0; i < (int)strato_profondo; i++)
            {
                M[0, i + 1] = Lr(5045, "Strato") + " n. " + (i + 1).ToString();
                Align[0, i + 1] = ClassPrintReport.EnumAlign.CentroCentratoVerticalmente;
            }
            int col = 0;
            velPrecedente = ClassPub.Progetto.VelocitaPrimoStrato;
            M[1, 0] = Lr(1711, "Coefficiente di Poisson");
            Align[1, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[2, 0] = Lr(5047, "Densità") + " [kg/m³]";
            Align[2, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[3, 0] = "Vp [m/s]";
            Align[3, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[4, 0] = "Vs [m/s]";
            Align[4, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[5, 0] = "G0 [MPa]";
            Align[5, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[6, 0] = "Ed [Mpa]";
            Align[6, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[7, 0] = "M0 [MPa]";
            Align[7, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            M[8, 0] = "Ey [Mpa]";
            Align[8, 0] = ClassPrintReport.EnumAlign.SinistraCentratoVerticalmente;
            col = 1;
            for (var str = ENomeStrato.Str2; str <= strato_profondo + 1; str++)
            {
                double vp;
                // With P waves the carried velocity is used as Vp directly. Otherwise Vp is
                // derived from it and from the layer's Poisson ratio by ParametriTerreno.Vp.
                if (ClassPub.Progetto.TipoOnde == ETipoOnde.VP)
                {
                    vp = velPrecedente;
                    ClassPub.Progetto.ParametriTerreno.Vs(velPrecedente,ClassPub.Progetto.stratiGRM[(int)str].Poisson);
                }
                else
                {
                    vp = ClassPub.Progetto.ParametriTerreno.Vp(velPrecedente,ClassPub.Progetto.stratiGRM[(int)str].Poisson);
                }

                M[1, col] = ClassPub.Progetto.stratiGRM[(int)str].Poisson.ToString("0.00");
                Align[1, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                // Density comes either from DensitaAutomatica, estimated from the carried
                // velocity, or from the value stored on the layer, depending on the project
                // option.
                if (ClassPub.Progetto.StimaDensitaAutomatica)
                {
                    M[2, col] = ClassPub.Progetto.stratiGRM[(int)str].DensitaAutomatica(velPrecedente).ToString("0.00");
                    Align[2, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                }
                else
                {
                    M[2, col] = ClassPub.Progetto.stratiGRM[(int)str].Densita.ToString("0.00");
                    Align[2, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                }
                M[3, col] = vp.ToString("0.00");
                Align[3, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                M[4, col] = ClassPub.Progetto.stratiGRM[(int)str].Vs.ToString("0.00");
                Align[4, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                // The moduli are divided by 1000 before they are written into the rows labelled in
                // MPa.
                M[5, col] = (ClassPub.Progetto.stratiGRM[(int)str].G0 / 1000).ToString("0.00");
                Align[5, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                M[6, col] = (ClassPub.Progetto.stratiGRM[(int)str].Ed / 1000).ToString("0.00");
                Align[6, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                M[7, col] = (ClassPub.Progetto.stratiGRM[(int)str].M0 / 1000).ToString("0.00");
                Align[7, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                M[8, col] = (ClassPub.Progetto.stratiGRM[(int)str].Ey / 1000).ToString("0.00");
                Align[8, col] = ClassPrintReport.EnumAlign.DestraCentratoVerticalmente;
                // Moves the carried velocity to this layer so that the next column uses it.
                velPrecedente = ClassPub.Progetto.stratiGRM[(int)str].Vn;
                col++;
            }
        }

        /// <summary>
        /// Returns an empty string when value is empty, so a missing value adds nothing, not even
        /// its key. Otherwise it returns key, tab and value, then "[Unit]" if Unit is not empty,
        /// then CRLF if newline is set. For example ("Vp", "350", "m/s", true) gives
        /// "Vp\t350[m/s]\r\n". value and Unit must not be null, because their Length is read.
        /// </summary>
        private string CombineString(string Key, string value, string Unit, bool newline)
        {
            string retValue = "";
            if (value.Length > 0)
            {
                retValue = Key + "\t" + value;
                if (Unit.Length > 0)
                    retValue += "[" + Unit + "]";
                if (newline)
                    retValue += "\r\n";
            }
            return retValue;
        }
        
        private void MDI_FormClosing_1(object sender, FormClosingEventArgs e)
        {
            // Choosing Cancel, or a save that fails or is cancelled, stops the form from closing.
            // Temporary files are still deleted and the recent-files list is still saved.
            if (_fileModificato)
            {
                DialogResult dr = MessageBox.Show(Lr(5081, "Salvare il file prima di uscire?"), Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Information);
                if (dr == DialogResult.Yes)
                    e.Cancel = !save(_fileAperto);
                else if (dr == DialogResult.Cancel)
                    e.Cancel = true;
            }
            // Each temporary file is deleted on its own, and errors are ignored, so one file that
            // can't be deleted stops neither the others nor the closing.
            foreach (var tempName in _tempList)
            {
                try
                {
                    File.Delete(tempName);
                }
                catch (Exception)
                {
                }
            }
            // The recent-files list is saved to the user settings on every close attempt, even one
            // that is then cancelled.
            Properties.Settings.Default.FileRecenti = _ListaRecenti;
            Properties.Settings.Default.Save();
        }

        /// <summary>
        /// Sets up a maximised preview with drag handlers and then asks FormCheckPreview which
        /// pictures to include. On OK, Blist is rebuilt in a fixed order: zone, the chosen shots'
        /// traces, travel-time curves, velocity function, time-depth function, refractor section
        /// and 3D map. If the dialog is not confirmed, Blist keeps its earlier content and the
        /// preview still opens.
        /// </summary>
        private void StampaGrafici()
        {
            var printPreviewDialog1 = new PrintPreviewDialog();
            printPreviewDialog1.WindowState = FormWindowState.Maximized;
            printPreviewDialog1.PrintPreviewControl.BackColor = Color.FromArgb(164, 195, 235);
            printPreviewDialog1.UseAntiAlias = true;
            printPreviewDialog1.PrintPreviewControl.MouseMove += printPreviewDialog1_MouseMove;
            printPreviewDialog1.PrintPreviewControl.MouseDown += PrintPreviewControl_MouseDown;
            printPreviewDialog1.PrintPreviewControl.MouseUp += PrintPreviewControl_MouseUp;
            PrintPreview(printPreviewDialog1);
            var f = new FormCheckPreview();
            if (f.ShowDialog() == DialogResult.OK)
            {
                Image img = null;
                Blist = new List<Image>();
                // The section view is always saved as a 1920x1080 BMP under a temporary name, with
                // ".tmp" swapped for ".bmp". It is read back only if the refractor section was
                // chosen.
                string pathFileBitmapRifrattori = Path.GetTempFileName().Replace(".tmp", ".bmp");
                userControl11.axVDPro1.GetBitmapCurrentView(1920, 1080).Save(pathFileBitmapRifrattori, ImageFormat.Bmp);
                if (f.Zona())
                {
                    img = WebBrowser1.Draw();
                    
                    // When the browser gives no image, a blank 600x400 bitmap takes its place.
                    if (img == null)
                        Blist.Add(new Bitmap(600, 400));
                    else
                        Blist.Add(img);
                }
                // The shown shot and trace tab are saved here and restored after the loop, so
                // capturing each shot leaves the user's view as it was.
                int indexCurrentTraccia = _indexSel;

                int i = c1DockingTabtracceDromocrone.SelectedIndex;
                c1DockingTabtracceDromocrone.SelectedIndex = 0;
                // The flags are indexed by shot, so the array must hold at least pick.Count
                // entries.
                bool[] why = f.Traccia();
                for (int counter = 0; counter < ClassPub.Progetto.pick.Count; counter++)
                {
                    if (why[counter])
                    {
                        // Each chosen shot is made current and redrawn with its picks, and then
                        // the trace chart is captured as an image.
                        _indexSel = counter;
                        DisegnaTracce();
                        DisegnaPick();
                        img = c1ChartTracce.GetImage(ImageFormat.Bmp);
                        Blist.Add(img);
                    }
                }
                _indexSel = indexCurrentTraccia;
                DisegnaTracce();
                DisegnaPick();
                c1DockingTabtracceDromocrone.SelectedIndex = i;
                if (f.Dromocrone())
                {
                    img = c1ChartDromocrone.GetImage(ImageFormat.Bmp);
                    Blist.Add(img);
                }
                if (f.FV())
                {
                    img = c1ChartTV.GetImage(ImageFormat.Bmp);
                    Blist.Add(img);
                }

                if (f.FTP())
                {
                    img = c1ChartTG.GetImage(ImageFormat.Bmp);
                    Blist.Add(img);
                }

                if (f.Rifrattori())
                {
                    img = new Bitmap(pathFileBitmapRifrattori);
                    Blist.Add(img);
                }
                if (f.Mappa())
                {
                    img = c1Chart3D1.GetImage(ImageFormat.Bmp);
                    Blist.Add(img);
                }
            }
            printPreviewDialog1.ShowDialog();
        }

        /// <summary>
        /// Adds the drag distance to the page origin. For example, pressing at (100,50) and
        /// releasing at (130,20) moves _xins by +30 and _yins by -30. The preview is then
        /// invalidated, so the page is rendered again at the new origin.
        /// </summary>
        private void PrintPreviewControl_MouseUp(object sender, MouseEventArgs e)
        {
            _xend = e.X;
            _yend = e.Y;
            _xins += _xend - _xstart;
            _yins += _yend - _ystart;
            ((PrintPreviewControl)sender).InvalidatePreview();
        }

        /// <summary>
        /// Records where the drag started. PrintPreviewControl_MouseUp measures the move from this
        /// point.
        /// </summary>
        private void PrintPreviewControl_MouseDown(object sender, MouseEventArgs e)
        {
            ((PrintPreviewControl)sender).Cursor = Cursors.SizeAll;
            _xstart = e.X;
            _ystart = e.Y;
        }

        /// <summary>
        /// Create document and seting pagesetup
        /// </summary>
        /// <param name="printPreviewDialog1"></param>
        private void PrintPreview(System.Windows.Forms.PrintPreviewDialog printPreviewDialog1)
        {
            // A new document is created on each call, copies the printer settings of printDialog1
            // and renders through Document_PrintPage_Maps.
            printPreviewDialog1.Document = new PrintDocument();
            printPreviewDialog1.Document.PrinterSettings = printDialog1.PrinterSettings;
            printPreviewDialog1.Document.PrintPage += Document_PrintPage_Maps;
        }

        /// <summary>
        /// The move cursor is shown only while the right button is held. Otherwise the default
        /// cursor comes back.
        /// </summary>
        private void printPreviewDialog1_MouseMove(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
            {
                ((PrintPreviewControl)sender).Cursor = Cursors.SizeAll;
            }
            else
            {
                ((PrintPreviewControl)sender).Cursor = Cursors.Default;
            }
        }

        /// <summary>
        /// Print Page
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void Document_PrintPage_Maps(object sender, PrintPageEventArgs e)
        {
            // Scales each image to the margin width while keeping its aspect ratio, then stacks
            // the images from the drag origin with a 10-pixel gap. For example, a 1920x1080 image
            // on a 700-pixel width becomes 700x393. Images before _indexPrint were printed on
            // earlier pages and are not drawn again.
            if (Blist.Count == 0) return;
            int startingXOnPage = _xins;
            int startingYOnPage = _yins;
            for (int i = 0; i < Blist.Count; i++)
            {
                Image img = Blist[i];
                // An image with no height ends the print job here, without asking for another
                // page.
                if (img.Height <= 0)
                {
                    return;
                }
                float aspect = (float)img.Width / (float)img.Height;
                int widthNew = e.MarginBounds.Width;
                int heighNew = (int)(widthNew / aspect);
                Size newSize = new Size(width: widthNew, height: heighNew);
                var resized = new Bitmap(img, newSize);
                if (i >= _indexPrint)
                {
                    // The bottom of the image is checked against the height of the margin area. An
                    // image that doesn't fit is kept for the next page.
                    if (startingYOnPage + resized.Height > e.MarginBounds.Height)// controlliamo che non superi il limite inferiore di stampa del foglio
                    {
                        // If the first image of a page doesn't fit even on an empty page, the
                        // index moves past it so that pagination can't repeat forever. For
                        // example, with _indexPrint = 2 and image 2 too tall, the next page starts
                        // at image 3 and image 2 is left out.
                        if(i == _indexPrint)
                        {
                            i++; // for the antiloop!
                        }
                        _indexPrint = i;
                        e.HasMorePages = true;
                        return;
                    }
                    e.Graphics.DrawImage(resized, startingXOnPage, startingYOnPage);
                    startingYOnPage += resized.Height + 10;
                }
            }
            // The index is reset after the last page so that the next rendering, such as a preview
            // refresh or a real print, starts again from the first image.
            e.HasMorePages = false;
            _indexPrint = 0;
        }

        private void ribbonButtonAnteprima_Click(object sender, EventArgs e)
        {
            // Without an enabled licence function the preview does nothing.
            if (!ClassRegistrazione.FunzioneAbilitata())
                return;
            StampaGrafici();
        }

        private void c1ChartDromocrone_ShowTooltip(object sender, ShowTooltipEventArgs e)
        {
            // Only series elements get a custom tooltip. The mouse position is converted to client
            // coordinates and then to data coordinates of the series' group. It is shown as x with
            // no decimals and y with two to four. If the conversion fails, the tooltip is empty.
            if (sender is ChartDataSeries && c1ChartDromocrone.ToolTip.PlotElement == PlotElementEnum.Series)
            {
                var series = (ChartDataSeries)sender;
                Point p = Control.MousePosition;
                p = c1ChartDromocrone.PointToClient(p);
                double dataX = 0.0, dataY = 0.0;
                if (series.Group.CoordToDataCoord(p.X, p.Y, ref dataX, ref dataY))
                {
                    e.TooltipText = string.Format("{0}\nx = {1:0}\ny = {2:0.00##}",
                        series.Label, dataX, dataY);
                }
                else
                    e.TooltipText = "";
            }
        }

        private void ribbonButtonZoomPiu_Click(object sender, EventArgs e)
        {
            userControl11.axVDPro1.ZoomIn();
        }

        private void ribbonButtonZoomMeno_Click(object sender, EventArgs e)
        {
            userControl11.axVDPro1.ZoomOut();
        }

        private void ribbonButtonTutto_Click(object sender, EventArgs e)
        {
            userControl11.axVDPro1.ZoomAll();
        }

        private void ribbonButtonZoomWindow_Click(object sender, EventArgs e)
        {
            userControl11.axVDPro1.ZoomWindow();
        }

        private void ribbonButtonPan_Click(object sender, EventArgs e)
        {
            // _panAttivo is true only for the length of the Pan call and is cleared as soon as it
            // returns.
            _panAttivo = true;
            userControl11.axVDPro1.Pan(true);
            _panAttivo = false;
        }

        private void ribbonButtonRidisegna_Click(object sender, EventArgs e)
        {
            disegnaSezione();
        }

        /// <summary>
        /// After OK, the colour change redraws only the tab that needs it. Main tab 1 redraws
        /// traces and picks on sub-tab 0 or the travel-time curves on sub-tab 1. Any other tab is
        /// left as it is.
        /// </summary>
        private void ribbonButtonColori_Click(object sender, EventArgs e)
        {
            Form formC = new FormColori();
            formC.StartPosition = FormStartPosition.CenterScreen;
            if (formC.ShowDialog() == DialogResult.OK)
            {
                int i = c1DockingTab1.SelectedIndex;
                switch (i)
                {
                    case 1:
                        switch (c1DockingTabtracceDromocrone.SelectedIndex)
                        {
                            case 0:
                                DisegnaTracce();
                                DisegnaPick();
                                break;
                            case 1:
                                DisegnaDromocrone();
                                break;
                        }
                        break;
                }
            }
        }

        private void c1Command10_Click(object sender, ClickEventArgs e)
        {
            try
            {
                // Removes the breakpoints of the current shot's picks and redraws the curves. Any
                // exception is ignored, so the chart is then left as it was.
                ClassPub.Progetto.pick[_indexSel].removeInterruzioni();
                DisegnaDromocrone();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Adds all four header and footer kinds to the text control. The normal header gets a
        /// one-cell table with the project description above a bottom border. The first-page header
        /// gets a two-row table whose first cell holds the study string above a top border,
        /// followed by centred text with a page-number field. Both footers are cleared to empty
        /// text.
        /// </summary>
        private void AggiungiHeaderFooter(ClassPrintReport cStampa)
        {
            cStampa.getTxTextControl().HeadersAndFooters.Add(TXTextControl.HeaderFooterType.Header);
            cStampa.getTxTextControl().HeadersAndFooters.Add(TXTextControl.HeaderFooterType.Footer);
            cStampa.getTxTextControl().HeadersAndFooters.Add(TXTextControl.HeaderFooterType.FirstPageHeader);
            cStampa.getTxTextControl().HeadersAndFooters.Add(TXTextControl.HeaderFooterType.FirstPageFooter);
            var header = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.Header);
            var footer = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.Footer);
            var headerFirstPage = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.FirstPageHeader);
            var footerFirstPage = cStampa.getTxTextControl().HeadersAndFooters.GetItem(HeaderFooterType.FirstPageFooter);

            ClassDatiStudioTecnico ds = new ClassDatiStudioTecnico();

            // add table to header
            var tableHeader = header.Tables;
            tableHeader.Add(1, 1);
            tableHeader.GridLines = false;
            TableCell tableHeaderFirstCell = tableHeader.GetItem(0).Cells.GetItem(1, 1);
            tableHeaderFirstCell.Text = ClassPub.Progetto.Descrizione;
            tableHeaderFirstCell.CellFormat.BottomBorderWidth = 1;

            // add table to first page header
            var tableFirstPage = headerFirstPage.Tables;
            tableFirstPage.Add(2, 1);
            tableFirstPage.GridLines = false;
            TableCell tableFirstPageFirstCell = tableFirstPage.GetItem(0).Cells.GetItem(1, 1);
            tableFirstPageFirstCell.Text = ds.GetStringFooter();
            tableFirstPageFirstCell.CellFormat.TopBorderWidth = 1;

            // set the text on center
            headerFirstPage.Selection.Start = ds.GetStringFooter().Length;
            headerFirstPage.Selection.Text = " -   - ";
            headerFirstPage.Selection.Start = headerFirstPage.Selection.Text.Length - 5;
            headerFirstPage.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center;
            // and insert the field numeration at this point
            var pf = new PageNumberField(1, NumberFormat.ArabicNumbers);
            pf.Editable = false;
            pf.DoubledInputPosition = true;
            headerFirstPage.PageNumberFields.Add(pf);

            footer.Selection.Text = "";
            footerFirstPage.Selection.Text = "";
        }

        private void ribbonButtonDatiStudioTecnico_Click(object sender, EventArgs e)
        {
            Form formC = new FormDatiStudioTecnico();
            formC.StartPosition = FormStartPosition.CenterScreen;
            formC.ShowDialog();
        }

        private void c1ButtonAllegaFoto_Click(object sender, EventArgs e)
        {
            var openFileDialog1 = new OpenFileDialog();
            openFileDialog1.Filter = "File immagine (*.jpeg;*.jpg;*.bmp;*.png)|*.jpeg;*.jpg;*.bmp;*.png";
            if (openFileDialog1.ShowDialog() == DialogResult.OK)
            {
                // The project keeps a new Bitmap built from the loaded image, not the image first
                // read from the file.
                Image img = new Bitmap(openFileDialog1.FileName);
                ClassPub.Progetto.AllegatoImage = new Bitmap(img);
            }
        }

        private void c1ButtonEliminaAllegaFoto_Click(object sender, EventArgs e)
        {
            ClassPub.Progetto.AllegatoImage = null;
        }

        private void c1CommandRidisegna_Click(object sender, ClickEventArgs e)
        {
            ridisegna();
        }

        /// <summary>
        /// Redraws only the chart of the active tab. Main tab 1 redraws traces with picks or the
        /// travel-time curves. Main tab 2 redraws the velocity function, the time-depth function
        /// or, on sub-tabs 2 and 3, funzione_Z. Other tabs are not touched.
        /// </summary>
        private void ridisegna()
        {
            if (c1DockingTab1.SelectedIndex == 1)
            {
                switch (c1DockingTabtracceDromocrone.SelectedIndex)
                {
                    case 0:
                        DisegnaTracce();
                        DisegnaPick();
                        break;
                    case 1:
                        DisegnaDromocrone();
                        break;
                }
            }
            if (c1DockingTab1.SelectedIndex == 2)
            {
                ENomeStrato strato_profondo = ClassPub.Progetto.GetStratoProfondo();
                switch (c1DockingTabTvTg.SelectedIndex)
                {
                    case 0:
                        funzioneVelocita(strato_profondo);
                        break;
                    case 1:
                        funzioneTempoProfondita(strato_profondo);
                        break;
                    case 2:
                        funzione_Z(strato_profondo);
                        break;
                    case 3:
                        funzione_Z(strato_profondo);
                        break;
                }
            }
        }

        private void c1TextBox1_Validated(object sender, EventArgs e)
        {
            // The section is redrawn both when the box is validated and when Enter is pressed in
            // it.
            disegnaSezione();
        }

        private void c1TextBox1_KeyPress(object sender, KeyPressEventArgs e)
        {
        }

        private void c1TextBox1_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Enter)
            {
                disegnaSezione();
            }
        }

        private void ribbonNumericBoxTempoMaxVisualizzazioneTracce_ValueChanged(object sender, EventArgs e)
        {
            // The box value is divided by 1000 before it is stored, so 250 becomes 0.25, and the
            // traces are then redrawn.
            ClassPub.Progetto.TMaxTracce = (float)(ribbonNumericBoxTempoMaxVisualizzazioneTracce.Value / 1000);
            DisegnaTracce();
            DisegnaPick();
        }

        private void ribbonComboBoxVisualizzaTraccia_SelectedIndexChanged(object sender, EventArgs e)
        {
            DisegnaTracce();
            DisegnaPick();
        }

        private void ribbonComboBoxEvidenziaOnda_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Indexes 0, 1 and 2 choose positive, negative or no highlighted wave. Any other index
            // leaves the option as it was but still redraws.
            switch (ribbonComboBoxEvidenziaOnda.SelectedIndex)
            {
                case 0:
                    ClassOpzioniDisegno.Istanza().EvidenziaOnda = EEvidenziaOnda.Positiva;
                    break;
                case 1:
                    ClassOpzioniDisegno.Istanza().EvidenziaOnda = EEvidenziaOnda.Negativa;
                    break;
                case 2:
                    ClassOpzioniDisegno.Istanza().EvidenziaOnda = EEvidenziaOnda.Nessuna;
                    break;
            }
            DisegnaTracce();
            DisegnaPick();
        }

        private void ribbonNumericBoxAngoloSemicerchio_ValueChanged(object sender, EventArgs e)
        {
            // While _saltaEventi is set, the change is neither stored nor drawn. The same guard is
            // used by each drawing-option box below.
            if (_saltaEventi)
                return;
            ClassOpzioniDisegno.Istanza().AngoloSemicerchio = (int)ribbonNumericBoxAngoloSemicerchio.Value;
            // Any error while redrawing is ignored, so the new option value is kept even if the
            // section couldn't be drawn.
            try
            {
                disegnaSezione();
            }
            catch (Exception)
            {
            }
        }

        private void ribbonNumericBoxAltezzaTesto_ValueChanged(object sender, EventArgs e)
        {
            if (_saltaEventi)
                return;
            ClassOpzioniDisegno.Istanza().AltezzaTesto = (double)ribbonNumericBoxAltezzaTesto.Value;
            try
            {
                disegnaSezione();
            }
            catch (Exception)
            {
            }
        }

        private void ribbonNumericBoxSpessoreMax_ValueChanged(object sender, EventArgs e)
        {
            if (_saltaEventi)
                return;
            ClassOpzioniDisegno.Istanza().SpessoreMax = (double)ribbonNumericBoxSpessoreMax.Value;
            try
            {
                disegnaSezione();
            }
            catch (Exception)
            {
            }
        }

        private void ribbonNumericBoxScalaX_ValueChanged(object sender, EventArgs e)
        {
            if (_saltaEventi)
                return;
            ClassOpzioniDisegno.Istanza().ScalaX = (double)ribbonNumericBoxScalaX.Value;
            try
            {
                disegnaSezione();
            }
            catch (Exception)
            {
            }
        }

        private void ribbonNumericBoxScalaY_ValueChanged(object sender, EventArgs e)
        {
            if (_saltaEventi)
                return;
            ClassOpzioniDisegno.Istanza().ScalaY = (double)ribbonNumericBoxScalaY.Value;
            try
            {
                disegnaSezione();
            }
            catch (Exception)
            {
            }
        }

        private void ribbonButtonTesto_Click(object sender, EventArgs e)
        {
            // The corners of the drawing's maximum extent are read as left, top, right and bottom.
            var angoli = userControl11.axVDPro1.ActiveDocument.MaxExtendRect;
            double[] AngoliMaxPrec = { angoli.Left, angoli.Top, angoli.Right, angoli.Bottom };
            // An empty text block is anchored at the left-bottom corner of the extent. A block
            // that already has text keeps its pins.
            if (ClassPub.Progetto.BloccoTesto.Testo.Length == 0)
                ClassPub.Progetto.BloccoTesto.Pins = new object[2] { AngoliMaxPrec[0], AngoliMaxPrec[3] };

            Form formC = new FormTesto();
            if (formC.ShowDialog() == DialogResult.OK)
            {
                disegnaSezione();
            }
        }

        private void c1Command12_Click(object sender, ClickEventArgs e)
        {
            // The state is saved before the reversal so that it can be undone.
            ClassUndoRedo.SalvaStato();
            InvertiTracce();
        }

        private void InvertiTracce()
        {
            // Both the raw and the filtered trace lists of the current shot are reversed, so the
            // two lists keep the same order.
            ClassPub.Progetto.fle[_indexSel].Tracce.Reverse();
            ClassPub.Progetto.fleFiltrate[_indexSel].Tracce.Reverse();
            DisegnaTracce();
            DisegnaPick();
        }

        private void c1CommandRicaricaTracceOriginali_Click(object sender, ClickEventArgs e)
        {
            // The traces are reloaded, the display mode goes back to its first entry, and the
            // traces and picks are redrawn.
            ClassPub.Progetto.ResetTracce();
            c1ComboVisTracce.SelectedIndex = 0; // normal
            DisegnaTracce();
            DisegnaPick();
        }

        private void c1ContextMenu2_Popup(object sender, EventArgs e)
        {
            // Attivo solo per il tab delle dromocrone
            bool isTracce = (c1DockingTab1.SelectedIndex == 1) && (c1DockingTabtracceDromocrone.SelectedIndex == 1);
            c1CommandSep.Visible = isTracce;
            c1CommandEscludiSorgente.Visible = isTracce;
            c1CommandEscludiSorgente.Checked = ClassPub.Progetto.pick[_indexSel].EscludiSorgenteNellaRegressione;
            c1CommandSep2.Visible = isTracce;
            c1CommandAssegna2.Visible = isTracce;
            c1CommandSposta2.Visible = isTracce;
            c1CommandElimina2.Visible = isTracce;
            // The CAD preview entry is visible only when both of these pages are selected.
            if ((c1DockingTabPageGrm.IsSelected && c1DockingTabPage5.IsSelected))
                c1CommandPreviewCad.Visible = true;
            else
                c1CommandPreviewCad.Visible = false;
        }

        private void c1CommandEscludiSorgente_Click(object sender, ClickEventArgs e)
        {
            // The menu check and the shot's regression flag are toggled together, and the active
            // chart is redrawn to match.
            c1CommandEscludiSorgente.Checked = !c1CommandEscludiSorgente.Checked;
            ClassPub.Progetto.pick[_indexSel].EscludiSorgenteNellaRegressione = c1CommandEscludiSorgente.Checked;
            ridisegna();
        }

        /// <summary>
        /// Builds the per-trace gain table only when none exists yet. It holds one array per shot,
        /// with one factor of 1 per geophone. An existing table is kept as it is, even if the
        /// counts have changed since.
        /// </summary>
        private void checkAmplificazioneNull()
        {
            if (ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo == null)
            {
                ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo = new double[ClassPub.Progetto.fle.Count][];
                double[] PosizioniGeofoni = ClassPub.Progetto.PosizioniXGeofoni;
                for (int i = 0; i < ClassPub.Progetto.fle.Count; i++)
                {
                    ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i] = new double[PosizioniGeofoni.Length];
                    for (int j = 0; j < PosizioniGeofoni.Length; j++)
                    {
                        ClassOpzioniDisegno.Istanza().AmplificazioneTracceSingolo[i][j] = 1;
                    }
                }
            }
        }

        private void ribbonButtonAmplificazioneTracceSingole_Click(object sender, EventArgs e)
        {
            // Makes sure the gain table exists before the form opens. After OK, the traces are
            // redrawn only if the trace tab is showing.
            checkAmplificazioneNull();
            Form formC = new FormAmplificazioneTracce(_indexSel);
            formC.StartPosition = FormStartPosition.CenterScreen;
            if (formC.ShowDialog() == DialogResult.OK)
            {
                if (c1DockingTabtracceDromocrone.SelectedIndex == 0)
                {
                    DisegnaTracce();
                    DisegnaPick();
                }
            }
        }

        /// <summary>
        /// Clears the breakpoints of every shot, then runs the automatic regression first on the
        /// shot chosen by getIndexScoppioVicino(true). It then runs on each other shot that still
        /// has no breakpoints, so a shot that already got breakpoints while the first one ran is
        /// left as it is. maxstrati limits the number of layers, and the curves are redrawn at the
        /// end.
        /// </summary>
        private void CalcoloAutomaticoDromocrone(int maxstrati)
        {
            // Effettua un primo reset delle interruzioni per tutti gli scoppi
            for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
            {
                ClassPub.Progetto.pick[i].removeInterruzioni();
            }

            var indexInitial = getIndexScoppioVicino(true);

            ClassPub.Progetto.pick[indexInitial].AutoRegressione2(maxstrati);

            // Processamento degli scoppi
            for (int i = 0; i < ClassPub.Progetto.pick.Count; i++)
            {
                if (i != indexInitial && ClassPub.Progetto.pick[i].getNumInterruzioni() == 0)
                {
                    ClassPub.Progetto.pick[i].AutoRegressione2(maxstrati);
                }
            }

            // disegna
            DisegnaDromocrone();
        }

        private void c1CommandCalcoloAutomatrico2Strati_Click(object sender, ClickEventArgs e)
        {
            // The four menu entries differ only in the layer limit passed to the regression: 2, 3,
            // 4 or 5.
            CalcoloAutomaticoDromocrone(2);
        }

        private void c1CommandCalcoloAutomatrico3Strati_Click(object sender, ClickEventArgs e)
        {
            CalcoloAutomaticoDromocrone(3);
        }

        private void c1CommandCalcoloAutomatrico4Strati_Click(object sender, ClickEventArgs e)
        {
            CalcoloAutomaticoDromocrone(4);
        }

        private void c1CommandCalcoloAutomatrico5Strati_Click(object sender, ClickEventArgs e)
        {
            CalcoloAutomaticoDromocrone(5);
        }
    }
}
