Namespace My

    'The program starts on Form1 and ends when it closes.
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global._2011_AggiornamentoAutomatico.Form1
        End Sub

    End Class

End Namespace
