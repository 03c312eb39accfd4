Namespace Global.RenbeRel

    ' The trial check Class_WPActivation calls: the days left to a program (keysoft) from its first
    ' run, kept by the trial-days class ClassTrial in one file of the user's application data.
    Friend Class LicenseChecker

        ' Folder of the trial file.
        Friend Shared TrialFolder As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)

        Private ReadOnly mTrial As New ClassTrial

        Public Sub New()
            mTrial.SetPath(TrialFolder)
            mTrial.SetFileName("RenbeRel.trial")
        End Sub

        ' Days left of a trial of ku days (KeyRegSoft_DTR); a new major version (reg1) starts it again.
        Public Function IsActivated(ByVal keysoft As String, ByVal ku As Short, ByVal reg1 As Short, ByVal reg2 As Short) As Short
            Return mTrial.CercaGiorniRimasti(keysoft, ku, reg1, reg2)
        End Function

        ' A permanent activation comes only from the activation server: nothing is granted here,
        ' and the trial keeps the days it has.
        Public Sub ActivateBySoftPermanent(ByVal keysoft As String, ByVal ku As Short)
        End Sub

    End Class

    ' The trial's length in days that a program gives to KeyRegSoft_DTR (001 and 003 give 4).
    Public Enum TypeDTR As Short
        GEOLOGIA_PER = 4
    End Enum

End Namespace

Namespace Global.DormetoLicense

    ' The one setting of the licence and update server's address: URLGS in the program's .config
    ' (appSettings), else the local stand-in server (stubs/LicenseServer) on this machine.
    Public Class DormetoApi
        Public Shared URLGS As String = If(System.Configuration.ConfigurationManager.AppSettings("URLGS"), "http://127.0.0.1:8731")
    End Class

End Namespace
