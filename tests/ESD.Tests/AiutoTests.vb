Imports System.Globalization
Imports System.Threading
Imports ESD
Imports Xunit

Public Class AiutoTests

    <Fact>
    Public Sub Lingua_RegistrazioneAboutAndCloud_OpenTheirWindowsUnlicensed()
        Dim cultura As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            Using p As New Programma()
                p.Lingua = "it-IT"
                p.Clic(p.Mdi.RibbonButtonSelectlanguage)
                Assert.Equal("it-IT", Thread.CurrentThread.CurrentUICulture.Name)

                ' Unlicensed: the activation window opens, then the licence check takes its error path.
                p.Clic(p.Mdi.ButtonRegistrazione)
                Assert.Contains("ActivationForm", p.Finestre)

                p.Clic(p.Mdi.ButtonInfoProgramma)
                Dim about As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType().Name = "ActivationWindow")
                about.Close()

                ' No update found: the update button does nothing.
                p.Clic(p.Mdi.RibbonButtonVersioneEControllo)

                ' Not signed in to the cloud: its button and the upload ask for the login first.
                Dim cloud = p.Mdi.C1Ribbon1.ConfigToolBar.Items.OfType(Of Module_GeoDropBox.CustomC1Button).Single()
                p.Clic(cloud)
                p.Clic(p.Mdi.RibbonButton5)
                Assert.Equal(2, p.Finestre.Where(Function(f) f = "LoginForm").Count())
            End Using
        Finally
            Thread.CurrentThread.CurrentUICulture = cultura
        End Try
    End Sub

End Class
