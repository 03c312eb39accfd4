' Turns four text-box entries into one computed value and keeps a matching picture in view while
' the user edits. On load the form is translated, and SecondValueBox is prefilled from
' WeightMath.WeightBuffer. CalculateButton_Click parses the boxes and scales the two distance
' entries from thousandths. It passes them, with the two unscaled values, to
' SectionCalculator.ComputeSectionProperties and writes the formatted risultato into
' MiddleFirstBox. Each Enter handler calls ImageBox to pick which of the three pictures is shown.
Partial Friend Class ParametersForm

    Inherits System.Windows.Forms.Form

    Private firstStoredValue As Integer
    Private secondStoredValue As Integer

    Private Sub ParametersForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        AppHelper.TranslateForm(Me)

        ' Replaces the designer default of 16 with the stored value in thousandths, when one is
        ' stored. The "#" pattern rounds away any fractional part.
        If WeightMath.WeightBuffer.avq <> 0 Then SecondValueBox.Text = Format(WeightMath.WeightBuffer.avq * 1000, "#")

    End Sub

    Private Sub CalculateButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalculateButton.Click

        Dim valoreA, interasse, risultato, distanza, valoreB As Single
        Dim vettoreAsse(), vettoreBordo() As Single
        Dim testo As String
        Dim maggioreINT As Boolean

        testo = SecondValueBox.Text
        interasse = ReportUtilities.ParseNumber(testo) / 1000
        testo = FirstValueBox.Text
        ' distanza is SecondValueBox minus FirstValueBox, both divided by 1000; for example, 500
        ' and 120 give 0.5 - 0.12 = 0.38.
        distanza = interasse - ReportUtilities.ParseNumber(testo) / 1000
        testo = TopValueBox.Text
        valoreA = ReportUtilities.ParseNumber(testo)
        testo = MiddleSecondBox.Text
        valoreB = ReportUtilities.ParseNumber(testo)
        ' distanza can exceed interasse only when FirstValueBox parses to a negative number; for
        ' example, 500 and -100 give 0.6, which the next step caps at 0.5.
        maggioreINT = distanza > interasse

        If maggioreINT = True Then
            distanza = interasse
        End If

        ' Only risultato is used after this call; vettoreAsse and vettoreBordo are not read in
        ' this form.
        SectionCalculator.ComputeSectionProperties(interasse, distanza, valoreA, valoreB, risultato, vettoreAsse, vettoreBordo)

        ' The display format comes from string resource 30771 rather than a fixed pattern.
        MiddleFirstBox.Text = Format(risultato, ResourceStrings.LookupString(30771))

    End Sub

    Private Sub CalculateButton_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalculateButton.Enter
        ImageBox(SecondPictureBox)
    End Sub

    Private Sub ExitButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitButton.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' All three pictures are hidden before lbl is shown, so only the picture chosen by the caller
    ''' stays visible, whatever was showing before.
    ''' </summary>
    Private Sub ImageBox(ByRef lbl As System.Windows.Forms.PictureBox)
        ThirdPictureBox.Visible = False
        FirstPictureBox.Visible = False
        SecondPictureBox.Visible = False
        lbl.Visible = True
    End Sub

    Private Sub HelpButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HelpButton.Click
        AppHelper.ShowHelpTopic(Me, 2009, "")
    End Sub

    Private Sub SecondValueBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SecondValueBox.Enter
        ImageBox(ThirdPictureBox)
    End Sub

    Private Sub MiddleFirstBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MiddleFirstBox.Enter
        ImageBox(SecondPictureBox)
    End Sub

    Private Sub MiddleSecondBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MiddleSecondBox.Enter
        ImageBox(SecondPictureBox)
    End Sub

    Private Sub FirstValueBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FirstValueBox.Enter
        ImageBox(ThirdPictureBox)
    End Sub

    Private Sub TopValueBox_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TopValueBox.Enter
        ImageBox(FirstPictureBox)
    End Sub

End Class
