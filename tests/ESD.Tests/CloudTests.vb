Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports ESD
Imports Xunit

Public Class CloudTests

    <Fact>
    Public Sub GeoDropBox_SignedInTheUploadSavesAndShowsTheExplorerAndAnOpenedFileLoads()
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim dati As String = Path.Combine(Path.GetTempPath(), "esd-gdb-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dati)
        ' The stand-in writes its demo account when it has none.
        Dim server As New GeoDropBoxServer.Server(port, dati)
        server.Start()
        Dim impostazioni = CType(GetType(GeoDropBoxLogin.ControlsManager).Assembly.GetType("GeoDropBoxLogin.Properties.Settings").GetProperty("Default", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), System.Configuration.ApplicationSettingsBase)
        impostazioni("Domain") = "http://127.0.0.1:" & port & "/"
        Dim file As String = Path.Combine(dati, "diga.esd")
        Try
            Using p As New Programma()
                Dim cloud = CType(GetType(MDI).GetField("_dropBoxControls", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(p.Mdi), GeoDropBoxLogin.ControlsManager)
                Task.Run(Function() cloud.Manager.Login("demo", "demo", False)).Wait()
                Assert.True(cloud.Logged)

                p.ScriviProgetto()
                p.NomeFile = file
                p.Clic(p.Mdi.RibbonButton5)
                Assert.True(IO.File.Exists(file))
                Assert.Contains("GDBExplorer", p.Finestre)

                p.Mdi.RibbonButtonNewFile.PerformClick()
                ' The explorer hands on a file it downloaded: the program opens it.
                GetType(GeoDropBoxLogin.ControlsManager).GetMethod("Expl_ExplorerOpenEvent", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(cloud, {Nothing, file})
                Assert.Equal(file, p.Mdi.Text)
                Assert.Equal("10", p.Mdi.UserControlGeometria2.TBH.Text)
            End Using
        Finally
            server.Stop()
            Directory.Delete(dati, True)
        End Try
    End Sub

End Class
