' Keeps the general job data and an optional photo. The photo is stored only as a byte array, so
' the Serializable class holds no Bitmap field. The Foto property calls the two shared helpers to
' convert between Bitmap and bytes on every set and get.
Imports System.IO

''' <summary>
''' Classe con Dati Generali
''' Descrizione
''' committente
''' Localita
''' Operatore
''' </summary>
<Serializable()> Public Class ClassDatiGenerali
    Public Descrizione As String = ""
    Public Committente As String = ""
    Public Cantiere As String = ""
    Public Localita As String = ""
    Public Operatore As String = ""
    Public Responsabile As String = ""
    Public Zona As String = ""
    Public data As Date = Now
    Public allegaFoto As Boolean = False

    Public Property Foto As Drawing.Bitmap
        Get
            ' Every read decodes a new Bitmap from the stored bytes. It returns Nothing if no
            ' photo was set.
            Return ClassDatiGenerali.ByteArrayToBitmap(_foto)
        End Get
        Set(ByVal value As Drawing.Bitmap)
            ' Each assignment re-encodes the image as JPEG. Assigning Nothing clears the stored
            ' bytes.
            _foto = ClassDatiGenerali.BitmapToByteArray(value, Imaging.ImageFormat.Jpeg)
        End Set
    End Property

    Private _foto As Byte()

    Public Shared Function ByteArrayToBitmap(bte As Byte()) As Drawing.Bitmap
        If bte Is Nothing Then Return Nothing
        If bte.Length = 0 Then
            Return Nothing
        End If
        Dim myBitmap As Drawing.Bitmap
        ' The image is copied into a new Bitmap because both the stream and the decoded Image are
        ' disposed at the end of the Using block.
        Using ms As New MemoryStream(bte), myImage As Image = Image.FromStream(ms)
            myBitmap = New Drawing.Bitmap(myImage)
        End Using

        Return myBitmap

    End Function

    ''' <remarks>Jpeg,Png,</remarks>
    Public Shared Function BitmapToByteArray(bmp As Drawing.Bitmap, iFormat As Imaging.ImageFormat) As Byte()
        If bmp Is Nothing Then Return Nothing
        ' Works on a copy, so the Dispose further down frees only the copy and never the caller's
        ' bitmap.
        bmp = New Drawing.Bitmap(bmp)

        Dim ms As New MemoryStream()
        bmp.Save(ms, iFormat)
        ' GetBuffer returns the stream's whole internal buffer, and its length can exceed the
        ' number of bytes written.
        Dim byteA() As Byte = ms.GetBuffer()

        bmp.Dispose()
        ms.Close()

        Return byteA
    End Function


End Class
