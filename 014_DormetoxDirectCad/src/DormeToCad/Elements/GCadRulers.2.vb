Namespace DormeToCad.Elements

    Partial Public Class GCadRulers

        ''' <summary>
        ''' A copy of the rulers bound to the same CAD.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Return MemberwiseClone()
        End Function

    End Class

End Namespace
