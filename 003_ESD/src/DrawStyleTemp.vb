' TEMPORARY until 014 has it: the style names of Canvas.DrawStyle.
Namespace Global.Dormeto.xDirectCad
    Public Enum DrawStyle
        STYLE_DEFAULT = 0
    End Enum
End Namespace
