' Shows two records of FrameSolver.Model.Records side by side for editing, one per FlexGrid, with
' two colour buttons for the ReportUtilities.Summary colours. On load the record array is sized,
' both grids are built with translated labels in column 0, and values are copied into column 1.
' Each grid's last row is a checkbox for a ReportUtilities flag. Saving copies the button colours
' back to Summary, calls StoreSettings and refreshes the ribbon.
Imports C1.Win.C1FlexGrid

Partial Class GridSettingsControl
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler MainGrid.AfterEdit, AddressOf OnMainGridAfterEdit
        AddHandler DetailGrid.AfterEdit, AddressOf OnDetailGridAfterEdit
    End Sub

    ''' <summary>
    ''' Rewrites every value cell and both button colours from the model, so unsaved grid edits are
    ''' lost.
    ''' </summary>
    Public Sub Reload()
        LoadGridData()
    End Sub

    Private Sub OnSaveClicked(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' The colours are read from the buttons' BackColor, not from the dialogs, so whatever
        ' LoadGridData, the pickers or OnInfoClicked last painted is what gets stored.
        ReportUtilities.Summary.Pending = SecondaryColorButton.BackColor.ToArgb()
        ReportUtilities.Summary.Cancelled = PrimaryColorButton.BackColor.ToArgb()
        StoreSettings()
        ' The flag is set before the ribbon refresh so the refresh already sees it.
        ReportUtilities.ShowGrid = True
        RibbonHelper.RefreshRibbon()
    End Sub

    Private Sub OnHelpClicked(sender As Object, e As EventArgs)
        AppHelper.ShowHelpTopic(Me, 2002, "")
    End Sub

    Public Sub OnCancelClicked(sender As Object, e As EventArgs) Handles ToolButtonC.Click
        ApplyChanges()
    End Sub

    Private Sub SetupGrids()
        Dim i As Integer
        Dim style As Object
        Dim range As Object
        Dim detailStyle As Object
        Dim detailRange As Object

        ' Row 0 is hidden, so rows 1 to 10 are the visible rows, with labels in column 0 and
        ' values in column 1.
        MainGrid.Rows(0).Visible = False
        MainGrid.Rows.Count = 11
        GridHelpers.ApplyHeaderStyle(MainGrid, TextAlignEnum.CenterTop, 80)
        GridHelpers.ApplyTextAlign(MainGrid, TextAlignEnum.RightTop)
        MainGrid.Cols.Count = 2
        With MainGrid
            .AllowResizing = AllowResizingEnum.BothUniform
            .ExtendLastCol = True
            .Item(1, 0) = ""
            .Item(2, 0) = AppHelper.Translate(377, "")
            .Item(3, 0) = AppHelper.Translate(378, "") & ""
            .Item(4, 0) = AppHelper.Translate(631, "") & ""
            .Item(5, 0) = AppHelper.Translate(379, "") & ""
            .Item(6, 0) = AppHelper.Translate(380, "") & ""
            .Item(7, 0) = AppHelper.Translate(637, "") & ""
            .Item(8, 0) = AppHelper.Translate(381, "") & ""
            .Item(9, 0) = AppHelper.Translate(382, "") & ""
            .Item(10, 0) = AppHelper.Translate(100308, "")
            ' The style is added under the name "" and fetched back by that name two lines below.
            style = MainGrid.Styles.Add("")
            ' A Boolean data type makes row 10's value cell draw as a centred checkbox, matching
            ' the True/False flag LoadGridData puts there.
            style.DataType = GetType(Boolean)
            style.ImageAlign = ImageAlignEnum.CenterCenter
            range = .GetCellRange(10, 1)
            range.Style = .Styles("")
        End With
        ' The loop runs from 1 to Count and indexes i - 1, so it visits rows 0 to 10.
        For i = 1 To MainGrid.Rows.Count
            MainGrid.Rows(i - 1).AllowResizing = False
            MainGrid.AutoSizeRow(i - 1)
        Next
        For i = 1 To MainGrid.Cols.Count
            MainGrid.Cols(i - 1).AllowResizing = False
            MainGrid.AutoSizeCol(i - 1)
        Next

        DetailGrid.Rows.Count = 11
        DetailGrid.Rows(0).Visible = False
        GridHelpers.ApplyHeaderStyle(DetailGrid, TextAlignEnum.CenterTop, 80)
        GridHelpers.ApplyTextAlign(DetailGrid, TextAlignEnum.RightTop)
        DetailGrid.Cols.Count = 2
        With DetailGrid
            .AllowResizing = AllowResizingEnum.BothUniform
            .ExtendLastCol = True
            .Item(1, 0) = ""
            .Item(2, 0) = AppHelper.Translate(377, "")
            .Item(3, 0) = AppHelper.Translate(378, "") & ""
            .Item(4, 0) = AppHelper.Translate(631, "") & ""
            .Item(5, 0) = AppHelper.Translate(379, "") & ""
            .Item(6, 0) = AppHelper.Translate(380, "") & ""
            .Item(7, 0) = AppHelper.Translate(637, "") & ""
            .Item(8, 0) = AppHelper.Translate(381, "") & ""
            .Item(9, 0) = AppHelper.Translate(382, "") & ""
            .Item(10, 0) = AppHelper.Translate(100308, "")
            detailStyle = DetailGrid.Styles.Add("")
            detailStyle.DataType = GetType(Boolean)
            detailStyle.ImageAlign = ImageAlignEnum.CenterCenter
            detailRange = .GetCellRange(10, 1)
            detailRange.Style = .Styles("")
        End With
        For i = 1 To DetailGrid.Rows.Count
            DetailGrid.Rows(i - 1).AllowResizing = False
            DetailGrid.AutoSizeRow(i - 1)
        Next
        For i = 1 To MainGrid.Cols.Count
            DetailGrid.Cols(i - 1).AllowResizing = False
            DetailGrid.AutoSizeCol(i - 1)
        Next
    End Sub

    Private Sub OnControlLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ReDim Preserve sets the upper bound to 2 and keeps existing entries, so indices 1 and 2
        ' exist before LoadGridData reads them; any entries above 2 are dropped.
        ReDim Preserve FrameSolver.Model.Records(2)
        ' Setup must come before LoadGridData, because the value cells it fills exist only once
        ' each grid has 11 rows and 2 columns.
        SetupGrids()
        If UBound(FrameSolver.Model.Records) = 0 Then
            ReDim FrameSolver.Model.Records(2)
        End If
        Dormeto.Translation.ClassTranslate.Translate().translateControls(Me.Controls)
        LoadGridData()
    End Sub

    Public Sub LoadGridData()
        Dim index As Short

        index = 1
        MainGrid(1, 1) = index
        MainGrid(2, 1) = FrameSolver.Model.Records(index).Label
        MainGrid(3, 1) = FrameSolver.Model.Records(index).Minimum
        MainGrid(4, 1) = FrameSolver.Model.Records(index).Scale
        MainGrid(5, 1) = FrameSolver.Model.Records(index).Maximum
        MainGrid(6, 1) = FrameSolver.Model.Records(index).Mean
        MainGrid(7, 1) = FrameSolver.Model.Records(index).Spread
        MainGrid(8, 1) = FrameSolver.Model.Records(index).Offset
        MainGrid(9, 1) = FrameSolver.Model.Records(index).Adesione
        ' Row 10 shows the IsLocked flag in the main grid, while the detail grid uses ShowLegend.
        MainGrid(10, 1) = ReportUtilities.IsLocked
        ' The Or forces the alpha byte to FF, so a stored value of &H00FF0000 shows as opaque red
        ' (&HFFFF0000).
        SecondaryColorButton.BackColor = Color.FromArgb(ReportUtilities.Summary.Pending Or &HFF000000)

        index = 2
        DetailGrid(1, 1) = index
        DetailGrid(2, 1) = FrameSolver.Model.Records(index).Label
        DetailGrid(3, 1) = FrameSolver.Model.Records(index).Minimum
        DetailGrid(4, 1) = FrameSolver.Model.Records(index).Scale
        DetailGrid(5, 1) = FrameSolver.Model.Records(index).Maximum
        DetailGrid(6, 1) = FrameSolver.Model.Records(index).Mean
        DetailGrid(7, 1) = FrameSolver.Model.Records(index).Spread
        DetailGrid(8, 1) = FrameSolver.Model.Records(index).Offset
        DetailGrid(9, 1) = FrameSolver.Model.Records(index).Adesione
        DetailGrid(10, 1) = ReportUtilities.ShowLegend
        PrimaryColorButton.BackColor = Color.FromArgb(ReportUtilities.Summary.Cancelled Or &HFF000000)
    End Sub

    Private Sub OnPrimaryColorClicked(sender As Object, e As EventArgs) Handles PrimaryColorButton.Click
        Dim dialog As ColorDialog
        dialog = New ColorDialog()
        dialog.Color = Color.FromArgb(ReportUtilities.Summary.Cancelled)
        ' The ShowDialog result is not checked. If the user cancels, Color keeps the value set
        ' above, so the stored value is written back unchanged.
        dialog.ShowDialog()
        ReportUtilities.Summary.Cancelled = dialog.Color.ToArgb()
        PrimaryColorButton.BackColor = Color.FromArgb(ReportUtilities.Summary.Cancelled)
    End Sub

    Private Sub OnSecondaryColorClicked(sender As Object, e As EventArgs) Handles SecondaryColorButton.Click
        Dim dialog As ColorDialog
        dialog = New ColorDialog()
        dialog.Color = Color.FromArgb(ReportUtilities.Summary.Pending)
        dialog.ShowDialog()
        ReportUtilities.Summary.Pending = dialog.Color.ToArgb()
        SecondaryColorButton.BackColor = Color.FromArgb(ReportUtilities.Summary.Pending)
    End Sub

    Private Sub OnCancelButtonClicked(sender As Object, e As EventArgs) Handles CancelButton.Click
        ' Runs the full save path, which stores the settings and refreshes the ribbon, before the
        ' panel is closed.
        OnSaveClicked(Nothing, Nothing)
        My.Forms.MainForm2.ClosePanel("")
    End Sub

    ''' <summary>
    ''' Resets only the cells and button colours on screen. The model and Summary are unchanged
    ''' until the save path runs.
    ''' </summary>
    Private Sub OnInfoClicked(sender As Object, e As EventArgs) Handles InfoButton.Click
        MainGrid(1, 1) = 1
        MainGrid(2, 1) = ""
        MainGrid(3, 1) = ""
        MainGrid(4, 1) = ""
        MainGrid(5, 1) = ""
        MainGrid(6, 1) = ""
        MainGrid(7, 1) = ""
        ' The Offset row becomes two thirds of the parsed Mean row value, and CInt rounds half to
        ' even: 9 gives 6, and 10 gives 6.67, which rounds to 7.
        MainGrid(8, 1) = CInt(ReportUtilities.ParseNumber(MainGrid(6, 1)) * 2 / 3)
        MainGrid(9, 1) = 0

        DetailGrid(1, 1) = 2
        DetailGrid(2, 1) = ""
        DetailGrid(3, 1) = ""
        DetailGrid(4, 1) = ""
        DetailGrid(5, 1) = ""
        DetailGrid(6, 1) = ""
        DetailGrid(7, 1) = ""
        DetailGrid(8, 1) = CInt(ReportUtilities.ParseNumber(DetailGrid(6, 1)) * 2 / 3)
        DetailGrid(9, 1) = ""

        SecondaryColorButton.BackColor = Color.Yellow
        PrimaryColorButton.BackColor = Color.Green
    End Sub

End Class
