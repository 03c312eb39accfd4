' Shows nine numeric fields of entries in FrameSolver.Model.ayo, which is read as 1-based with
' slot 0 skipped. The combo box lists each entry's beq value, and its zero-based selection plus
' one is the array index that LoadItemValues displays. On load and after Apply, the list is
' rebuilt and the first entry shown, but only when the upper bound is above zero.
Option Strict Off
Option Explicit On

Partial Friend Class ItemEditorForm
    Inherits System.Windows.Forms.Form

    Public Sub LoadItemValues(ByRef index As Short)
        ' Each value gets two decimals and digit grouping, e.g. 12345.678 shows as "12,345.68"
        ' under comma-grouping culture settings.
        ValueBox2.Text = Format(FrameSolver.Model.ayo(index).bfe, "##,##0.00")
        ValueBox3.Text = Format(FrameSolver.Model.ayo(index).bfd, "##,##0.00")
        ValueBox4.Text = Format(FrameSolver.Model.ayo(index).bes, "##,##0.00")
        ValueBox1.Text = Format(FrameSolver.Model.ayo(index).bff, "##,##0.00")
        ValueBox5.Text = Format(FrameSolver.Model.ayo(index).bfg, "##,##0.00")
        ValueBox6.Text = Format(FrameSolver.Model.ayo(index).bet, "##,##0.00")
        ValueBox9.Text = Format(FrameSolver.Model.ayo(index).bfh, "##,##0.00")
        ValueBox8.Text = Format(FrameSolver.Model.ayo(index).bfi, "##,##0.00")
        ValueBox7.Text = Format(FrameSolver.Model.ayo(index).beu, "##,##0.00")

    End Sub
    Private Sub ApplyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        Dim index As Short
        Dim command As String
        ' This runs before the list is rebuilt, so the list reads ayo as this handler leaves it.
        My.Forms.SettingsForm.SummaryButtonClick(Nothing, New System.EventArgs())
        PopulateItemList()
        If UBound(FrameSolver.Model.ayo) > 0 Then
            ItemComboBox.SelectedIndex = 0
            index = 1
            ' Setting SelectedIndex raises SelectedIndexChanged only when the index actually
            ' changes, so this explicit load shows entry 1 even if position 0 was already
            ' selected.
            LoadItemValues(index)
        End If
        ReportUtilities.ShowGrid = True
        RibbonHelper.UpdateRibbon()
        command = ResourceStrings.LookupString(26264)
        RibbonHelper.DrawingHost.ApplyZoomCommand(command, 0, 0, 0, 0)
    End Sub
    Private Sub HelpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        AppHelper.ShowHelpTopic(Me, 2006, "")
    End Sub
    Public Sub OnRefresh(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshView()

    End Sub
#Region "Check valori"
    Private Sub ItemComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemComboBox.SelectedIndexChanged
        Dim index As Short
        ' Combo position 0 maps to ayo(1).
        index = CShort(ItemComboBox.SelectedIndex + 1)
        LoadItemValues(index)
    End Sub
#End Region
    Private Sub PrepareForm(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim index As Short
        Dim hasItems As Boolean
        AppHelper.TranslateForm(Me)
        hasItems = UBound(FrameSolver.Model.ayo) > 0

        If hasItems Then
            PopulateItemList()
            index = 0
            ItemComboBox.SelectedIndex = index
            LoadItemValues(CShort(index + 1))
        End If
    End Sub

    Public Sub PopulateItemList()

        Dim index As Short
        Dim itemName As String
        Dim lastIndex As Short

        ItemComboBox.Items.Clear()

        ' With an upper bound of 0 the loop never runs and the list stays empty; with 3 it adds
        ' ayo(1) to ayo(3), matching combo positions 0 to 2.
        lastIndex = CShort(UBound(FrameSolver.Model.ayo))

        index = 1

        Do While index <= lastIndex
            itemName = FrameSolver.Model.ayo(index).beq
            ItemComboBox.Items.Add(itemName)
            index = index + 1
        Loop
    End Sub
End Class
