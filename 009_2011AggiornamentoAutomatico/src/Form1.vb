Imports System.IO
Imports System.Runtime.InteropServices

''' <summary>
''' Single-window updater driven by the command line and the OK button: Form1_Load parses the target
''' program and download URL, the first OK click runs EseguiAggiornamenti, which waits for the
''' target to exit and downloads the package, downloadCompleted hands the file to EstraiEdEsegui for
''' extraction or setup preparation, and a later OK click once stato is Concluso launches
''' FileDaAprire and ends the process.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Folder of the program being updated, with a trailing backslash, because copiaDir and
    ''' FileDaAprire append file names to it directly.
    ''' </summary>
    Dim path As String
    Dim exename As String
    ''' <summary>
    ''' File name taken from the URL, used only in setup mode as the name of the saved download.
    ''' </summary>
    Dim zipName As String
    ''' <summary>
    ''' Program started by the final OK click: the updated executable, the extracted setup.exe, or
    ''' the downloaded installer itself.
    ''' </summary>
    Dim FileDaAprire As String
    Dim url As String
    ''' <summary>
    ''' True when the URL names an installer rather than a zip of files to copy; it selects the save
    ''' location and the branch taken in EstraiEdEsegui.
    ''' </summary>
    Dim isSetup As Boolean = False
    ''' <summary>
    ''' Maps a message ID, as a string key, to text in the chosen language; it stays Nothing unless
    ''' caricaLingua runs, in which case Lr returns the Italian defaults.
    ''' </summary>
    Dim Language As Collection
    ''' <summary>
    ''' Set only by the cancel button; EstraiEdEsegui checks it between steps so a cancelled run
    ''' stops before copying or launching.
    ''' </summary>
    Dim AbortAll As Boolean = False
    ''' <summary>
    ''' 1 Italian, 2 English, 3 Spanish, 4 Romanian, as mapped in caricaLingua; the third
    ''' command-line field overrides it.
    ''' </summary>
    Dim lingua As Integer = 1
    ''' <summary>
    ''' Full path of the downloaded file, built in EseguiAggiornamenti before the download starts
    ''' and read by the completion and extraction code.
    ''' </summary>
    Dim fname As String
    ''' <summary>
    ''' Current step of the update; ButtonOk_Click acts only in PreAvvioRicercaAggiornamento (start
    ''' or retry) and Concluso (launch and exit).
    ''' </summary>
    Dim stato As EStato = EStato.PreAvvioRicercaAggiornamento
    ''' <summary>
    ''' Replaced by a new instance for every download; kept as a field so the cancel button can call
    ''' CancelAsync on the active one.
    ''' </summary>
    Private webClient As New System.Net.WebClient()
    ''' <summary>
    ''' Cursor saved on entering the picture box and put back on leaving it.
    ''' </summary>
    Dim _oldCursur As Object

    ''' <summary>
    ''' Win32 call that writes the short form of a path into the buffer and returns its length; used
    ''' so the unzipper receives short-form paths.
    ''' </summary>
    Private Declare Auto Function GetShortPathName Lib "kernel32" (ByVal lpszLongPath As String, ByVal lpszShortPath As System.Text.StringBuilder, ByVal cchBuffer As Integer) As Integer

    ''' <summary>
    ''' Steps in order; a download error returns to the first value so OK can retry, while a
    ''' finished or cancelled transfer leads to Concluso.
    ''' </summary>
    Private Enum EStato
        PreAvvioRicercaAggiornamento = 0
        ControlloSoftwareAttivo = 1
        RicercaInformazioni = 2
        Download = 3
        Estrazione = 4
        Concluso = 5
    End Enum


    ''' <summary>
    ''' Looks up a text by numeric ID, falling back to the given default when no language is loaded
    ''' or the ID is absent; with lingua 3 or 4 the stored texts are empty strings, so the result is
    ''' empty rather than the default.
    ''' </summary>
    Private Function Lr(ByVal Id As Integer, ByVal [Default] As String) As String
        If (Language IsNot Nothing AndAlso Language.Contains(Id.ToString) = True) Then
            Lr = Language(Id.ToString)
        Else
            Lr = [Default]
        End If
    End Function

    ''' <summary>
    ''' Closing the form ends the whole application, including after the cancel button.
    ''' </summary>
    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Expects Command to hold "program|url|language", for example
    ''' "C:\App\prog.exe|&lt;url&gt;/pkg.zip|2": path becomes "C:\App\", exename "prog.exe", isSetup
    ''' stays False and English texts load. Without arguments nothing is parsed.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TbInfo.Text = ""
        stato = EStato.PreAvvioRicercaAggiornamento
        LabelVers.Text = Application.ProductName + " " + Application.ProductVersion
        ' With no arguments the buttons stay enabled but path, exename and url are unset, so
        ' starting an update throws inside EseguiAggiornamenti and is logged.
        If (Command.Length > 0) Then
            TbInfo.Text = Command.Length
            'Parametri
            'Lingua aartono da 1(Italiano)
            Try
                Dim appname As String = Command.Split("|")(0)
                path = System.IO.Path.GetFullPath(appname)
                exename = System.IO.Path.GetFileName(appname)
                ' Removing the file name leaves the folder with its trailing separator.
                path = path.Replace(exename, "")
                AddInfoTB(path)
                AddInfoTB(exename)
                AddInfoTB(" ")
                url = Command.Split("|")(1)
                AddInfoTB(url)
                ' Any of these markers in the URL switches to installer mode; the saved file keeps
                ' the URL's own file name.
                If ((url.Contains("_setup") Or url.Contains(".msi") Or url.Contains(".exe")) = True) Then
                    isSetup = True
                    zipName = System.IO.Path.GetFileName(url)
                End If

                ' A missing third field or a non-numeric value throws here and lands in the Catch,
                ' which disables both buttons.
                lingua = Command.Split("|")(2)
                caricaLingua()
                Dim tmp
                If (isSetup = True) Then
                    tmp = (Lr(114, "Il programma necessita di una nuova installazione, sarà scaricato il file di installazione da eseguire al termine del download. Procedere?"))
                Else
                    tmp = (Lr(113, "Verranno scaricati ed installati i file di aggiornamento dell'applicazione. Procedere?"))
                End If
                AddInfoTB(" ")
                AddInfoTB(tmp)

                Label3.Text = Lr(115, "Aggiornerò i file sul tuo computer")

                ' Lets the log text box repaint before the user is asked to proceed.
                Application.DoEvents()
            Catch ex As Exception
                WriteError(ex)
                ButtonOk.Enabled = False
                ButtonAnnulla.Enabled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Starts the download into fname and keeps the caller waiting by pumping messages until the
    ''' WebClient is idle, so EseguiAggiornamenti returns only once the transfer has finished,
    ''' failed or been cancelled.
    ''' </summary>
    Private Sub downloadAsync(ByVal url As String)

        Dim uri As New Uri(url)
        ' A fresh client per call so the handlers are attached once, to the instance that does the
        ' transfer.
        webClient = New System.Net.WebClient()
        webClient.Credentials = (New System.Net.NetworkCredential("", "", uri.Host))
        AddHandler webClient.DownloadProgressChanged, AddressOf DownloadProgressCallback
        AddHandler webClient.DownloadFileCompleted, AddressOf downloadCompleted
        Dim tmp
        tmp = Lr(104, "Download dei file in corso") + "..."
        AddInfoTB(tmp)
        Try
            ' A WebException raised at start resets stato so OK can retry; errors during the
            ' transfer arrive in downloadCompleted instead.
            webClient.DownloadFileAsync(uri, fname)
        Catch ex As System.Net.WebException
            tmp = Lr(105, "Errore") + " " + ex.Message
            AddInfoTB(tmp)
            stato = EStato.PreAvvioRicercaAggiornamento
        End Try

        ' The first loop waits until the target file appears or the client stops; the second then
        ' waits for the transfer to end, keeping the UI responsive and the cancel button usable.
        Do
            Application.DoEvents()
        Loop Until System.IO.File.Exists(fname) Or webClient.IsBusy = False

        Do
            Application.DoEvents()
        Loop Until Not webClient.IsBusy
    End Sub

    ''' <summary>
    ''' Runs when the transfer ends: cancellation goes straight to Concluso, an error is logged and
    ''' resets stato for a retry, and success runs extraction; stato becomes Concluso whatever
    ''' EstraiEdEsegui returns.
    ''' </summary>
    Private Sub downloadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)
        If (e.Cancelled = True) Then
            stato = EStato.Concluso
            Exit Sub
        End If
        If (e.Error IsNot Nothing) Then
            WriteError(e.Error)
            AddInfoTB(Lr(105, "Errore") + " " + e.Error.Message)
            stato = EStato.PreAvvioRicercaAggiornamento
            Exit Sub
        End If
        AddInfoTB("Unzip file")
        EstraiEdEsegui()
        stato = EStato.Concluso
    End Sub

    ''' <summary>
    ''' Turns the downloaded file into something to launch and returns True on success. Zip mode
    ''' extracts into a scratch folder under the temp path, copies over the program folder, deletes
    ''' the archive and relaunches path &amp; exename. In setup mode a "_setup" archive is extracted
    ''' into the temp folder and its setup.exe is launched later; any other installer is launched as
    ''' downloaded.
    ''' </summary>
    Private Function EstraiEdEsegui() As Boolean
        Dim tmp As String = ""
        Try
            Dim finfo As New IO.FileInfo(fname)
            ' An empty file means the download produced nothing usable; the extra line shows
            ' message 116 in upper case, which is blank when no language is loaded.
            If finfo.Length = 0 Then
                tmp = Lr(106, "Errore: Impossibile completare l'aggiornamento a caura di un errore imprevisto.")
                WriteError(New Exception("Finfo error: " + fname))
                AddInfoTB(tmp)
                AddInfoTB("")
                AddInfoTB(UCase(Lr(116, "")))
                AddInfoTB("")
                Return False
            End If

            Application.DoEvents()
            If (AbortAll = True) Then
                Return False
            End If
            stato = EStato.Estrazione
            If (isSetup = False) Then
                tmp = Lr(107, "Estrazione dei file") + "..."
                AddInfoTB(tmp)
                Application.DoEvents()
                System.Threading.Thread.Sleep(500)

                ' The scratch folder is emptied before reuse so files from an earlier run are not
                ' copied again; DeleteDir removes files but leaves emptied subfolders in place.
                Dim tempDir As String = System.IO.Path.GetTempPath() & "dormeto\"
                AddInfoTB(tempDir)
                If System.IO.Directory.Exists(tempDir) Then
                    DeleteDir(tempDir)
                End If
                System.IO.Directory.CreateDirectory(tempDir)
                ' 260 characters is the classic Windows path limit, enough room for the short-form
                ' path.
                Dim sbTempDir As New System.Text.StringBuilder(260)
                Call GetShortPathName(tempDir, sbTempDir, sbTempDir.Capacity)
                Dim sbFNAME As New System.Text.StringBuilder(260)
                Call GetShortPathName(fname, sbFNAME, sbFNAME.Capacity)
                ' Three slots (indices 0 to 2): archive path, then destination folder; the third
                ' is left unset.
                Dim args As String() = New String(2) {}
                args(0) = sbFNAME.ToString()
                args(1) = sbTempDir.ToString()

                Dim unZipper As New DeCompression.UnZipClass
                unZipper.UnZip(args)
                AddInfoTB(args(0))
                AddInfoTB(args(1))
                AddInfoTB(tempDir + " To " + path)
                'Espansione dei file sulla cartella padre
                copiaDir(tempDir, path)

                If (AbortAll = True) Then
                    Return False
                End If

                ' The Boolean from File.Exists compares with 0 as False, so the archive is deleted
                ' only when it is present.
                If Not (System.IO.File.Exists(fname) = 0) Then
                    System.IO.File.Delete(fname)
                End If
                tmp = UCase(Lr(108, "Aggiornamento completato correttamente."))
                AddInfoTB("")
                AddInfoTB(tmp)
                TbInfo.SelectionStart = TbInfo.TextLength
                TbInfo.ScrollToCaret()
                ' The updated program is restarted from its own folder when the user clicks OK.
                FileDaAprire = path & exename
            Else
                ' Setup packages whose file name carries this marker are extracted as zip archives
                ' holding a setup.exe; other installers skip extraction.
                If (fname.Contains("_setup")) Then
                    ' GetTempPath ends with a separator, so appending "setup.exe" yields a full
                    ' path.
                    Dim tempDirSetup As String = System.IO.Path.GetTempPath()
                    Dim sbTempDirSetup As New System.Text.StringBuilder(260)
                    Call GetShortPathName(tempDirSetup, sbTempDirSetup, sbTempDirSetup.Capacity)
                    Dim sbFNAMESetup As New System.Text.StringBuilder(260)
                    Call GetShortPathName(fname, sbFNAMESetup, sbFNAMESetup.Capacity)
                    Dim argss As String() = New String(2) {}
                    argss(1) = sbTempDirSetup.ToString()
                    argss(0) = sbFNAMESetup.ToString()

                    Dim unZipS As New DeCompression.UnZipClass
                    If (AbortAll = True) Then
                        Return False
                    End If
                    unZipS.UnZip(argss)
                    FileDaAprire = tempDirSetup & "setup.exe"
                    tmp = Lr(109, "Download completato correttamente.") & vbCrLf & _
                            Lr(110, "E' possibile procedere all'installazione degli aggrionamenti")
                    AddInfoTB(tmp)
                    Return True
                End If
                ' Waits for the file to exist before naming it as the program to launch; after a
                ' completed download it is normally present already.
                While Not System.IO.File.Exists(fname)
                    Application.DoEvents()
                End While
                If (AbortAll = True) Then
                    Return False
                End If
                FileDaAprire = fname
                tmp = Lr(109, "Download completato correttamente.") & vbCrLf & _
                      Lr(110, "E' possibile procedere all'installazione degli aggrionamenti")
                AddInfoTB(tmp)
            End If
        Catch ex As Exception
            WriteError(ex)
            tmp = Lr(106, "Errore: Impossibile completare l'aggiornamento a caura di un errore imprevisto.")
            AddInfoTB(tmp)
            Return False
        End Try
        ' Reached by the zip-copy path and the plain-installer path; the "_setup" path returns
        ' earlier.
        Return True
    End Function

    ''' <summary>
    ''' Copies the tree at source into dest recursively; both must end with a separator because
    ''' names are appended directly. DLLs are registered with regsvr32 in silent mode after copying,
    ''' and names containing LICENSE go to a Comm10 folder beside dest instead. Existing files are
    ''' overwritten.
    ''' </summary>
    Private Sub copiaDir(ByVal source As String, ByVal dest As String)
        Dim dir As New DirectoryInfo(source)
        ' One Process object is reused for every registration; Close only releases the handle, so
        ' registrations run without being awaited.
        Dim processDll As New Process
        processDll.StartInfo.FileName = "regsvr32.exe"

        For Each fileCiclo As FileInfo In dir.GetFiles()
            If (fileCiclo.Extension.ToLower = ".dll") Then
                ' InStr returns the 1-based position, so any match, case-insensitive after UCase,
                ' counts as True.
                If (InStr((UCase(fileCiclo.Name)), "LICENSE")) Then
                    Dim dest2 As String
                    ' Builds the parent of dest: "C:\App\Bin\" becomes "C:\App\Bin", then
                    ' "C:\App", then "C:\App\Comm10\".
                    dest2 = dest.Substring(0, dest.Length - 1)
                    dest2 = dest2.Substring(0, dest2.LastIndexOf("\"))
                    dest2 = dest2 + "\Comm10\"
                    If Not (System.IO.Directory.Exists(dest2)) Then
                        System.IO.Directory.CreateDirectory(dest2)
                    End If
                    AddInfoTB(dest2)
                    fileCiclo.CopyTo(dest2 + fileCiclo.Name, True)
                    processDll.StartInfo.Arguments = "/s" + " " + """" + dest2 + fileCiclo.Name + """"
                    processDll.Start()
                    processDll.Close()
                    AddInfoTB("Register: " & dest2 + fileCiclo.Name)
                Else
                    fileCiclo.CopyTo(dest + fileCiclo.Name, True)
                    processDll.StartInfo.Arguments = "/s" + " " + """" + dest + fileCiclo.Name + """"
                    processDll.Start()
                    processDll.Close()
                    AddInfoTB("Register: " & dest + fileCiclo.Name)
                End If

            Else
                ' Non-DLL files are only copied, overwriting any existing file of the same name.
                fileCiclo.CopyTo(dest + fileCiclo.Name, True)
                AddInfoTB("Copy: " & dest + fileCiclo.Name)
            End If

        Next

        ' Each subfolder is created in dest if needed and copied recursively with a trailing
        ' separator on both sides.
        For Each direcory As DirectoryInfo In dir.GetDirectories()
            If Not (System.IO.Directory.Exists(dest & direcory.Name & "\")) Then
                System.IO.Directory.CreateDirectory(dest & direcory.Name & "\")
            End If
            copiaDir(direcory.FullName & "\", dest & direcory.Name & "\")
        Next
    End Sub

    ''' <summary>
    ''' Deletes every file in dir and, recursively, in its subfolders; the folders themselves
    ''' remain, which suits the caller that recreates dir right after.
    ''' </summary>
    Private Sub DeleteDir(ByVal dir As String)

        Dim Directory As New System.IO.DirectoryInfo(dir)
        For Each FileCancella As System.IO.FileInfo In Directory.GetFiles()
            FileCancella.Delete()
        Next

        For Each ss As System.IO.DirectoryInfo In Directory.GetDirectories()
            Call DeleteDir(ss.FullName)
        Next

    End Sub
    ''' <summary>
    ''' First half of the update, started by OK: waits for the target program to exit, picks where
    ''' to save the download, clears any old file there and downloads. Returns False when the user
    ''' cancels the folder dialog or an exception is caught; in both cases stato keeps the value it
    ''' had reached.
    ''' </summary>
    Private Function EseguiAggiornamenti() As Boolean
        Try
            Dim tmp
            stato = EStato.ControlloSoftwareAttivo
            Dim procAr() As Process
            ' Polls by process name every half second, e.g. "prog.exe" is looked up as "prog";
            ' cancel is disabled while the target is still running and re-enabled once it has
            ' closed.
            Do
                procAr = (Process.GetProcessesByName(exename.Replace(".exe", "")))
                If (procAr.Length > 0) Then
                    tmp = Lr(111, "In attesa della chiusura del programma da aggiornare") + "..."
                    AddInfoTB(tmp)
                    Application.DoEvents()
                    System.Threading.Thread.Sleep(500)
                    ButtonAnnulla.Enabled = False
                End If

            Loop While procAr.Length > 0
            ButtonAnnulla.Enabled = True

            stato = EStato.RicercaInformazioni
            tmp = Lr(102, "Ricerca informazioni in corso") + "..."
            AddInfoTB(tmp)
            Application.DoEvents()
            System.Threading.Thread.Sleep(500)
            fname = ""
            Dim tempDir As String
            ' Installers are saved in a folder the user picks, starting at the desktop; zip
            ' packages always go to local application data as new.zip.
            If (isSetup = True) Then
                tempDir = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                Dim FBDialog As New FolderBrowserDialog()
                FBDialog.SelectedPath = System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                If (FBDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    tempDir = FBDialog.SelectedPath
                Else
                    tmp = Lr(103, "Aggiornamento interrotto dall'utente")
                    AddInfoTB(tmp)
                    Return False
                End If
                fname = tempDir + "\" + zipName
            Else
                tempDir = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
                fname = tempDir + "\new.zip"
            End If
            AddInfoTB(tempDir)
            ' Same Boolean-to-0 comparison as in EstraiEdEsegui: an existing file is deleted
            ' before the new download.
            If Not (System.IO.File.Exists(fname) = 0) Then
                System.IO.File.Delete(fname)
            End If
            stato = EStato.Download
            ' Returns only after the transfer has ended, because downloadAsync pumps messages
            ' until the client is idle.
            downloadAsync(url)

        Catch ex As Exception
            Dim tmp
            WriteError(ex)
            tmp = Lr(106, "Errore: Impossibile completare l'aggiornamento a caura di un errore imprevisto.")
            AddInfoTB(tmp)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Appends one line to the log box; status messages of the form go through here.
    ''' </summary>
    Sub AddInfoTB(ByVal testo As String)
        TbInfo.Text = TbInfo.Text + testo + vbCrLf
    End Sub
    ''' <summary>
    ''' Percentages run 0 to 100, matching the fixed Maximum.
    ''' </summary>
    Private Sub DownloadProgressCallback(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs)
        ProgressBar2.Maximum = 100
        ProgressBar2.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' The OK button does nothing in the intermediate states; in Concluso it tries to start
    ''' FileDaAprire, ignoring any failure, then closes and terminates with End.
    ''' </summary>
    Private Sub ButtonOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOk.Click
        Select Case stato
            Case EStato.PreAvvioRicercaAggiornamento
                Me.Cursor = Cursors.WaitCursor
                stato = EStato.PreAvvioRicercaAggiornamento
                EseguiAggiornamenti()
                Me.Cursor = Cursors.Default
            Case EStato.Concluso
                Try
                    System.Diagnostics.Process.Start(FileDaAprire)
                Catch ex As Exception
                End Try
                Application.DoEvents()
                Me.Close()
                End
        End Select
    End Sub

    ''' <summary>
    ''' Cancel flags AbortAll, stops any transfer (downloadCompleted then sees Cancelled) and closes
    ''' the form, which exits the application through FormClosed; errors in either step are ignored.
    ''' </summary>
    Private Sub ButtonAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAnnulla.Click
        Try
            ButtonAnnulla.Enabled = False
            Dim tmp
            tmp = Lr(112, "Annullamento delle operazioni in corso") + "..."
            AddInfoTB(tmp)
            AbortAll = True
            webClient.CancelAsync()
        Catch ex As Exception
        End Try
        Try
            Me.Close()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Builds the message table (IDs 100 to 116) and loads into Language the column selected by
    ''' lingua; any other value leaves Language empty, so Lr falls back to the Italian defaults.
    ''' </summary>
    Private Sub caricaLingua()

        Dim tmp As NodeLang
        Dim FileLingua As New List(Of NodeLang)
        tmp = New NodeLang
        tmp.ID = 100 : tmp.IT = "Aggiorna" : tmp.EN = "Update" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 101 : tmp.IT = "Chiudi" : tmp.EN = "Close" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 102 : tmp.IT = "Ricerca informazioni in corso" : tmp.EN = "Searching Info" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 103 : tmp.IT = "Aggiornamento interrotto dall'utente" : tmp.EN = "Upgrade aborted by user" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 104 : tmp.IT = "Download dei file in corso" : tmp.EN = "Download in progress" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 105 : tmp.IT = "Errore" : tmp.EN = "Error" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 106 : tmp.IT = "Errore: Impossibile completare l'aggiornamento a causa di un errore imprevisto." : tmp.EN = "Error: Unable to complete the upgrade because of an unexpected error" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 107 : tmp.IT = "Estrazione dei file" : tmp.EN = "Extracting files" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 108 : tmp.IT = "Aggiornamento completato correttamente." : tmp.EN = "Update completed successfully." : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 109 : tmp.IT = "Download completato correttamente." : tmp.EN = "Download completed successfully" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 110 : tmp.IT = "E' possibile procedere all'installazione degli aggiornamenti" : tmp.EN = "You can install new files" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 111 : tmp.IT = "In attesa della chiusura del programma da aggiornare" : tmp.EN = "Wait until the end of the program to be upgraded" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 112 : tmp.IT = "Annullamento delle operazioni in corso" : tmp.EN = "Cenceling" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 113 : tmp.IT = "Verranno scaricati ed installati i file di aggiornamento dell'applicazione. Procedere?" : tmp.EN = "Will be downloaded and installed the update file. Proceed?" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 114 : tmp.IT = "Il programma necessita di una nuova installazione, sarà scaricato il file di installazione da eseguire al termine del download. Procedere?" : tmp.EN = "The program requires a new installation, will be downloaded the installation file to run after the download. Proceed?" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 115 : tmp.IT = "Aggiornerò i file sul tuo computer" : tmp.EN = "Files on your compurer will be updated" : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        tmp = New NodeLang
        tmp.ID = 116 : tmp.IT = "Si consiglia di scaricare il programma dall'area utente, rimuovere e reinstallare." : tmp.EN = "We recommend download the program from the user, remove and reinstall." : tmp.ES = "" : tmp.RO = "" : FileLingua.Add(tmp)

        ' A new collection per call; adding the same key twice would throw, so IDs in the table
        ' must stay unique.
        Language = New Collection
        For Each tmp In FileLingua
            Select Case lingua
                Case 1
                    Language.Add(tmp.IT, tmp.ID)
                Case 2
                    Language.Add(tmp.EN, tmp.ID)
                Case 3
                    Language.Add(tmp.ES, tmp.ID)
                Case 4
                    Language.Add(tmp.RO, tmp.ID)
            End Select
        Next

    End Sub

    ''' <summary>
    ''' One translated message: the ID used by Lr and its text per language.
    ''' </summary>
    Private Class NodeLang
        Public ID As Integer
        Public IT As String
        Public EN As String
        Public ES As String
        Public FR As String
        Public RO As String
    End Class

    Private Sub BtnInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnInfo.Click
        MessageBox.Show(Application.ProductName + " " + Application.ProductVersion, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    ''' <summary>
    ''' Appends a timestamp line and the exception message to logupd.txt in the program's startup
    ''' folder, creating the file if absent.
    ''' </summary>
    Private Sub WriteError(ByVal ex As Exception)
        Dim strWrite As New IO.StreamWriter(System.Windows.Forms.Application.StartupPath + "\logupd.txt", True)  'creo un writer di testo
        strWrite.WriteLine(Now.ToString("dd/MM/yyyy HH:mm")) 'scrivo ciò che mi serve con .writeline
        strWrite.WriteLine(ex.Message)
        strWrite.Close() 'chiudo
    End Sub

    ''' <summary>
    ''' lingua 1 opens the Italian page of the site, any other value the default page; the two
    ''' handlers below follow the same rule.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If (lingua = 1) Then
            System.Diagnostics.Process.Start("http://www.softwarehouse.example/IT")
        Else
            System.Diagnostics.Process.Start("http://www.softwarehouse.example")
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)
        If (lingua = 1) Then
            System.Diagnostics.Process.Start("http://www.softwarehouse.example/IT")
        Else
            System.Diagnostics.Process.Start("http://www.softwarehouse.example")
        End If
    End Sub

    ''' <summary>
    ''' Saves the current cursor so MouseLeave can restore it.
    ''' </summary>
    Private Sub PictureBox2_MouseEnter(sender As Object, e As EventArgs)
        _oldCursur = Cursor
        Cursor = Cursors.Hand
    End Sub

    Private Sub PictureBox2_MouseLeave(sender As Object, e As EventArgs)
        Cursor = _oldCursur
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If (lingua = 1) Then
            System.Diagnostics.Process.Start("http://www.softwarehouse.example/IT")
        Else
            System.Diagnostics.Process.Start("http://www.softwarehouse.example")
        End If
    End Sub
End Class
