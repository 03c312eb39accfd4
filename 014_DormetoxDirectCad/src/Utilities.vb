''' <summary>
''' Computes the image print scale as screen DPI over printer DPI, times the user print scale; for
''' example, 96 / 600 * 1 gives 0.16.
''' </summary>
Module Utilities
    Public Function ImagePrintScaleFactor(CAD As DormeToCad.DirectCAD, Gr As Graphics) As Single
        Return CAD.ScreenDpiX() / Gr.DpiX * CAD.PrinterScaleUser
    End Function
End Module
