' Edits the chart and report style options held in shared settings: colours, font name and sizes,
' four company header lines, a logo file and position, four field texts, label choices and print
' flags. Init fills those settings from liquiter.ini in the program folder, or from defaults, and
' clamps the font sizes. LoadDati then copies the settings into the controls, and SalvaDati copies
' the controls back and rewrites liquiter.ini. FileConfigurazione is the only code that reads or
' writes the settings file, so its SAVE and OPEN sequences define the file layout. The buttons
' export the current settings to another ini file, or import one and refresh the controls.
Imports System.Windows.Forms.Application
Imports System.IO
Imports C1.Win.C1FlexGrid
Imports VectorDraw.Geometry
Imports VectorDraw
Imports VectorDraw.Render

Friend Class FRM_OPZIONI
	Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Copies the shared settings into the controls. The combo lists are built in the Load handler,
    ''' so if this runs before Load no logo position gets selected. On Error Resume Next lets a
    ''' single assignment fail, such as an out-of-range SelectedIndex, while the remaining values
    ''' still load.
    ''' </summary>
    Public Sub LoadDati()
        On Error Resume Next
        ' Colours are stored as ARGB integers and rebuilt with Color.FromArgb; SalvaDati turns
        ' them back into integers with ToArgb.
        PickColorDatiSocieta.Value = Color.FromArgb(OpzioniGraficiDatiSocietaFontColor)
        PickColorBordo.Value = Color.FromArgb(OpzioniGrafici_ColoreBordo)
        PickColorRiempimento.Value = Color.FromArgb(OpzioniGrafici_ColoreRiempimento)
        ColorPickerTabelle.Value = Color.FromArgb(ColoreIntestazione1)
        PickColorCampi.Value = Color.FromArgb(OpzioniGrafici_FieldTextFontColor)
        PickColorIntestazioneGrafici.Value = Color.FromArgb(OpzioniGrafici_Intestazione_FontColor)
        ComboBoxFontGenerale.Text = OpzioniGraficiFontNameGenerale
        TxtRiga1.Text = OpzioniGraficiDatiSocieta(1)
        TxtRiga2.Text = OpzioniGraficiDatiSocieta(2)
        TxtRiga3.Text = OpzioniGraficiDatiSocieta(3)
        TxtRiga4.Text = OpzioniGraficiDatiSocieta(4)
        TxtLogoFileName.Text = LogoFileName
        ' Only two logo positions exist (left = 0, right = 1), so any larger stored value is
        ' forced to right. The next check keeps SelectedIndex within the loaded items, so with an
        ' empty list nothing is selected.
        If LogoPosizione > 1 Then LogoPosizione = 1
        If LogoPosizione <= ComboBoxPosLogo.Items.Count - 1 Then
            ComboBoxPosLogo.SelectedIndex = LogoPosizione
        End If
        TBoxField1.Text = OpzioniGrafici_FieldText(1)
        TBoxField2.Text = OpzioniGrafici_FieldText(2)
        TBoxField3.Text = OpzioniGrafici_FieldText(3)
        TBoxField4.Text = OpzioniGrafici_FieldText(4)

        ComboBoxFiledSize.Text = OpzioniGrafici_FieldFontSize
        ComboBoxIntestazioneGraficiFontSize.Text = OpzioniGrafici_Intestazione_FontSize
        ComboBoxColonnaStraTigraficaFontSize.Text = OpzioniGrafici_ColonnaStratigraficaFontsize
        ComboBoxTestGraficiFontSize.Text = OpzioniGrafici_TestiFontSize
        CmbEtichetteProfondita.Text = OpzioniGrafici_EtichetteProfondita
        ' The stored value is used directly as the index: 0 selects No and 1 selects the localised
        ' yes.
        ComboBoxEtichetteValori.SelectedIndex = OpzioniGrafici_EtichetteValori

        ' A zero header colour is replaced in the shared setting by RGB(219, 229, 241), the same
        ' default Init sets when no settings file exists.
        If ColoreIntestazione1 = 0 Then ColoreIntestazione1 = RGB(219, 229, 241)
        ' The print flags are integers cast to CheckState: 0 is unchecked, 1 checked and 2
        ' indeterminate.
        CheckBoxTabelleBordo.CheckState = ReportOpzioniStampaTabelleBordi
        CheckBoxInclusioneTeoria.CheckState = ReportOpzioniStampaTeoriaIncludi
        ChkStratigrafia.CheckState = OpzioniGrafici_Nascondi_Stratigrafia
        ComboBoxDatiSocietaFontSize.Text = OpzioniGraficiDatiSocietaFontSize
    End Sub

    ''' <summary>
    ''' Reads every control back into the shared settings, then rewrites liquiter.ini in the program
    ''' folder so the edits persist. There is no error trap here, so a failing conversion reaches
    ''' the caller; file errors are absorbed inside FileConfigurazione.
    ''' </summary>
    Public Sub SalvaDati()

        OpzioniGrafici_ColoreBordo = CType(PickColorBordo.Value, Color).ToArgb
        OpzioniGrafici_ColoreRiempimento = CType(PickColorRiempimento.Value, Color).ToArgb
        OpzioniGrafici_Intestazione_FontColor = CType(PickColorIntestazioneGrafici.Value, Color).ToArgb
        ColoreIntestazione1 = CType(ColorPickerTabelle.Value, Color).ToArgb

        OpzioniGrafici_FieldTextFontColor = CType(PickColorCampi.Value, Color).ToArgb
        OpzioniGraficiDatiSocietaFontColor = CType(PickColorDatiSocieta.Value, Color).ToArgb
        OpzioniGraficiFontNameGenerale = ComboBoxFontGenerale.Text
        OpzioniGraficiDatiSocieta(1) = TxtRiga1.Text
        OpzioniGraficiDatiSocieta(2) = TxtRiga2.Text
        OpzioniGraficiDatiSocieta(3) = TxtRiga3.Text
        OpzioniGraficiDatiSocieta(4) = TxtRiga4.Text
        LogoFileName = TxtLogoFileName.Text
        ' SelectedIndex is -1 when nothing is selected, and that value is stored as is; LoadDati
        ' then selects nothing for it.
        LogoPosizione = ComboBoxPosLogo.SelectedIndex
        ' The font size text becomes a number through ValR; the next Init keeps each size only if
        ' it is above 0 and at most 5.
        OpzioniGraficiDatiSocietaFontSize = ValR(ComboBoxDatiSocietaFontSize.Text)
        OpzioniGrafici_FieldText(1) = TBoxField1.Text
        OpzioniGrafici_FieldText(2) = TBoxField2.Text
        OpzioniGrafici_FieldText(3) = TBoxField3.Text
        OpzioniGrafici_FieldText(4) = TBoxField4.Text
        OpzioniGrafici_FieldFontSize = ValR(ComboBoxFiledSize.Text)
        OpzioniGrafici_Intestazione_FontSize = ValR(ComboBoxIntestazioneGraficiFontSize.Text)
        OpzioniGrafici_ColonnaStratigraficaFontsize = ValR(ComboBoxColonnaStraTigraficaFontSize.Text)
        OpzioniGrafici_TestiFontSize = ValR(ComboBoxTestGraficiFontSize.Text)
        OpzioniGrafici_EtichetteValori = ComboBoxEtichetteValori.SelectedIndex
        OpzioniGrafici_EtichetteProfondita = ValR(CmbEtichetteProfondita.Text)
        ' CheckState is stored as its integer value 0, 1 or 2.
        ReportOpzioniStampaTabelleBordi = CheckBoxTabelleBordo.CheckState
        ReportOpzioniStampaTeoriaIncludi = CheckBoxInclusioneTeoria.CheckState
        OpzioniGrafici_Nascondi_Stratigrafia = ChkStratigrafia.CheckState
        FileConfigurazione(My.Application.Info.DirectoryPath & "\liquiter.ini", "SAVE")

    End Sub

    ''' <summary>
    ''' Prepares the shared settings at startup, before LoadDati shows them. If liquiter.ini exists,
    ''' its values are read; otherwise built-in defaults are set, including four field texts
    ''' produced by ShortCodeSingleRows. Both paths end with the same checks on font name and sizes.
    ''' </summary>
    Public Sub Init()
        Dim StrOk As Object = ""

        Dim StrInvio As Object = ""
        Dim StrTab As Object = ""
        Dim StrDisp As Object = ""
        Dim Sstringa As String = ""
        If File.Exists(My.Application.Info.DirectoryPath & "\liquiter.ini") Then
            FileConfigurazione(My.Application.Info.DirectoryPath & "\liquiter.ini", "OPEN")
            ' If the first field text is empty after loading, it is replaced by a localised hint
            ' taken from Lr with id 463.
            If OpzioniGrafici_FieldText(1) = "" Then OpzioniGrafici_FieldText(1) = Lr(463, "Da Opzioni grafici e Report asssegnare questi campi")
        Else
            OpzioniGraficiFontNameGenerale = "Tahoma"
            OpzioniGraficiDatiSocietaFontSize = 0.1
            OpzioniGrafici_Intestazione_FontSize = 0.1
            OpzioniGrafici_ColonnaStratigraficaFontsize = 0.1
            OpzioniGrafici_TestiFontSize = 0.1
            ' ShortCodeSingleRows fills the four ByRef Object variables, which become field texts
            ' 1 to 4; field 5 gets the empty Sstringa.
            ShortCodeSingleRows(StrOk, StrTab, StrDisp, StrInvio)
            OpzioniGrafici_FieldFontSize = 0.1
            OpzioniGrafici_FieldText(1) = StrOk
            OpzioniGrafici_FieldText(2) = StrTab
            OpzioniGrafici_FieldText(3) = StrDisp
            OpzioniGrafici_FieldText(4) = StrInvio
            OpzioniGrafici_FieldText(5) = Sstringa
            If ColoreIntestazione1 = 0 Then ColoreIntestazione1 = RGB(219, 229, 241)

            ReportOpzioniStampaTeoriaIncludi = 1
            ReportOpzioniStampaTabelleBordi = 1
        End If
        ' An empty font name falls back to Arial. Each font size must lie above 0 and at most 5,
        ' otherwise it resets to 0.1: for example 7.5 and 0 both become 0.1, while 2.3 is kept.
        If Len(OpzioniGraficiFontNameGenerale) = 0 Then OpzioniGraficiFontNameGenerale = "Arial"
        If OpzioniGrafici_FieldFontSize > 5# Or OpzioniGrafici_FieldFontSize <= 0# Then OpzioniGrafici_FieldFontSize = 0.1
        If OpzioniGraficiDatiSocietaFontSize > 5# Or OpzioniGraficiDatiSocietaFontSize <= 0# Then OpzioniGraficiDatiSocietaFontSize = 0.1
        If OpzioniGrafici_Intestazione_FontSize > 5# Or OpzioniGrafici_Intestazione_FontSize <= 0# Then OpzioniGrafici_Intestazione_FontSize = 0.1
        If OpzioniGrafici_TestiFontSize > 5# Or OpzioniGrafici_TestiFontSize <= 0# Then OpzioniGrafici_TestiFontSize = 0.1
        If OpzioniGrafici_ColonnaStratigraficaFontsize > 5# Or OpzioniGrafici_ColonnaStratigraficaFontsize <= 0# Then OpzioniGrafici_ColonnaStratigraficaFontsize = 0.1

    End Sub
    ''' <summary>
    ''' Lets the user pick a .bmp or .jpg logo. The path is taken only if the file exists, so a
    ''' cancelled dialog, whose FileName is empty, leaves the text box unchanged. The choice reaches
    ''' the settings only when SalvaDati runs.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click


        On Error GoTo L0
        Dim DlgOpen As New OpenFileDialog
        With DlgOpen
            .Filter = "image (*.bmp;*.jpg)|*.bmp;*.jpg"
            .ShowDialog()
        End With
        If IO.File.Exists(DlgOpen.FileName) Then TxtLogoFileName.Text = DlgOpen.FileName
        Exit Sub
