' Lets the user pick one of four check modes and edit the related dimension boxes. On load it
' translates its controls, then fills them through ShowValues; ReloadSettings repeats that fill
' for outside callers. Each mode radio writes a code into
' ReportUtilities.ProjectInfo.Parameters.CheckType, enables or disables the boxes, and clears
' ReportUtilities.UseMetric. The ApplyButton appends a text summary of the parameters to a
' late-bound object. Closing stores the values, sets ShowGrid and refreshes the ribbon; cancel
' runs the same close steps and then asks MainForm2 to close the panel.
Friend Partial Class ConfigurationPanel

    Sub New()
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
    End Sub

#Region "Methodi"


    Private Sub OnCloseClicked(ByVal sender As Object, ByVal e As EventArgs) Handles CloseButton.Click
        ' Values are stored before the grid flag is set and the ribbon is refreshed;
        ' OnCancelClicked reuses this exact sequence.
        Call StoreValues()
        ReportUtilities.ShowGrid = True
        RibbonHelper.UpdateRibbon()
    End Sub
    ''' <summary>
    ''' Public so outside code can refresh the controls from current settings without reloading the
    ''' panel.
    ''' </summary>
    Public Sub ReloadSettings()
        Call ShowValues()

    End Sub


    Private Sub ShowHelpClicked(ByVal sender As Object, ByVal e As EventArgs) Handles CopyButton.Click
        Call AppHelper.ShowHelpTopic(Me, 2000, "")
    End Sub

    Public Sub OnCopyClicked(ByVal sender As Object, ByVal e As EventArgs) Handles ApplyButton.Click
        ' Wired to ApplyButton; it only builds the summary and stores nothing.
        BuildSummary()
    End Sub
    Private Sub OnPanelEnter(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Captions are translated before ShowValues fills in the stored values.
        Call Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)
        ShowValues()
    End Sub

#End Region

    Private Sub OnFirstModeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FirstModeRadio.CheckedChanged
        ' CheckedChanged fires for the radio being cleared as well as the one being set. The early
        ' exit lets only the newly checked radio write settings. Checked is resolved late-bound
        ' because sender is Object.
        Dim isChecked As Boolean = sender.Checked
        If isChecked = False Then
            Exit Sub
        End If
        ' Code 3, labelled "D.M. 2018" in BuildSummary; all seven boxes stay enabled.
        ReportUtilities.ProjectInfo.Parameters.CheckType = 3
        TitleBox.Enabled = True
        TopMarginBox.Enabled = True
        LeftMarginBox.Enabled = True
        GapBox.Enabled = True
        FooterBox.Enabled = True
        RightMarginBox.Enabled = True
        BottomMarginBox.Enabled = True
        ReportUtilities.UseMetric = False

    End Sub

    Private Sub OnFourthModeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles FourthModeRadio.CheckedChanged
        Dim isChecked As Boolean = sender.Checked
        If isChecked = False Then
            Exit Sub
        End If
        ' Code 2 ("D.M. 1996"); only RightMarginBox is disabled.
        ReportUtilities.ProjectInfo.Parameters.CheckType = 2
        TitleBox.Enabled = True
        TopMarginBox.Enabled = True
        LeftMarginBox.Enabled = True
        GapBox.Enabled = True
        FooterBox.Enabled = True
        RightMarginBox.Enabled = False
        BottomMarginBox.Enabled = True
        ReportUtilities.UseMetric = False
    End Sub


    Private Sub OnThirdModeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ThirdModeRadio.CheckedChanged
        Dim isChecked As Boolean = sender.Checked
        If isChecked = False Then
            Exit Sub
        End If
        ' Code 1 ("D.M. 2007"); FooterBox and RightMarginBox are disabled.
        ReportUtilities.ProjectInfo.Parameters.CheckType = 1
        TitleBox.Enabled = True
        TopMarginBox.Enabled = True
        LeftMarginBox.Enabled = True
        GapBox.Enabled = True
        FooterBox.Enabled = False
        RightMarginBox.Enabled = False
        BottomMarginBox.Enabled = True
        ReportUtilities.UseMetric = False
    End Sub
    Private Sub OnSecondModeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SecondModeRadio.CheckedChanged
        Dim isChecked As Boolean = sender.Checked
        If isChecked = False Then
            Exit Sub
        End If
        ' Code 4, with its summary label read from resources; every box is disabled.
        ReportUtilities.ProjectInfo.Parameters.CheckType = 4
        TitleBox.Enabled = False
        TopMarginBox.Enabled = False
        LeftMarginBox.Enabled = False
        GapBox.Enabled = False
        FooterBox.Enabled = False
        RightMarginBox.Enabled = False
        BottomMarginBox.Enabled = False
        ReportUtilities.UseMetric = False
    End Sub

