Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports ESD
Imports Xunit

''' <summary>
''' Runs a cloud round trip against a local server. It picks a free port and a temporary data
''' folder, points the client settings at that server, and creates a project named Diga in the
''' account. The program then saves a project, uploads it through the explorer, and opens it back
''' from the cloud. Callbacks passed to p.Esploratore drive the explorer: they reach its private
''' list and buttons by reflection and return False while it is not yet ready.
''' </summary>
Public Class CloudTests

    Private Shared Function Campo(ByVal f As Form, ByVal nome As String) As Object
        ' GetField returns Nothing when no private instance field has that name, so a wrong name
        ' fails here with a null reference.
        Return f.GetType().GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>In the explorer the user opens the cloud project "Diga" (once the list has it).</summary>
    Private Shared Function ApreDiga(ByVal f As Form) As Boolean
        Dim lista = CType(Campo(f, "list"), ListBox)
        Dim diga = lista.Items.OfType(Of CyveVel.Model.Progetto)().FirstOrDefault(Function(x) x.NomeProgetto = "Diga")
        ' False means the list does not hold Diga yet.
        If diga Is Nothing Then Return False
        lista.SelectedItem = diga
        ' OnMouseDoubleClick is protected, so it is invoked by reflection to raise a double click
        ' at (5, 5) as a user would.
        GetType(Control).GetMethod("OnMouseDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lista, {New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0)})
        Return True
    End Function

    ''' <summary>The user clicks the explorer's button once it is enabled.</summary>
    Private Shared Function Clicca(ByVal f As Form, ByVal nome As String) As Boolean
        Dim b = CType(Campo(f, nome), Button)
        If Not b.Enabled Then Return False
        b.PerformClick()
        Return True
    End Function

    ''' <summary>Lets the message loop run until the condition holds (20 s at most).</summary>
    Private Shared Sub Attendi(ByVal finche As Func(Of Boolean))
        Dim limite = Now.AddSeconds(20)
        While Not finche() AndAlso Now < limite
            ' DoEvents pumps the message loop so that work posted to the UI thread can finish. The
            ' loop stops at the deadline without failing and leaves the verdict to the assertion
            ' that follows.
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub GeoDropBox_TheProjectJustSavedIsUploadedAndTheExplorerOpensAnEsdOfTheCloudIntoESD()
        ' Port 0 lets the system pick a free port, which is read and then released for the server
        ' to bind.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim dati As String = Path.Combine(Path.GetTempPath(), "esd-gdb-" & Guid.NewGuid().ToString("N"))
        Dim locale As String = Path.Combine(dati, "locale"), scaricati As String = Path.Combine(dati, "scaricati")
        Directory.CreateDirectory(locale)
        Directory.CreateDirectory(scaricati)
        ' The stand-in writes its demo account when it has none; the account has the project "Diga".
        Dim server As New GeoDropBoxServer.Server(port, dati)
        server.Start()
        ' The client settings are reached by reflection and their Domain set to the local server,
        ' so the program's cloud calls go there.
        Dim impostazioni = CType(GetType(GeoDropBoxLogin.ControlsManager).Assembly.GetType("GeoDropBoxLogin.Properties.Settings").GetProperty("Default", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), System.Configuration.ApplicationSettingsBase)
        impostazioni("Domain") = "http://127.0.0.1:" & port & "/"
        Dim api As New CyveVel.LannoRixAPI("http://127.0.0.1:" & port & "/")
        ' Task.Run moves the async call to the thread pool before Wait blocks the test thread.
        Task.Run(Function() api.Login("demo", "demo")).Wait()
        Dim diga = Task.Run(Function() api.CreaProgetto(New CyveVel.Model.NuovoProgetto With {.NomeProgetto = "Diga"})).Result
        ' The explorer's Open downloads into the folder last chosen.
        CType(GetType(GeoDropBoxLogin.ControlsManager).Assembly.GetType("GeoDropBoxLogin.classes.Utility").GetField("FBD").GetValue(Nothing), FolderBrowserDialog).SelectedPath = scaricati
        Dim file As String = Path.Combine(locale, "diga-cloud.esd")
        ' The upload is expected in the server's files folder, in a subfolder named by the new
        ' project's Id, under the local file name.
        Dim caricato As String = Path.Combine(dati, "files", diga.Id.ToString(), "diga-cloud.esd")
        Try
            Using p As New Programma()
                Dim cloud = CType(GetType(MDI).GetField("_dropBoxControls", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(p.Mdi), GeoDropBoxLogin.ControlsManager)
                ' Logging in as the same account lets the explorer list Diga.
                Task.Run(Function() cloud.Manager.Login("demo", "demo", False)).Wait()

                ' The project, saved before as diga1.esd, is saved as diga-cloud.esd and uploaded.
                p.ScriviProgetto()
                p.NomeFile = Path.Combine(locale, "diga1.esd")
                p.Clic(p.Mdi.RibbonButtonSaveAs)
                p.NomeFile = file
                p.Esploratore(AddressOf ApreDiga, Function(f) Clicca(f, "saveButton"))
                p.Clic(p.Mdi.RibbonButton5)
                ' Waits until the uploaded copy exists and matches the local file byte for byte. A
                ' timeout then shows up as a mismatch in the assertion.
                Attendi(Function() IO.File.Exists(caricato) AndAlso IO.File.ReadAllBytes(caricato).SequenceEqual(IO.File.ReadAllBytes(file)))
                Assert.Equal(IO.File.ReadAllBytes(file), IO.File.ReadAllBytes(caricato))

                ' A new project (its save cancelled) opens the .esd of the cloud.
                p.Mdi.RibbonButtonNewFile.PerformClick()
                p.NomeFile = Nothing
                ' The explorer closes itself once the file is downloaded and handed to ESD.
                p.Esploratore(AddressOf ApreDiga,
                              Function(f)
                                  Dim lista = CType(Campo(f, "list"), ListBox)
                                  ' The file is chosen by name from the folder contents listed
                                  ' after Diga is opened.
                                  lista.SelectedItem = lista.Items.OfType(Of CyveVel.Model.ContenutoDirectory)().FirstOrDefault(Function(x) x.Name = "diga-cloud.esd")
                                  Return Clicca(f, "openButton")
                              End Function,
                              Function(f) False)
                p.Clic(p.Mdi.RibbonButton5)
                ' The window title holds the downloaded file's path in the chosen folder. A height
                ' of 10, against the empty project's 0, shows its data was loaded.
                Assert.Equal(Path.Combine(scaricati, "diga-cloud.esd"), p.Mdi.Text)
                Assert.Equal("10", p.Mdi.UserControlGeometria2.TBH.Text)
            End Using
        Finally
            server.Stop()
            ' The recursive delete removes the local, downloaded and server files together.
            Directory.Delete(dati, True)
        End Try
    End Sub

End Class
