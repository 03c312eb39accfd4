#Region "Imports"

Imports System.Resources
Imports System.Reflection

#End Region


''' <summary>
''' Helper for controlling Multilanguaje-String-Behaviour
''' </summary>
Module MLString

#Region "Refactor"

    ''' <summary>Gets a string from the String-Table</summary>
    ''' <param name="id">The string's ID.</param>
    ''' <param name="key">Not used.</param>
    ''' <remarks>To avoid name changes coming up with the ml-Compatibility issue, 
    ''' the 'ml_resource' is duplicated to 'ml_string'.</remarks>
    Public Function ml_string(ByVal id As Integer, Optional ByVal key As String = "") As String
        ' The key is ignored, so two calls with the same id always return the same text.
        Return ml_resource(id)
    End Function

    ''' <summary>Gets a string from the String-Table</summary>
    ''' <param name="id">The string's ID.</param>
    Public Function ml_resource(ByVal id As Integer) As String
        ' The resource name is the prefix followed by the id, e.g. id 8 gives
        ' "MultiLanguage.String8". The table's texts are not in the project: a missing entry gives
        ' back the id as text. The lookup follows the thread's CurrentUICulture.
        Return If(_resourceManager.GetString("MultiLanguage.String" & id.ToString), id.ToString)
    End Function

#End Region

#Region "Main Code"

    Private _resourceBaseName As String = "MultiLanguage.String"

    Private _resourceManager As System.Resources.ResourceManager

    Public _cultureNames() As String = {"", "", "", ""}

    Sub New()

        ' The field is always non-empty here, so the base name is always
        ' "MultiLanguage.Stringart".
        If _resourceBaseName.Length > 0 Then
            _resourceManager = New ResourceManager(_resourceBaseName & "art", Assembly.GetExecutingAssembly)
        Else
            _resourceManager = New ResourceManager("MultiLanguage.String.WP_Fix.String", Assembly.GetExecutingAssembly)
        End If

    End Sub

    ''' <summary>
    ''' Using a certain culture / language in the application.
    ''' Use this if you want to use a specific language manually.
    ''' </summary>
    ''' <param name="culture">The culture to use for the user interface.</param>
    Public Sub ml_UseCulture(ByVal culture As System.Globalization.CultureInfo)
        ' This only affects the calling thread. Texts that are already displayed change only when
        ' they are read again, for example through ml_UpdateControls.
        System.Threading.Thread.CurrentThread.CurrentUICulture = culture
    End Sub
#End Region

End Module
