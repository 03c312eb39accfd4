Imports TORMERIX
Imports Xunit

Public Class AiutoTests

    <Fact>
    Public Sub AboutAttivazioneAggiornamento_TheLicenceStaysInForceUnlicensed()
        Using p As New Programma()
            ' The about (status bar licence button) and activation windows first ask the licence
            ' whether to show; its check reads hidden strings and throws, so neither opens.
            Assert.ThrowsAny(Of Exception)(Sub() p.Finestra.SecondRibbonButton2.PerformClick())
            Assert.ThrowsAny(Of Exception)(Sub() ClassRegistrazione.MostraFinestraAttivazioneGPA_WP("EN"))
            Assert.DoesNotContain(Application.OpenForms.Cast(Of Form)(), Function(f) f.GetType().Name = "ActivationForm")
            ' No update check ran: the update button does nothing.
            p.Finestra.ThirdRibbonButton2.PerformClick()
            p.Attendi()
            Assert.Empty(p.Messaggi)
        End Using
    End Sub

End Class
