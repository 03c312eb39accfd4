Imports System.IO
Imports System.IO.Compression

Namespace DeCompression

    ''' <summary>
    ''' Extracts a zip archive: args(0) is the archive, args(1) the folder that receives its files
    ''' and folders, overwriting what is there.
    ''' </summary>
    Public Class UnZipClass

        Public Sub UnZip(ByVal args As String())
            Using archivio As ZipArchive = ZipFile.OpenRead(args(0))
                For Each voce As ZipArchiveEntry In archivio.Entries
                    Dim destinazione As String = Path.Combine(args(1), voce.FullName.Replace("\", "/"))
                    If voce.FullName.EndsWith("/") Or voce.FullName.EndsWith("\") Then
                        Directory.CreateDirectory(destinazione)
                    Else
                        Directory.CreateDirectory(Path.GetDirectoryName(destinazione))
                        voce.ExtractToFile(destinazione, True)
                    End If
                Next
            End Using
        End Sub

    End Class

End Namespace
