''' <summary>
''' Defines Box3D, a 3D bounding box given by its minimum and maximum X, Y and Z.
''' </summary>
Module Mod3D
    Public Structure Box3D
        Public xmin As Double
        Public ymin As Double
        Public zmin As Double
        Public xmax As Double
        Public ymax As Double
        Public zmax As Double
    End Structure
End Module
