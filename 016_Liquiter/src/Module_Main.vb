Imports RenbeRel
Imports Dormeto.Translation

Module Module_Main
    ''' <summary>
    ''' Start: language files, resource labels, the licence object (trial until activated), the
    ''' splash, the update check in the background, then the main form.
    ''' </summary>
    <STAThread()> Sub Main()
        Application.EnableVisualStyles()
        AddHandler Application.ThreadException, AddressOf ClassPub.ErrorHandler
        ClassTranslate.Translate().Init(ClassPub.PRODUCTID, Application.StartupPath & "\Language", ";", True)
        Language = ClassTranslate.Translate().CurrentLanguage
        Resource_LoadRecurrent()

        ClassRegistrazione.LicenzaGPA_WP = New Class_WPActivation
        ClassRegistrazione.LicenzaGPA_WP.Init(ClassPub.PRODUCTID.ToString(), Language, ClassRegistrazione.URLPATH)
        ClassRegistrazione.LicenzaGPA_WP.version = Application.ProductVersion

        ClassPub.RegisterUseStart()
        ClassPub.showSplash("")
        Application.DoEvents()
        Dim check As New ClassCheckVersion(ClassRegistrazione.LicenzaGPA_WP, Application.ProductVersion)
        AddHandler check.Complete, Sub(s, e) If e.Aggiornabile Then ClassPub.EseguiAggiornamentoGPA_WP(check)
        check.CheckAsyncUpdates()

        Application.Run(My.Forms.MDIFORM1)
    End Sub
End Module
