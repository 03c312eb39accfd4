' The texts of the program's translation catalogue (ClassGAPLanguage, the catalogue's forms and
' the update windows) are not in the project: each text gives back its own name.

''' <summary>
''' Names the program shares between its parts: the registry keys of the executable, the project
''' file extension and the number format of the coordinates.
''' </summary>
Public Module globalModule
    ''' <summary>
    ''' The {0} is a placeholder, to be filled with String.Format.
    ''' </summary>
    Public Const KeyParameterValueNeededText As String = "KeyParameterValueNeededText {0}"
    ''' <summary>
    ''' Each of these constants has its own name as its value, so the name is the text shown.
    ''' </summary>
    Public Const UpdateVersionActionText As String = "UpdateVersionActionText"

    Public Const KeyRegKeyAssmbly As String = "Assembly"
    Public Const KeyRegKeyAssmblyNumber As String = "Path"
    Public Const KeyRegKeyAssmblyName As String = "Name"

    ''' <summary>
    ''' The extension includes its leading dot, ready to be appended to a file name.
    ''' </summary>
    Public Const ClassProgetto_Esd_file_extension As String = ".esd"
    ''' <summary>
    ''' A custom numeric format with two fixed decimals: 3.14159 formats as "3.14" and 2 as "2.00".
    ''' </summary>
    Public Const DecimalFormatString As String = "0.00"
End Module

''' <summary>
''' The catalogue's texts are reached as ClassGAPLanguage.TXT_...; like the rest, each value repeats
''' its name.
''' </summary>
Public Class ClassGAPLanguage
    Public Const TXT_ActivationStatus As String = "TXT_ActivationStatus"
    Public Const TXT_LicenceOKTrial As String = "TXT_LicenceOKTrial"
    Public Const TXT_LicenceOKTrial1 As String = "TXT_LicenceOKTrial1"
    Public Const TXT_LicenceOKTrial_DayUse As String = "TXT_LicenceOKTrial_DayUse"
    Public Const TXT_LicenceStatus As String = "TXT_LicenceStatus"
    Public Const TXT_VersionFull_Licence As String = "TXT_VersionFull_Licence"
    Public Const TXT_VersionFull_Licence1 As String = "TXT_VersionFull_Licence1"
    Public Const TXT_VersionTrial_Licence As String = "TXT_VersionTrial_Licence"
    Public Const TXT_VersionTrial_Licence1 As String = "TXT_VersionTrial_Licence1"
End Class

Partial Public Class Traduzione
    Partial Public Class ClassTranslate
        ''' <summary>
        ''' These classes are nested inside Traduzione.ClassTranslate, so they are reached through
        ''' that full path, one class for each window.
        ''' </summary>
        Public Class Gestionale_SetupBase
            Public Const Gestionale_SetupBase_XRibbonPage1_Group72_btnEsci_Text As String = "Gestionale_SetupBase_XRibbonPage1_Group72_btnEsci_Text"
            Public Const Gestionale_SetupBase_XRibbonPage1_Group77_btnDataVersioneCorrente_Text As String = "Gestionale_SetupBase_XRibbonPage1_Group77_btnDataVersioneCorrente_Text"
            Public Const Gestionale_SetupBase_XRibbonPage1_Group77_btnVersioneCorrente_Text As String = "Gestionale_SetupBase_XRibbonPage1_Group77_btnVersioneCorrente_Text"
        End Class
        Public Class Aggiornamento_Software_Setting1
            Public Const Aggiornamento_Software_Setting1_Lbl_Dettagli_Versione_Installata_Text As String = "Aggiornamento_Software_Setting1_Lbl_Dettagli_Versione_Installata_Text"
            Public Const MSG_Aggiornamento_Software_Update_version As String = "MSG_Aggiornamento_Software_Update_version"
            Public Const MSG_Aggiornamento_Software_version As String = "MSG_Aggiornamento_Software_version"
        End Class
    End Class
End Class

''' <summary>
''' Each class below holds the one text of the window or command it is named after.
''' </summary>
Public Class Aggiornamenti_Inizia
    Public Const TextAggiorna_lanciato_dal_processo As String = "TextAggiorna_lanciato_dal_processo"
End Class

Public Class Compila_Letter_Paragraph
    Public Const Letter_ParagraphText_Sel_Menu_Click As String = "Letter_ParagraphText_Sel_Menu_Click"
End Class

Public Class Compila_Paragraph
    Public Const ParagraphText_Sel_Menu_Click As String = "ParagraphText_Sel_Menu_Click"
End Class

Public Class Compila_letter_MostraEditor
    Public Const Letter_MostraEditorText_Sel_Menu_Click As String = "Letter_MostraEditorText_Sel_Menu_Click"
End Class
