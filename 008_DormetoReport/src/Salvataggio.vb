''' <summary>
''' Stato del documento aperto nell'editor: nome del file e modifiche non salvate.
''' </summary>
Friend Structure Salvataggio
    Public FileName As String
    Public Modificato As Boolean
End Structure