' Any runtime error in the dialog jumps here, and the handler returns without further action.
L0:
        If Err.Number = 2 Then
        Else
        End If
    End Sub
    Public Sub Copia()
    End Sub

    ''' <summary>
    ''' Double-clicking the control's own surface fills the four company lines with sample text; as
    ''' with any edit, this is stored only through SalvaDati.
    ''' </summary>
    Private Sub FRM_OPZIONI_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.DoubleClick
        TxtRiga1.Text = "Studio Esempio"
        TxtRiga2.Text = "Via Roma, 1"
        TxtRiga3.Text = "00100 Città (XX)"
        TxtRiga4.Text = "http://www.studio.example info@studio.example"
    End Sub

    ''' <summary>
    ''' Builds the fixed items of every combo and the localised labels. It must run before LoadDati,
    ''' whose indexes and texts refer to these items.
    ''' </summary>
    Private Sub FRM_OPZIONI_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim MsgDegreeLr As String
        Dim Temp As String

        SetToolTip()

        ' Depth label choices are 0, 25, 50 and 100; SalvaDati stores the chosen text as a number.
        With CmbEtichetteProfondita
            .Items.Clear()
            .Items.Add(CStr(0))
            .Items.Add("25")
            .Items.Add("50")
            .Items.Add("100")
        End With

        Label11_panel.Text = Lr(450, "Style grafici") & "-" & UCase(Lr(145, "Report"))

        Dim TT As New ToolTip
        TT.SetToolTip(ComboBoxEtichetteValori, Lr(455, "Etichette valori"))


        Temp = "SHORT CODE: "
        For j = 1 To UBound(SHORTCODE)
            Temp = Temp & "  " & SHORTCODE(j)
        Next
        Label14.Text = Temp
        ' Arial and Tahoma are added first, followed by every installed family, so both names can
        ' appear twice. Index 0 selects Arial until LoadDati sets the saved name.
        With ComboBoxFontGenerale
            .Items.Clear()
            .Items.Add("Arial")
            .Items.Add("Tahoma")
            Dim pfc As New System.Drawing.Text.InstalledFontCollection
            Dim pfam() As FontFamily = pfc.Families
            Dim ffam As FontFamily

            For Each ffam In pfam
                .Items.Add(ffam.Name)
            Next

            .SelectedIndex = 0

        End With

        ' Size lists start at 0.10 and grow in steps of 0.1, formatted with two decimals, until
        ' the value exceeds 10. Because i is a Single summed repeatedly, rounding decides whether
        ' 10.00 is the last entry. The same loop fills the other size combos below.
        With ComboBoxDatiSocietaFontSize
            .Items.Clear()
            Dim i As Single = 0.1
            Do
                .Items.Add(i.ToString("0.00"))
                i = i + 0.1
            Loop Until i > 10
            .SelectedIndex = 0
        End With

        With ComboBoxFiledSize
            .Items.Clear()
            Dim i As Single = 0.1
            Do
                .Items.Add(i.ToString("0.00"))
                i = i + 0.1
            Loop Until i > 10
            .SelectedIndex = 0
        End With
        With ComboBoxIntestazioneGraficiFontSize
            .Items.Clear()
            Dim i As Single = 0.1
            Do
                .Items.Add(i.ToString("0.00"))
                i = i + 0.1
            Loop Until i > 10
            .SelectedIndex = 0
        End With
        ' Index 0 is No and index 1 the localised yes; LoadDati and SalvaDati use this index as
        ' the stored value.
        With ComboBoxEtichetteValori
            .Items.Clear()
            .Items.Add("No")
            .Items.Add(Lr(502, "Si"))
            .SelectedIndex = 0
        End With
        With ComboBoxColonnaStraTigraficaFontSize
            .Items.Clear()
            Dim i As Single = 0.1
            Do
                .Items.Add(i.ToString("0.00"))
                i = i + 0.1
            Loop Until i > 10
            .SelectedIndex = 0
        End With
        With ComboBoxTestGraficiFontSize
            .Items.Clear()
            Dim i As Single = 0.1
            Do
                .Items.Add(i.ToString("0.00"))
                i = i + 0.1
            Loop Until i > 10
            .SelectedIndex = 0
        End With
        ' Index 0 is left and 1 is right, matching the limit LoadDati puts on LogoPosizione.
        With ComboBoxPosLogo
            .Items.Clear()
            .Items.Add(Lr(125, "Sinistra"))
            .Items.Add(Lr(126, "Destra"))
            .SelectedIndex = 0
        End With
        MsgDegreeLr = Lr(447, "Riga") & "..."
        LabelRiga1.Text = MsgDegreeLr & "1"
        LabelRiga2.Text = MsgDegreeLr & "2"
        LabelRiga3.Text = MsgDegreeLr & "3"
        LabelRiga4.Text = MsgDegreeLr & "4"
    End Sub

    ''' <summary>
    ''' Uses sequential VB file I/O. SAVE writes 28 comma-separated values with WriteLine, and OPEN
    ''' reads them back with Input in the same order, so adding or moving a setting means changing
    ''' both sequences identically. An empty name exits at once; an Operatore other than SAVE or
    ''' OPEN does nothing.
    ''' </summary>
    Public Sub FileConfigurazione(ByRef Fn As String, ByRef Operatore As String)
        '----------------------------------------------------------------------
        'DESCRIZIONE:           Salvataggio apertura dati configurazione
        '
        'PARAMETRI:
        '    Fn - nome del file } "OPEN" Carica dati da file "SAVE" Invio dati file }
        '
        'VALORE RESTITUITO:     nessuno
        '----------------------------------------------------------------------
        Dim iFree As Short

        ' With Resume Next, a short or damaged file does not stop loading: an Input that fails
        ' leaves its variable unchanged, and the following reads and FileClose still run.
        On Error Resume Next
        If Fn.Length = 0 Then Exit Sub
        ' FreeFile returns a file number not currently in use, so this does not collide with other
        ' open files.
        iFree = FreeFile()
        Select Case Operatore
            Case "SAVE"
                FileOpen(iFree, Fn, OpenMode.Output)
                ' WriteLine quotes strings and separates values with commas, which is the form
                ' Input expects when reading them back one at a time.
                WriteLine(iFree, OpzioniGraficiFontNameGenerale, LogoFileName, LogoPosizione)
                WriteLine(iFree, OpzioniGraficiDatiSocietaFontSize)
                WriteLine(iFree, OpzioniGraficiDatiSocietaFontColor)
                For j = 1 To 4
                    WriteLine(iFree, OpzioniGraficiDatiSocieta(j))
                Next

                ' OpzioniGrafici_FieldFontColor is written here, while the colour edited on screen
                ' is OpzioniGrafici_FieldTextFontColor, which is saved last.
                WriteLine(iFree, OpzioniGrafici_FieldFontSize, OpzioniGrafici_FieldFontColor)
                For j = 1 To 4
                    WriteLine(iFree, OpzioniGrafici_FieldText(j))
                Next
                WriteLine(iFree, OpzioniGrafici_Intestazione_FontSize)
                WriteLine(iFree, OpzioniGrafici_Intestazione_FontColor)
                WriteLine(iFree, OpzioniGrafici_ColoreBordo)
                WriteLine(iFree, OpzioniGrafici_ColoreRiempimento)
                WriteLine(iFree, OpzioniGrafici_ColonnaStratigraficaFontsize)
                WriteLine(iFree, OpzioniGrafici_TestiFontSize)
                WriteLine(iFree, OpzioniGrafici_EtichetteValori)
                ' Three values go on one line; OPEN reads them as three separate Inputs in the
                ' same order.
                WriteLine(iFree, ReportOpzioniStampaTeoriaIncludi, ColoreIntestazione1, ReportOpzioniStampaTabelleBordi)
                WriteLine(iFree, OpzioniGrafici_EtichetteProfondita)
                WriteLine(iFree, OpzioniGrafici_Nascondi_Stratigrafia)
                WriteLine(iFree, OpzioniGrafici_FieldTextFontColor)
                FileClose(iFree)
            Case "OPEN"
                FileOpen(iFree, Fn, OpenMode.Input)
                Input(iFree, OpzioniGraficiFontNameGenerale)
                Input(iFree, LogoFileName)
                Input(iFree, LogoPosizione)
                Input(iFree, OpzioniGraficiDatiSocietaFontSize)
                Input(iFree, OpzioniGraficiDatiSocietaFontColor)
                For j = 1 To 4
                    Input(iFree, OpzioniGraficiDatiSocieta(j))
                Next

                Input(iFree, OpzioniGrafici_FieldFontSize)
                Input(iFree, OpzioniGrafici_FieldFontColor)
                For j = 1 To 4
                    Input(iFree, OpzioniGrafici_FieldText(j))
                Next
                Input(iFree, OpzioniGrafici_Intestazione_FontSize)
                Input(iFree, OpzioniGrafici_Intestazione_FontColor)
                Input(iFree, OpzioniGrafici_ColoreBordo)
                Input(iFree, OpzioniGrafici_ColoreRiempimento)
                Input(iFree, OpzioniGrafici_ColonnaStratigraficaFontsize)
                Input(iFree, OpzioniGrafici_TestiFontSize)
                Input(iFree, OpzioniGrafici_EtichetteValori)
                Input(iFree, ReportOpzioniStampaTeoriaIncludi)
                Input(iFree, ColoreIntestazione1)
                Input(iFree, ReportOpzioniStampaTabelleBordi)
                Input(iFree, OpzioniGrafici_EtichetteProfondita)
                Input(iFree, OpzioniGrafici_Nascondi_Stratigrafia)
                Input(iFree, OpzioniGrafici_FieldTextFontColor)
                FileClose(iFree)
        End Select
    End Sub

    Private Sub Label14_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Label14.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps modifier flags above the low 16 bits. Integer division by &H10000 gives 1
        ' for Shift, 2 for Control and 4 for Alt, added together, so Shift = 2 means Ctrl alone
        ' with C.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.C And Shift = 2 Then
        End If
    End Sub

    ''' <summary>
    ''' Attaches a balloon tooltip to the export button, with a localised explanation of the saved
    ''' style file split onto two lines.
    ''' </summary>
    Private Sub SetToolTip()

        Dim s As Object
        Dim tips As System.Windows.Forms.ToolTip
        Dim MySpacePosition As Integer
        Dim PrimaRiga, SecondaRiga As String
        Const wWidth As Integer = 100

        s = Lr(461, "Questo file contiene delle informazioni sullo style. Per attivarlo sarà sufficiente spostare il file salvato nella cartella di installazione del programma. Questa funzionalità è utile se il programma viene reinstallato o  spostato su altro pc.")

        tips = New System.Windows.Forms.ToolTip()

        ' The tip appears after one second, stays for five seconds, and reappears after half a
        ' second when moving between controls. ShowAlways shows it even while the form is not
        ' active.
        tips.AutoPopDelay = 5000
        tips.InitialDelay = 1000
        tips.ReshowDelay = 500

        tips.IsBalloon = True
        tips.ToolTipIcon = ToolTipIcon.Info
        tips.UseFading = True
        tips.ShowAlways = True

        ' Breaks the text at the first space at or after index 100. If that space is at index 104,
        ' the first line holds characters 0 to 103 and the second line starts with the space.
        MySpacePosition = s.IndexOf(" ", wWidth)
        SecondaRiga = s.Substring(MySpacePosition, s.Length - MySpacePosition)
        PrimaRiga = s.Substring(0, MySpacePosition)
        s = PrimaRiga & Environment.NewLine & SecondaRiga

        tips.SetToolTip(PushButtonVerifica, s)
    End Sub


    ''' <summary>
    ''' Exports the current shared settings, not unsaved edits in the controls, to a chosen .ini
    ''' file that Button1 can import later. A cancelled dialog leaves FileName empty, so
    ''' FileConfigurazione returns at once.
    ''' </summary>
    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        On Error GoTo L0
        Dim DlgOpen As New SaveFileDialog
        With DlgOpen
            .Filter = "File ini (*.ini)|*.ini"
            .OverwritePrompt = True
            .ShowDialog()
        End With

        FileConfigurazione(DlgOpen.FileName, "SAVE")
        Exit Sub
L0:
        If Err.Number = 2 Then
        Else
        End If
    End Sub

    ''' <summary>
    ''' Imports an .ini file into the shared settings and refreshes the controls through LoadDati;
    ''' liquiter.ini itself changes only when SalvaDati runs. The existence check also skips a
    ''' cancelled dialog.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error GoTo L0
        Dim Sstringa As String

        Dim DlgOpen As New OpenFileDialog
        With DlgOpen
            .Filter = "File ini (*.ini)|*.ini"
            .ShowDialog()
        End With
        Sstringa = DlgOpen.FileName
        If IO.File.Exists(Sstringa) Then
            FileConfigurazione(Sstringa, "OPEN")
            LoadDati()
        End If
        Exit Sub
L0:
        If Err.Number = 2 Then
        Else
        End If

    End Sub
End Class
