''' <summary>
''' Declares a status bar type with no members or behavior of its own.
''' </summary>
Public Class DCStatusBar

End Class
