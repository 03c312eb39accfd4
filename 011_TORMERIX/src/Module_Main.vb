Imports RenbeRel

' The program's start: the update and licence classes are made and set going before the splash
' and the main window, as the sibling programs do.
Module Module_Main

    <STAThread()> Sub Main()
        Application.EnableVisualStyles()
        AddHandler Application.ThreadException, AddressOf ErrorHandler

        ClassPub.Aggiornamenti = New Class_Aggiornamenti("TORMERIX", "Settings", 11)

        Dim culture As String = Threading.Thread.CurrentThread.CurrentUICulture.Name.ToUpper()
        ClassRegistrazione.LicenzaGPA_WP = New Class_WPActivation
        ClassRegistrazione.LicenzaGPA_WP.Init(ClassPub.Aggiornamenti.ProductID.ToString(), culture, ClassRegistrazione.URLPATH)
        ClassRegistrazione.LicenzaGPA_WP.version = Application.ProductVersion
        ClassRegistrazione.LicenzaGPA_WP.keysoft = ClassPub.Aggiornamenti.KeyReg
        ClassRegistrazione.LicenzaGPA_WP.KeyRegSoft_DTR = TypeDTR.GEOLOGIA_PER

        Application.DoEvents()
        ClassPub.showSplash("")
        Application.DoEvents()

        Application.Run(My.Forms.MainForm2)
    End Sub

    Private Sub ErrorHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
    End Sub

End Module
