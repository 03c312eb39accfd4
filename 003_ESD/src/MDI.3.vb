' Extends the main ribbon form with dimension drawing on the CAD canvas, form start-up and
' shut-down, and reactions to canvas and tab events. Load prepares the canvas and panes, creates
' an empty project, opens an .esd file passed on the command line, fills the controls with
' CaricaDati, then runs the licence and update checks. The shared _currentProject is written back
' with SalvaDati before it is saved, drawn or calculated. The tab handler switches between the
' location view, the data tabs and the canvas.
Imports System.IO
Imports System.Threading

Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Draws a horizontal dimension: an arrow-capped line from x1 to x2 at height y, a label and
    ''' two end ticks from y - ds to y + dd. Example: y = 10, x1 = 0, x2 = 20 with the default ds =
    ''' dd = 1 gives the text anchored at x = 10 and ticks from y = 9 to y = 11.
    ''' </summary>
    Public Sub QuotaH(ByVal y As Double, ByVal x1 As Double, ByVal x2 As Double, ByVal hq As String, Optional ByVal ds As Double = 1, Optional ByVal dd As Double = 1)
        Dim oTxt As Dormeto.xDirectCad.DormeToCad.Objects.GCadText

        Dim l As Dormeto.xDirectCad.DormeToCad.Objects.GCadLine = Canvas1.ActiveDocument.AddLine(x1, y, x2, y, Color.Black)

        l.EndCap = Drawing2D.LineCap.ArrowAnchor
        l.StartCap = Drawing2D.LineCap.ArrowAnchor

        ' The text height is _scaleFactor, so labels follow the drawing scale; the next line moves
        ' the text left by half its measured width to centre it on the midpoint.
        oTxt = Canvas1.ActiveDocument.AddText(hq, (x1 + x2) * 0.5, y, _scaleFactor, 0, Color.Black)
        oTxt.InsertPoint.x = oTxt.InsertPoint.x - (Canvas1.ActiveDocument.TextWidth(oTxt.Text, oTxt.Height) * 0.5)

        Canvas1.ActiveDocument.AddLine(x1, y - ds, x1, y + dd, Color.Black)
        Canvas1.ActiveDocument.AddLine(x2, y - ds, x2, y + dd, Color.Black)
    End Sub

    ''' <summary>
    ''' Draws an angle dimension: an arc of radius 4 centred on (x, y) from ang1 to ang2, with
    ''' ToRadians converting the angles for Cos and Sin, and a label at the arc's mid angle.
    ''' </summary>
    Public Sub QuotaAngle(ByVal x As Double, ByVal y As Double, ByVal ang1 As Double, ByVal ang2 As Double, ByVal hq As String)
        Dim r As Single = 4
        Dim yt, xt As Double

        Canvas1.ActiveDocument.AddArc(x, y, r, ang1, ang2, Color.Black)

        xt = x + r * Math.Cos(ToRadians((ang1 + ang2) / 2))
        ' The label sits at the mid angle of the arc. For example, ang1 = 0 and ang2 = 60 give 30, so
        ' xt = x + 4·cos30 ≈ x + 3.46 and yt = y + 2.
        yt = y + r * Math.Sin(ToRadians((ang1 + ang2) / 2))
        Dim oTxt As Dormeto.xDirectCad.DormeToCad.Objects.GCadText = Canvas1.ActiveDocument.AddText(hq, xt, yt, _scaleFactor, 0, Color.Black)
        ' Lowers the label's insert point by half the measured text height, so the label's
        ' placement depends on its height.
        oTxt.InsertPoint.y = oTxt.InsertPoint.y - (Canvas1.ActiveDocument.TextHeight(oTxt.Text, oTxt.Height) * 0.5)
    End Sub

    Private Sub MDI_Activated(sender As Object, e As EventArgs) Handles Me.Activated


    End Sub

    Private Sub MDI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing


        ' Closing is cancelled only when the save prompt returns Cancel; any other answer lets the
        ' form close.
        If ShowMsgSaveBeforeClose() = DialogResult.Cancel Then
            e.Cancel = True
            Return
        End If

    End Sub

    Private Sub MDI_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim checkResult As Short
        Dim checkFlag1 As Boolean
        Dim checkFlag2 As Boolean

        PaneInformazioniVersioneWarning.Visible = False

        ' Any failure during set-up is shown in a message box, and the steps after the Try block
        ' still run.
        Try

            Canvas1.GuideLines = True

            Canvas1.BorderStyle = BorderStyle.None
            ' Layers are cleared and a new document is started before layer "0" is added, so the
            ' canvas begins with that single layer.
            Canvas1.ActiveDocument.Layers.Clear()
            Canvas1.ActiveDocument.NewDocument(True)

            Canvas1.ActiveDocument.Layers.Add(New Dormeto.xDirectCad.DormeToCad.Elements.GCadLayer("0"))

            Canvas1.ActiveDocument.SetAsDefaultCad()

            Canvas1.ActiveDocument.PathRetini = ""

            Canvas1.ActiveDocument.ForeColor = Color.Black

            Canvas1.Dock = DockStyle.Fill

            SplitContainer1.Dock = DockStyle.Fill

            C1DockingTab1.Dock = DockStyle.Fill

            GsControlWebBrowser1.Dock = DockStyle.Fill
            GsControlWebBrowser1.SelectedLanguage = Thread.CurrentThread.CurrentUICulture.Name.ToUpper()
            GsControlWebBrowser1.BringToFront()

            Dim newLabel As New Label()
            newLabel.Size = New Size(159, 23)
            newLabel.Location = New Point(32, 180)
            newLabel.Text = "New text"

            C1DockingTab1.VisualStyle = CType(10, C1.Win.C1Command.VisualStyle)

            UserControlLocalizzazione1.Dock = DockStyle.Fill
            UserControlVerifiche1.Dock = DockStyle.Fill

            ' An empty project is created first, so one exists when no usable file is given on the
            ' command line.
            Me.NewFile(True)
            '----------------------- AVVIO DEL PROGRAMMA ----------------------------------------------------

            If My.Application.CommandLineArgs.Count > 0 Then

                ' Only the first argument is used; it is opened when its lower-cased extension
                ' matches the project extension and the file exists.
                Dim ext As String = Path.GetExtension(My.Application.CommandLineArgs(0)).ToLower()

                If ext = ClassProgetto_Esd_file_extension Then

                    If File.Exists(My.Application.CommandLineArgs(0)) Then


                        _currentProject.FileName = My.Application.CommandLineArgs(0)

                        _currentProject.Open(_currentProject.FileName)
                        Me.Text = _currentProject.FileName


                    End If

                End If

            End If

            CaricaDati()


            RibbonTextBox1.Text = MLString.ml_string(183, "Elevazione")

            RibbonTextBoxCoordinate.Text = "(x...;y...)"
            Me.Text = Application.ProductName
            RibbonLabelVersione.Text = Application.ProductName & " " & Application.ProductVersion & " " & ClassRegistrazione.LicenzaGPA_WP.NameUser.ToUpper()

            'Aggiornamento

            'SaveSetting nome chiave, catalog key catalog key sub key registry sub key & assembly name
            SaveSetting(ClassPub.Aggiornamenti.KeyReg, KeyRegKeyAssmbly, KeyRegKeyAssmblyNumber, Application.ExecutablePath)
            SaveSetting(ClassPub.Aggiornamenti.KeyReg, KeyRegKeyAssmbly, KeyRegKeyAssmblyName, Application.ProductName)

            ' Lets pending window messages be processed before the splash form is closed.
            Application.DoEvents()


            FormSplsh.Close()

            ClassRegistrazione.LicenzaGPA_WP.CheckUpdateUserCor("", checkResult, checkFlag1, checkFlag2)
            ' A check result of 0 shows the activation window.
            If checkResult = 0 Then
                ClassRegistrazione.MostraFinestraAttivazioneGPA_WP(Module_Main.CultureName)
            End If

        Catch ew As Exception
            MsgBox(ew.ToString())
        End Try


        ' The button starts disabled and is handed to the update check along with the version
        ' label and warning pane.
        RibbonButtonVersioneEControllo.Enabled = False
        ClassPub.Aggiornamenti.Start(RibbonLabelVersione, PaneInformazioniVersioneWarning, RibbonButtonVersioneEControllo, Module_Main.CultureName, Me)

        ' The ribbon state is enabled only when tab 2 or 3 is selected.
        Call ControlStateRibbon(C1DockingTab1.SelectedIndex = 2 Or C1DockingTab1.SelectedIndex = 3)

        ' The cloud file controls use Italian when the UI culture is it-IT and English otherwise.
        _dropBoxControls = New GeoDropBoxLogin.ControlsManager(If(Thread.CurrentThread.CurrentUICulture.Name.ToUpper() = "IT-IT", GeoDropBoxLogin.classes.Languages.LanguageTags.Italian, GeoDropBoxLogin.classes.Languages.LanguageTags.English))
        _extraButton6 = AttachToC1Ribbon(_dropBoxControls, C1Ribbon1, True)
        AddHandler _dropBoxControls.GeoDropBoxOpenEvent, AddressOf ApriDaGeodropbox

    End Sub

    Private Sub PaneInformazioniVersioneWarning_MouseEnter(sender As Object, e As EventArgs) Handles PaneInformazioniVersioneWarning.MouseEnter
        ' The tooltip appears only when the update check has left a non-empty warning text.
        If Not String.IsNullOrEmpty(ClassPub.Aggiornamenti.WarningText) Then
            _hoverTooltip.ToolTipIcon = ToolTipIcon.Info
            _hoverTooltip.Show(ClassPub.Aggiornamenti.WarningText, C1StatusBar1)
        End If
    End Sub

    ''' <summary>
    ''' Opens a file chosen in the cloud explorer, shows its name in the title and reloads the
    ''' controls from it.
    ''' </summary>
    Private Sub ApriDaGeodropbox(sender As Object, filePath As String)

        _currentProject.Open(filePath)
        Me.Text = _currentProject.FileName
        Call CaricaDati()


    End Sub

    Private Sub RibbonButton5_Click_1(sender As System.Object, e As System.EventArgs) Handles RibbonButton5.Click

        ' With no file name yet, the project is saved as untitled.esd under ProgettoSLOPE in the
        ' startup folder.
        If _currentProject.FileName.Length = 0 Then
            _currentProject.FileName = Application.StartupPath & "\ProgettoSLOPE\untitled.esd"
        End If

        SalvaDati()
        ' The form title is set to the value returned by Save.
        Me.Text = _currentProject.Save(True)
        Dim filename__1 As String = _currentProject.FileName

        ' The explorer lists .esd files and receives the project's latitude, longitude and zone
        ' description.
        _dropBoxControls.ShowExplorer(filename__1, New String() {"*.esd"}, CStr(_currentProject.Localizzazione.Latitudine), CStr(_currentProject.Localizzazione.Longitudine), _currentProject.Localizzazione.DescrizioneZona)


    End Sub

    Private Sub Canvas1_Load(sender As Object, e As EventArgs) Handles Canvas1.Load

    End Sub

    Private Sub Canvas1_MouseDown(sender As Object, e As MouseEventArgs) Handles Canvas1.MouseDown
        ' A right-click resets the flag to False, passes it to Pan and then redraws.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            _hasUnsavedChanges = False
            Canvas1.Pan(_hasUnsavedChanges)
            DrawAll()

        End If


    End Sub

    Private Sub Canvas1_MouseMove(sender As Object, e As MouseEventArgs) Handles Canvas1.MouseMove
        Dim p As Dormeto.xDirectCad.DormeToCad.Coord

        p.x = e.X
        p.y = e.Y

        ' Mouse pixels are converted to drawing coordinates before they are shown.
        p = Canvas1.ActiveDocument.CoordPixCoordToReal(p)
        RibbonTextBoxCoordinate.Text = String.Format("(x{0};y{1})", ((p.x).ToString(DecimalFormatString)), ((p.y).ToString(DecimalFormatString)))

        ' The distance text is updated only while the distance toggle is pressed.
        If RibbonToggleButtonDistanza.Pressed = False Then
            Exit Sub
        End If
        RibbonTextBox1.Text = Canvas1.AngleDistance
    End Sub

    Private Sub RibbonButton8_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub C1DockingTab1_Click(sender As Object, e As EventArgs) Handles C1DockingTab1.Click
        ' The preview button is enabled only on tab 2.
        ControlStateRibbon(C1DockingTab1.SelectedIndex = 2 Or C1DockingTab1.SelectedIndex = 3)

        RibbonButtonPreview.Enabled = C1DockingTab1.SelectedIndex = 2

        Select Case C1DockingTab1.SelectedIndex
            Case 0

                'tab Localizzazione

                If LocalizzazioneImage Is Nothing = False Then
                    GsControlWebBrowser1.setImage(LocalizzazioneImage)
                Else
                    BtnLocalizzazione_Click(sender, e)
                End If

                GsControlWebBrowser1.BringToFront()
            Case 1

                'Tab dati Generali
                SalvaDati()

            Case 2

                'Tab CrossSection
                SalvaDati()

                Canvas1.BringToFront()
                Call DrawAll()

            Case 3

                'Tab Verifiche

                SalvaDati()

                ' Calculation runs before DrawAll, so the drawing reflects the new results.
                Call Calcola()
                Canvas1.BringToFront()
                Call DrawAll()

        End Select

    End Sub


End Class
