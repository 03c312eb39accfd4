' Calculates a lateral spreading displacement from soil and earthquake inputs and builds a
' printable report of it inside an embedded text control. The input values live in shared
' variables outside the control: LoadDati copies them into the text boxes, and SalvaDati copies
' the boxes back. The two buttons call SalvaDati first, then LateralSpreading, which reads only
' those shared variables, and then show the result. The report button also shows the Pict_Esporta
' panel and fills the text control, and the print, copy, cut, paste and save actions act only
' while that panel is visible.
Imports System.Windows.Forms

Partial Class FRM_LATERALSPREADING
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Fills every box from the shared variables, including the last computed displacement, so the
    ''' control shows the state left by the previous SalvaDati or calculation.
    ''' </summary>
    Public Sub LoadDati()
        Tb_Spessore.Text = LateralSpreading_Spessore
        Tb_ContenutoMedioFini.Text = LateralSpreading_ContenutoMedioFini
        Tb_DimensioneGrani.Text = LateralSpreading_DimensioneGrani
        Tb_PendenzaTerreno.Text = LateralSpreading_PendenzaTerreno
        Tb_magnitudo.Text = LateralSpreading_magnitudo
        Tb_DistanzaEpicentrale.Text = LateralSpreading_DistanzaEpicentrale
        Tb_RapportoHL.Text = LateralSpreading_Tb_RapportoHL
        Tb_Spostamentolaterale.Text = LateralSpreading_Valore
    End Sub
    ''' <summary>
    ''' Must run before LateralSpreading, because the calculation reads the shared variables and not
    ''' the text boxes.
    ''' </summary>
    Public Sub SalvaDati()
        ' The boxes are read back with ValR, the same way as the displacement box.
        LateralSpreading_Spessore = ValR(Tb_Spessore.Text)
        LateralSpreading_ContenutoMedioFini = ValR(Tb_ContenutoMedioFini.Text)
        LateralSpreading_DimensioneGrani = ValR(Tb_DimensioneGrani.Text)
        LateralSpreading_PendenzaTerreno = ValR(Tb_PendenzaTerreno.Text)
        LateralSpreading_magnitudo = ValR(Tb_magnitudo.Text)
        LateralSpreading_DistanzaEpicentrale = ValR(Tb_DistanzaEpicentrale.Text)
        LateralSpreading_Tb_RapportoHL = ValR(Tb_RapportoHL.Text)
        LateralSpreading_Valore = ValR(Tb_Spostamentolaterale.Text)
    End Sub

    ''' <summary>
    ''' Works out log10 of the displacement as a sum of terms for magnitude M, distance R, slope or
    ''' H/L ratio, thickness t15, fines term F15 and grain size D50, then returns 10 raised to that
    ''' sum, rounded to 3 decimals.
    ''' </summary>
    Public Function LateralSpreading() As Single
        ' Any run-time error in a statement is skipped and execution carries on, so the function
        ' returns a value instead of raising an error.
        On Error Resume Next
        Dim M As Single = LateralSpreading_magnitudo
        Dim R As Single = LateralSpreading_DistanzaEpicentrale
        Dim W As Single = LateralSpreading_Tb_RapportoHL

        Dim t15 As Single = LateralSpreading_Spessore
        Dim D50_15 As Single = LateralSpreading_DimensioneGrani
        ' F15 is 100 minus the stored fines content, so a fines content of 50 gives 50 and one of
        ' 90 gives 10.
        Dim F15 As Single = 100 - LateralSpreading_ContenutoMedioFini
        Dim S As Single = LateralSpreading_PendenzaTerreno
        Dim DL As Single
        ' A slope of zero chooses the free-face form, which uses the H/L ratio W with coefficient
        ' 0.6572. Any other slope uses the ground-slope form with S and coefficient 0.4293, and
        ' that form also has a different constant and magnitude factor.
        If S = 0 Then
            Dim A As Double = -16.3658 + 1.178 * M
            Dim B As Double = 0.9275
            Dim C As Double = Log10(R)
            Dim R1 As Double = A - B * C - 0.0133 * R
            Dim W1 As Double = 0.6572
            Dim W2 As Double = Log10(W)
            Dim W3 As Double = R1 + W1 * W2
            Dim T15_1 As Double = 0.3483
            Dim T15_2 As Double = Log10(t15)
            Dim T15_3 As Double = W3 + T15_1 * T15_2
            Dim F15_1 As Double = 4.527
            Dim F15_2 As Double = Log10(F15)
            Dim F15_3 As Double = T15_3 + F15_1 * F15_2 - 0.9224 * D50_15
            ' Worked example: M=8, R=10, W=10, t15=10, fines content 50 (F15=50) and D50=0.2 give
            ' A=-6.9418 and R1=-8.0023. Adding the W, t15 and F15 terms and subtracting 0.9224·0.2
            ' gives DL≈0.50996, so the function returns about 3.236.
            DL = F15_3
        Else
            Dim A As Double = -15.787 + 1.1782 * M
            Dim B As Double = 0.9275
            Dim C As Double = Log10(R)
            Dim R1 As Double = A - B * C - 0.0133 * R
            Dim W1 As Double = 0.4293
            Dim W2 As Double = Log10(S)
            Dim W3 As Double = R1 + W1 * W2
            Dim T15_1 As Double = 0.3483
            Dim T15_2 As Double = Log10(t15)
            Dim T15_3 As Double = W3 + T15_1 * T15_2
            Dim F15_1 As Double = 4.527
            Dim F15_2 As Double = Log10(F15)
            Dim F15_3 As Double = T15_3 + F15_1 * F15_2 - 0.9224 * D50_15
            DL = F15_3
        End If

        ' Rounding to 3 decimals means very small displacements come out as 0. For example,
        ' DL=-3.996 gives 10^DL≈0.0001, which rounds to 0.
        LateralSpreading = Math.Round(10 ^ DL, 3)
    End Function
    ''' <summary>
    ''' Undoes what the report button set: it hides the report panel and clears OpenWindowsOut.
    ''' </summary>
    Public Sub Chiudi()
        Pict_Esporta.Visible = False
        OpenWindowsOut = False

    End Sub

    ''' <summary>
    ''' The panel and the text control are docked to fill the form, and the text control gets a
    ''' context menu whose items are dispatched through CommandBars2_Execute.
    ''' </summary>
    Public Sub FRM_LATERALSPREADING_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Pict_Esporta.Dock = DockStyle.Fill
        TXTextControl1.Dock = DockStyle.Fill
        TXTextControl1.ContextMenuStrip = CreateContextMenu(Tipomenu.TextControl, AddressOf CommandBars2_Execute)
    End Sub
    ''' <summary>
    ''' Each menu item carries its command code in Tag. Codes that are listed with no action, or
    ''' that exit at once, do nothing.
    ''' </summary>
    Private Sub CommandBars2_Execute(ByVal sender As Object, ByVal e As EventArgs)
        Select Case CInt(sender.tag)
            Case Command.AssegnaTutti
                Exit Sub
            Case Command.Stampa
                Stampa()
            Case Command.taglia
                Taglia()
            Case Command.Copia
                Copia()
            Case Command.incolla
                Incolla()
            Case 132
                Exit Sub
            Case 133
                Exit Sub
            Case Command.bold
                ' Toggles bold on the current selection. A second call restores the previous
                ' state.
                TXTextControl1.Selection.Bold = Not TXTextControl1.Selection.Bold
            Case Command.Corsivo
                TXTextControl1.Selection.Italic = Not TXTextControl1.Selection.Italic
            Case Command.AllineaSinistra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
            Case Command.AlliaenaCentro
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
            Case Command.AllineaDestra
                TXTextControl1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
            Case Command.Chiudi
                Chiudi()
            Case Command.Ingrandisci
                Zoom("+")
            Case Command.Diminusci
                Zoom("-")
            Case Command.Zoomesteso
                Zoom("E")
            Case Command.Pan
                Pan()
            Case Command.Tutto
                Zoom("100")
            Case 109
                Exit Sub
            Case 111
            Case 117
            Case 118
            Case 119
            Case 120
            Case 128
                Exit Sub
            Case 130
                Exit Sub
            Case 131
                Exit Sub

        End Select

    End Sub
    Public Sub GraphicExport()
    End Sub


    Public Sub Stampa()

        ' Printing only happens while the report panel is visible. At other times the call has no
        ' effect.
        If Pict_Esporta.Visible Then
            TextControlPrint()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Writes the report body into the given text control. When a theory document was already
    ''' appended, the section title is left out, because that document comes before this text.
    ''' </summary>
    Private Sub ReportLateralSpreading(ByRef TXTextControl1 As TXTextControl.TextControl)
        Dim output As String
        If Not TeoriaInclusa Then
            output = Lr(434, "Lateral Spreading")
            StampaF(TXTextControl1, output, True, False, 0, 0)

            StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)
        End If
        Dim matrix As Single(,) = New Single(2, 2) {}
        matrix(1, 1) = 12
        matrix(1, 2) = 2
        matrix(2, 1) = 12.1
        matrix(2, 2) = 1
        Manage_TabTx(TXTextControl1, matrix)


        ' The report prints the stored input values, not the current text of the boxes, so
        ' SalvaDati must run first, as the report button does.
        output = Lr(435, "Spessore cumulato dei sedimenti granulari con (N1)60<=15 colpi") & vbTab & LateralSpreading_Spessore & vbTab & "m" & vbNewLine
        output &= Lr(436, "Dimensione media dei grani inclusi") & vbTab & LateralSpreading_DimensioneGrani & vbTab & "mm" & vbNewLine
        Dim Tx As String = Lr(437, "Contenuto medio dei fini inclusi in H15 (frazione di sedimenti passante al setaccio n° 200)")
        ' The label is cut just before its first parenthesis, so the sieve note in brackets does
        ' not appear in the report.
        Dim i = InStr(Tx, "(")
        Dim Tx2 As String = Mid(Tx, 1, i - 1)
        output &= Tx2 & vbTab & LateralSpreading_ContenutoMedioFini & vbTab & "%" & vbNewLine
        output &= Lr(390, "Distanza epicentrale") & vbTab & LateralSpreading_DistanzaEpicentrale & vbTab & "Km" & vbNewLine
        output &= Lr(441, "Magnitudo") & vbTab & LateralSpreading_magnitudo & vbNewLine
        output &= Lr(438, "Pendenza del terreno") & vbTab & LateralSpreading_PendenzaTerreno & vbTab & "%" & vbNewLine
        output &= Lr(439, "Rapporto tra l'altezza della faccia H e la distanza dalla faccia L") & vbTab & LateralSpreading_Tb_RapportoHL & vbTab & "%" & vbNewLine

        StampaF(TXTextControl1, output, False, False, 0, 0)

        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        output = UCase(Lr(393, "Risulati"))
        StampaF(TXTextControl1, output, True, False, 0, 0)
        StampaF(TXTextControl1, vbCrLf, False, False, 0, 0)

        ' The printed displacement is the stored result of the last calculation.
        output = Lr(440, "Spostamento laterale") & vbTab & LateralSpreading_Valore & vbTab & "m" & vbNewLine

        StampaF(TXTextControl1, output, False, False, 0, 0)
    End Sub
    ''' <summary>
    ''' Saves the inputs, computes the displacement and shows it, then opens the report panel and
    ''' rebuilds the document from an empty text.
    ''' </summary>
    Private Sub PushButtonReport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonReport.Click
        SalvaDati()
        LateralSpreading_Valore = LateralSpreading()
        Tb_Spostamentolaterale.Text = LateralSpreading_Valore

        Pict_Esporta.Visible = True
        Pict_Esporta.SetBounds(0, 0, Me.ClientRectangle.Width, Me.ClientRectangle.Height)
        OpenWindowsOut = True
        ' Lets the panel repaint before the document is loaded.
        Application.DoEvents()
        TXTextControl1.Text = ""
        Dim TeoriaFile As String = My.Application.Info.DirectoryPath & "\Report\Lateral-spreading_" & Language & ".doc"
        ' The theory document is used only when a file exists for the current language and the
        ' user's report option asks for it. TeoriaInclusa records whether it was appended, and
        ' ReportLateralSpreading reads that flag to decide on the title.
        TeoriaInclusa = False
        If FileExists(TeoriaFile) And ReportOpzioniStampaTeoriaIncludi = 1 Then
            If FileExists(TeoriaFile) Then
                TXTextControl1.Append(TeoriaFile, TXTextControl.StreamType.MSWord, CType(8, TXTextControl.AppendSettings))
                TeoriaInclusa = True
            End If
        End If
        ReportLateralSpreading(TXTextControl1)

    End Sub
    ''' <summary>
    ''' Same save and compute steps as the report button, without building the report.
    ''' </summary>
    Private Sub PushButtonVerifica_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PushButtonVerifica.Click
        SalvaDati()
        LateralSpreading_Valore = LateralSpreading()
        Tb_Spostamentolaterale.Text = LateralSpreading_Valore

    End Sub
    ''' <summary>
    ''' Copy, save, cut and paste act on the text control only while the report panel is shown.
    ''' </summary>
    Public Sub Copia()
        If Pict_Esporta.Visible Then
            TextControlCopy()
        Else

        End If
    End Sub

    Public Sub Esporta()
        If Pict_Esporta.Visible Then
            TextControlSalva()
        Else

        End If
    End Sub
    Public Sub Taglia()
        If Pict_Esporta.Visible Then

            TextControlCut()
        Else

        End If
    End Sub
    Public Sub Incolla()
        If Pict_Esporta.Visible Then

            TextControlPaste()
        Else

        End If
    End Sub



    Public Sub TextControlSalva()
        TXTextControl1.Save()
    End Sub
    Public Sub TextControlCopy()
        TXTextControl1.Copy()
    End Sub
    Public Sub TextControlCut()
        TXTextControl1.Cut()
    End Sub
    Public Sub TextControlPaste()
        TXTextControl1.Paste()
    End Sub
    Public Sub TextControlPrint()
        TXTextControl1.Print("")
    End Sub
    Public Sub Zoom(ByRef c As String)


    End Sub
    Public Sub Pan()
    End Sub

End Class
