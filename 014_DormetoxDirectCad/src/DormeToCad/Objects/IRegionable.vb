' Declares an internal contract for a drawing object to return its shape as a
' System.Drawing.Region.
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Namespace DormeToCad.Objects
Friend Interface IRegionable
    Function GetRegion() As System.Drawing.Region
End Interface
End Namespace
