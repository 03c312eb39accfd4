''' <summary>
''' Elenco unico dei segnalibri del report, da cui si stampano l'indice e l'albero dei
''' segnalibri. Le voci si leggono da 1 a CountElenco.
''' </summary>
Public Class ClassIndice

    ''' <summary>
    ''' One bookmark: its title, page, nesting level and the ID of the document field it points to.
    ''' </summary>
    Private Class Voce
        Public Titolo As String
        Public Pagina As Integer
        Public Indent As Integer
        Public FieldID As Integer
    End Class

    ''' <summary>
    ''' One list shared by the whole program, so the form that fills it and FormSegnalibri see the
    ''' same entries.
    ''' </summary>
    Private Shared _instance As ClassIndice
    Private ReadOnly Elenco As New List(Of Voce)

    Public Shared Function getInstance() As ClassIndice
        If _instance Is Nothing Then _instance = New ClassIndice
        Return _instance
    End Function

    Public Sub Add(ByVal Titolo As String, ByVal Pagina As Integer, ByVal Indent As Integer, ByVal FieldID As Integer)
        ' Entries keep the order they are added in; duplicates are kept too.
        Elenco.Add(New Voce With {.Titolo = Titolo, .Pagina = Pagina, .Indent = Indent, .FieldID = FieldID})
    End Sub

    Public Sub ClearAll()
        Elenco.Clear()
    End Sub

    Public Function CountElenco() As Integer
        Return Elenco.Count
    End Function

    Public Function GetTitolo(ByVal i As Integer) As String
        ' Getters are 1-based: i = 1 reads the first entry. Zero or a value above CountElenco
        ' throws ArgumentOutOfRangeException.
        Return Elenco(i - 1).Titolo
    End Function

    Public Function GetPagina(ByVal i As Integer) As Integer
        Return Elenco(i - 1).Pagina
    End Function

    Public Function GetIndent(ByVal i As Integer) As Integer
        Return Elenco(i - 1).Indent
    End Function

    Public Function GetFieldID(ByVal i As Integer) As Integer
        Return Elenco(i - 1).FieldID
    End Function

End Class
