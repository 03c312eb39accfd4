' Starts the application by asking for a language, creating the update and licensing objects,
' writing three settings under the update key and choosing a help file. It then shows a splash and
' runs the MDI form. CultureName is read after the language form closes, so the help file name and
' the licensing setup both use the culture that form leaves in place. Help comes from an online
' file only when a request for it returns OK; otherwise a local file is picked.
Imports System.Threading

Imports RenbeRel
Imports System.IO
Imports System.Net

Module Module_Main

    Public CultureName As String = "EN"


    <STAThread()> Sub Main()
        Dim flag As Boolean
        Dim helpurl As String

        Application.EnableVisualStyles()

        Dim frmLanguage As New SelectLanguage()
        frmLanguage.LoadSettingsAndShow(False)
        frmLanguage.Dispose()

        AddHandler Application.ThreadException, AddressOf ErrorHandler

        ClassPub.Aggiornamenti = New Class_Aggiornamenti("ESD", "Slope Design", 54)

        ' The name is uppercased here, so "it-IT" becomes "IT-IT".
        CultureName = Thread.CurrentThread.CurrentUICulture.Name.ToUpper()

        SaveSetting(ClassPub.Aggiornamenti.KeyReg, StringResources.GetString(10932), StringResources.GetString(7494), StringResources.GetString(7513))
        SaveSetting(ClassPub.Aggiornamenti.KeyReg, StringResources.GetString(10932), StringResources.GetString(8884), My.Application.Info.DirectoryPath & StringResources.GetString(7503))
        SaveSetting(ClassPub.Aggiornamenti.KeyReg, StringResources.GetString(10932), StringResources.GetString(8235), Application.ProductVersion)

        Dim exe As String
        flag = False
        ' The URL is lowercased on the next line, so "IT-IT" ends the file name as "_it-it.chm".
        helpurl = "http://www.softwarehelp.example/help/" + Application.ProductName.Replace(".exe", "") + "_" + CultureName + ".chm"
        helpurl = helpurl.ToLower()

        Try
            'Richiesta connessione internet
            'guida colllegata alla web
            Dim request As HttpWebRequest = HttpWebRequest.Create(helpurl)
            ' Any exception or non-OK status leaves flag False, which selects the local help file.
            Using response As HttpWebResponse = request.GetResponse()
                If response.StatusCode = HttpStatusCode.OK Then
                    flag = True
                End If
            End Using
        Catch
        End Try

        exe = Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath)
        If flag Then
            ClassPub.HelpFile = helpurl
        Else
            ' Local files are tried in order: culture suffix, "_EN", then no suffix. The last one
            ' is assigned without an existence check.
            ClassPub.HelpFile = Application.StartupPath & "\objects\help\" & exe & "_" & CultureName & ".chm"
            If File.Exists(ClassPub.HelpFile) = False Then
                ClassPub.HelpFile = System.Windows.Forms.Application.StartupPath & "\objects\help\" & exe & "_EN.chm"
            End If
            If File.Exists(ClassPub.HelpFile) = False Then
                ClassPub.HelpFile = System.Windows.Forms.Application.StartupPath & "\objects\help\" & exe & ".chm"
            End If
        End If

        ' The licensing object is created after Aggiornamenti because Init reads its ProductID and
        ' keysoft takes its KeyReg.
        ClassRegistrazione.LicenzaGPA_WP = New Class_WPActivation
        ClassRegistrazione.LicenzaGPA_WP.Init(ClassPub.Aggiornamenti.ProductID.ToString(), CultureName, ClassRegistrazione.URLPATH)
        ClassRegistrazione.LicenzaGPA_WP.version = System.Windows.Forms.Application.ProductVersion
        ClassRegistrazione.LicenzaGPA_WP.keysoft = ClassPub.Aggiornamenti.KeyReg
        ClassRegistrazione.LicenzaGPA_WP.KeyRegSoft_DTR = 4

        System.Windows.Forms.Application.DoEvents()
        ClassPub.showSplash("")
        System.Windows.Forms.Application.DoEvents()

        Application.Run(My.Forms.MDI)
    End Sub
    Private Sub ErrorHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
    End Sub

End Module
