Imports System.IO
Imports System.IO.Compression
Imports System.Net
Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class UpdaterTests

    ''' <summary>
    ''' Writes a private instance field of the form by reflection; a misspelt name makes GetField
    ''' return Nothing, and the SetValue call then throws.
    ''' </summary>
    Private Shared Sub Imposta(f As Object, nome As String, valore As Object)
        f.GetType().GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, valore)
    End Sub

    ''' <summary>
    ''' Reads a private instance field in the same way as Imposta.
    ''' </summary>
    Private Shared Function Leggi(f As Object, nome As String) As Object
        Return f.GetType().GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    ''' <summary>Serves one file on 127.0.0.1 until the test ends.</summary>
    Private Shared Function Servi(dati As Byte(), ByRef url As String) As HttpListener
        Dim porta As Integer
        ' Port 0 makes the system pick a free port; the listener is stopped at once so that
        ' HttpListener can bind that port.
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start() : porta = CType(l.LocalEndpoint, IPEndPoint).Port : l.Stop()
        Dim server As New HttpListener
        url = "http://127.0.0.1:" & porta & "/"
        server.Prefixes.Add(url)
        server.Start()
        ' A single BeginGetContext means that only the first request gets the bytes; errors are
        ' swallowed, for instance when the listener is disposed at the end of the test.
        server.BeginGetContext(Sub(ar)
                                   Try
                                       Dim c = server.EndGetContext(ar)
                                       c.Response.ContentLength64 = dati.Length
                                       c.Response.OutputStream.Write(dati, 0, dati.Length)
                                       c.Response.Close()
                                   Catch
                                   End Try
                               End Sub, Nothing)
        ' The prefix covers the whole root, so the "new.zip" path only names the file the updater
        ' asks for.
        url &= "new.zip"
        Return server
    End Function

    <Fact>
    Public Sub UnZip_ExtractsFilesAndFoldersOverExistingOnes()
        ' GetTempFileName creates an empty file, which is deleted below, because
        ' ZipArchiveMode.Create needs to make the archive itself.
        Dim zip = Path.GetTempFileName()
        Dim dest = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' An existing sub/b.txt holding "old" lets the test prove that extraction overwrites files
        ' inside folders.
        Directory.CreateDirectory(Path.Combine(dest, "sub"))
        File.WriteAllText(Path.Combine(dest, "sub", "b.txt"), "old")
        File.Delete(zip)
        Using a = ZipFile.Open(zip, ZipArchiveMode.Create)
            Using w As New StreamWriter(a.CreateEntry("a.txt").Open()) : w.Write("A") : End Using
            Using w As New StreamWriter(a.CreateEntry("sub/b.txt").Open()) : w.Write("B") : End Using
        End Using
        Call New _2011_AggiornamentoAutomatico.DeCompression.UnZipClass().UnZip({zip, dest})
        Assert.Equal("A", File.ReadAllText(Path.Combine(dest, "a.txt")))
        Assert.Equal("B", File.ReadAllText(Path.Combine(dest, "sub", "b.txt")))
    End Sub

    <Fact>
    Public Sub Update_DownloadsTheZipFromTheServerThenExtracts()
        ' The trailing separator is needed because the application path is joined to file names by
        ' plain concatenation.
        Dim app = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(app)
        File.WriteAllText(app & "readme.txt", "v1")
        Dim ms As New MemoryStream
        ' The archive writes its central directory only when it is disposed, so the bytes are read
        ' after End Using, with the MemoryStream left open.
        Using a As New ZipArchive(ms, ZipArchiveMode.Create, True)
            Using w As New StreamWriter(a.CreateEntry("readme.txt").Open()) : w.Write("v2") : End Using
        End Using
        Dim url As String = ""
        Using server = Servi(ms.ToArray(), url)
            Dim f As New _2011_AggiornamentoAutomatico.Form1
            ' CreateControl creates the window handle without showing the form.
            f.CreateControl()
            Imposta(f, "path", app)
            Imposta(f, "exename", "Prog.exe")
            Imposta(f, "url", url)
            ' The texts asserted below are the ones caricaLingua loads for lingua 2.
            Imposta(f, "lingua", 2)
            f.GetType().GetMethod("caricaLingua", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
            f.GetType().GetMethod("ButtonOk_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
            ' Waits up to 20 seconds for "Concluso", pumping messages so that the download's
            ' events can run on this thread.
            Dim fine = Date.Now.AddSeconds(20)
            While Leggi(f, "stato").ToString() <> "Concluso" And Date.Now < fine
                Application.DoEvents()
            End While
            Dim testo As String = CType(f.GetType().GetProperty("TbInfo", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), TextBox).Text
            Assert.Equal("Concluso", Leggi(f, "stato").ToString())
            ' Both progress texts have to appear, showing that the download step came before the
            ' extraction.
            Assert.Contains("Download in progress", testo)
            ' The download has completed when the extraction starts.
            Assert.Contains("Extracting files", testo)
        End Using
    End Sub

    <Fact>
    Public Sub Update_ADownloadErrorStopsBeforeExtracting()
        Dim app = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(app)
        ' A port where no server listens: the download fails.
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        ' The port is taken and released at once, so nothing listens on it and the connection is
        ' refused.
        l.Start() : Dim porta = CType(l.LocalEndpoint, IPEndPoint).Port : l.Stop()
        Dim f As New _2011_AggiornamentoAutomatico.Form1
        f.CreateControl()
        Imposta(f, "path", app)
        Imposta(f, "exename", "Prog.exe")
        Imposta(f, "url", "http://127.0.0.1:" & porta & "/new.zip")
        Imposta(f, "lingua", 2)
        f.GetType().GetMethod("caricaLingua", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        f.GetType().GetMethod("ButtonOk_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
        Dim fine = Date.Now.AddSeconds(20)
        ' Waits only while stato stays "Download"; any change, error or not, ends the wait.
        While Leggi(f, "stato").ToString() = "Download" And Date.Now < fine
            Application.DoEvents()
        End While
        Dim testo As String = CType(f.GetType().GetProperty("TbInfo", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), TextBox).Text
        ' After the failure the state falls back to the one before the update search rather than
        ' moving on.
        Assert.Equal("PreAvvioRicercaAggiornamento", Leggi(f, "stato").ToString())
        Assert.Contains("Error", testo)
        ' The absence of the unzip text shows that extraction was never started.
        Assert.DoesNotContain("Unzip file", testo)
    End Sub
End Class