#Region "Grafica"
    Private Sub BuildSummary()

        Dim grafico As Object
        Dim DBTX As String
        Dim STRO As String
        Dim indice As Short
        Dim STRN(20) As String

        ' A CheckType outside 1–4 leaves STRO as Nothing, which concatenates as empty text.
        Select Case ReportUtilities.ProjectInfo.Parameters.CheckType
            Case 1
                STRO = "D.M. 2007"
            Case 2
                STRO = "D.M. 1996"
            Case 3
                STRO = "D.M. 2018"
            Case 4
                STRO = ResourceStrings.LookupString(64268)
        End Select
        indice = 0
        ' Slot 0 stays unused. The header goes to STRN(1), and the eight parameter lines fill
        ' STRN(2) through STRN(9).
        STRN(indice + 1) = ResourceStrings.LookupString(64048)
        indice = indice + 1
        STRN(indice + 1) = "Tipo verifica:  " & Format(ReportUtilities.ProjectInfo.Parameters.CheckType, ResourceStrings.LookupString(64339)) & ResourceStrings.LookupString(64337) & STRO & vbCrLf
        STRN(indice + 2) = "Spazio tra colonne: " & Format(ReportUtilities.ProjectInfo.Parameters.ColumnSpacing, "###0.00") & "  (m)" & vbCrLf
        STRN(indice + 3) = "Spostamenti Zg1x: " & Format(ReportUtilities.ProjectInfo.Parameters.Displacement, "###0.00") & "  (m)" & vbCrLf
        STRN(indice + 4) = "Altezza edificio: " & Format(ReportUtilities.ProjectInfo.Parameters.BuildingHeight, "###0.00") & "  (m)" & vbCrLf
        STRN(indice + 5) = "Quota del riferimento: " & Format(ReportUtilities.ProjectInfo.Parameters.ReferenceLevel, "###0.00") & "  (m)" & vbCrLf
        STRN(indice + 6) = "Quota in fondazione: " & Format(ReportUtilities.ProjectInfo.Parameters.FoundationDepth, "###0.00") & "  (m)" & vbCrLf
        STRN(indice + 7) = "Terreno entro civici:  " & Format(ReportUtilities.ProjectInfo.Parameters.FoundationDepth, "###0.00") & "  (m)" & vbCrLf
        STRN(indice + 8) = "Spostamenti Zg1y: " & Format(ReportUtilities.ProjectInfo.Parameters.FoundationDepth, "###0.00") & "  (m)" & vbCrLf
        indice = indice + 8
        ' indice is now 9. This trims the 0–20 array to 0–9 so the loop below walks only filled
        ' slots.
        ReDim Preserve STRN(indice)
        For ii As Short = 1 To UBound(STRN)
            ' Each line is followed by "; ". For example, lines "A" and "B" give "A; B; ", and the
            ' next step appends one more "; ".
            DBTX = DBTX & STRN(ii) & "; "
        Next ii
        DBTX = DBTX & "; "
        ' Reads a text property of a sub-object of grafico, appends DBTX and writes the result
        ' back, all by late-bound names from resources. The call on the next line then invokes a
        ' method by name.
        CallByName(CallByName(grafico, ResourceStrings.LookupString(64030), CallType.Get), ResourceStrings.LookupString(64105), CallType.Let, CallByName(CallByName(grafico, ResourceStrings.LookupString(64030), CallType.Get), ResourceStrings.LookupString(64105), CallType.Get) + DBTX)
        CallByName(grafico, ResourceStrings.LookupString(64108), CallType.Method)
    End Sub
    Private Sub OnCancelClicked(ByVal sender As Object, ByVal e As EventArgs) Handles CancelButton.Click
        ' The close handler ignores its arguments, so Nothing is passed. The panel is then closed
        ' by the name looked up from resources.
        Call OnCloseClicked(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel(ResourceStrings.LookupString(64103))

    End Sub
#End Region

End Class 'Controllo muratura
