Friend Class ColorPickerForm
    Inherits Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Sub New()
        ' chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub

    Private Sub ColorPickerForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub OkButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OkButton.Click
        ' bma is set before RibbonHelper.UpdateRibbon runs, so the ribbon refresh sees the new value.
        ReportUtilities.Summary.bma = ReportUtilities.Summary.blz
        RibbonHelper.UpdateRibbon()
        Close()
    End Sub

    ''' <summary>
    ''' Closes without changing Summary.bma.
    ''' </summary>
    Private Sub CancelButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton.Click
        Close()
    End Sub
End Class
