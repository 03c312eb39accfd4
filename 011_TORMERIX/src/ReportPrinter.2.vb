Partial Module ReportPrinter

    ''' <summary>
    ''' The project's data at the head of the report: title, client, site, engineer, date and
    ''' notes, one a line, those given only.
    ''' </summary>
    Public Sub AddProjectData(ByRef e As TXTextControl.TextControl)
        With ReportUtilities.Labels
            For Each value As String In New String() { .Title, .Subtitle, .Client, .Site, .Engineer, .Author, .[Date], .Revision, .Notes}
                If Not String.IsNullOrEmpty(value) Then TextPrinting.WriteAligned(e, value, False, False, 0, 0)
            Next
        End With
    End Sub

End Module

Partial Friend Class ReportForm

    ''' <summary>
    ''' The report written as an HTML file: built as for the print preview, then saved where the
    ''' user says (or under the given name).
    ''' </summary>
    Private Sub CreateRelazioneHTML(ByRef path As String)
        If path = "" Then
            Dim dialog As New SaveFileDialog
            dialog.Filter = "HTML|*.htm;*.html"
            If dialog.ShowDialog() <> DialogResult.OK Then Exit Sub
            path = dialog.FileName
        End If
        My.Forms.MainForm2.OpenPrintPreview(Me, EventArgs.Empty)
        TextPrinting._printer.getTxTextControl().Save(path, TXTextControl.StreamType.HTMLFormat)
    End Sub

End Class

Partial Module AppHelper

    ''' <summary>
    ''' The report template's name: the one kept in the settings, else the given default.
    ''' </summary>
    Public Function ResolveTemplateName(ByVal templateKey As String, ByVal defaultName As String) As String
        If String.IsNullOrEmpty(templateKey) Then Return defaultName
        Return templateKey
    End Function

End Module

Partial Module ConstantLookup

    ''' <summary>
    ''' The material records start as the model's two (above and below the base) when a project
    ''' has none.
    ''' </summary>
    Public Sub LoadConstants()
        If FrameSolver.Model.Records Is Nothing OrElse UBound(FrameSolver.Model.Records) < 2 Then ReDim Preserve FrameSolver.Model.Records(2)
    End Sub

    Public Sub Initialize()
        LoadConstants()
    End Sub

End Module
