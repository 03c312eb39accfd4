#Region "Imports"

Imports RenbeRel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

#End Region

Public NotInheritable Class ClassPub

#Region "Members"

    Public Shared Aggiornamenti As Class_Aggiornamenti
    ''' <summary>
    ''' Built once from the startup folder, with the first "Win" in the product name removed; for a
    ''' product named "WinAbc" the path is "&lt;startup&gt;\Help\Abc.chm".
    ''' </summary>
    Public Shared HelpFile As String = Application.StartupPath & "\Help\" & Application.ProductName.Replace("Win", "") & ".chm"
    Public Shared BarraNavigazione As New ClassBarraNavigazione
    Private Const REGISTER_NAME As String = "Dormeto"
    Private Const ITEM_NAME As String = "Settings"
    Private Const DORMETO_USE_START As String = "DORMETO_USE_START"
    Private Const DORMETO_USE_END As String = "DORMETO_USE_END"
    ''' <summary>
    ''' ErrorHandler adds to this list and it is never cleared here, so it keeps every thread
    ''' exception raised since start-up.
    ''' </summary>
    Public Shared ElencoErrori As New List(Of System.Threading.ThreadExceptionEventArgs)
    Public Shared FileModificato As Boolean = False
    Public Shared LicenseNumber As String = ""

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Every member is Shared, so an instance carries no state of its own.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region

#Region "Visual Basic Registry Functions"

    ''' <summary>
    ''' GetSetting reads the VB per-user settings store and returns an empty string when the key is
    ''' absent, so callers get "" on a first run rather than an error.
    ''' </summary>
    Private Shared Function SessionStart() As String
        SessionStart = GetSetting(REGISTER_NAME, ITEM_NAME, DORMETO_USE_START)
    End Function

    Private Shared Function SessionEnd() As String
        SessionEnd = GetSetting(REGISTER_NAME, ITEM_NAME, DORMETO_USE_END)
    End Function

    ''' <summary>
    ''' Format treats "/" as the current culture's date separator, so the stored text can differ by
    ''' locale, for example "05.03.2024" where the separator is a dot.
    ''' </summary>
    Public Shared Sub RegisterUseEnd()
        SaveSetting(REGISTER_NAME, ITEM_NAME, DORMETO_USE_END, _
                     Format(Now, "dd/MM/yyyy"))
    End Sub

#End Region

#Region "Help Link"

    Public Shared Sub ShowHelp(ByRef Frm As Form)
        Help.ShowHelp(Frm, HelpFile)
    End Sub

#End Region

#Region "Link | Licenza Preventivi"

    Public Shared Sub ShowContattiWeb()
        Process.Start("http://www.vendor.example/?q=chi-siamo")
    End Sub

    Public Shared Sub ShowGeoApp()
        Process.Start("http://geoapp.vendor.example/")
    End Sub

#End Region

#Region "VB6 functions"

    ''' <summary>
    ''' Commas become dots before Val, so Italian-style input parses: "3,5" gives 3.5 where Val
    ''' alone would stop at the comma and give 3. Val reads only the leading number, so "12kg" gives
    ''' 12 and "abc" gives 0. DBNull or a failed cast to String also yields 0.
    ''' </summary>
    Public Shared Function Valr(ByVal value As Object) As Double
        Try
            If value Is DBNull.Value Then
                Return 0
            Else
                Return Val(Replace(CType(value, String), ",", "."))
            End If
        Catch
            Return 0
        End Try

    End Function


#End Region

#Region "Clone"

    ''' <summary>
    ''' Makes a deep copy by a round trip through a memory stream, so every object in the graph must
    ''' be serializable or Serialize throws. The Clone context state lets serialization callbacks
    ''' tell a copy from a save.
    ''' </summary>
    Public Shared Function Clone(ByVal pr As Object) As Object

        Using ms As New MemoryStream()
            Dim formatter As New BinaryFormatter(Nothing, _
                                                 New System.Runtime.Serialization.StreamingContext(Runtime.Serialization.StreamingContextStates.Clone))
            formatter.Serialize(ms, pr)
            ' The stream is rewound because Serialize leaves the position at the end, and
            ' Deserialize would find no data there.
            ms.Seek(0, SeekOrigin.Begin)
            Return formatter.Deserialize(ms)
        End Using


    End Function

#End Region

#Region "Grafica"

#Region "Resize Image"

    ''' <summary>
    ''' The caller's bitmap is replaced through ByRef, and the original is disposed, so no other
    ''' reference to it may still be used. The destination is the same size as the clip, so pixels
    ''' are copied at 1:1. Where the clip reaches past the source, the white fill shows through.
    ''' </summary>
    Public Shared Sub ImgClip(ByRef bmpSource As Bitmap, ByVal clip As Rectangle)

        Dim bmpDest As New Bitmap(clip.Width, clip.Height, bmpSource.PixelFormat)
        Dim grSource As Graphics = Graphics.FromImage(bmpDest)
        grSource.Clear(Color.White)

        grSource.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        grSource.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        grSource.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        grSource.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        grSource.DrawImage(bmpSource, New Rectangle(0, 0, clip.Width, clip.Height), clip, GraphicsUnit.Pixel)

        grSource.Dispose()
        bmpDest.SetResolution(bmpSource.HorizontalResolution, bmpSource.VerticalResolution)

        bmpSource.Dispose()
        ' A clone is kept so that bmpDest can be disposed while the caller keeps a valid bitmap.
        bmpSource = CType(bmpDest.Clone, Bitmap)
        bmpDest.Dispose()
    End Sub

#End Region

    ''' <summary>
    ''' Restituisce un immagine con lo zoon
    ''' </summary>
    Public Shared Function ZoomImage(ByVal img As Image, ByVal ZoomValue As Integer) As Image

        Dim W As Integer = CInt((img.Width * ZoomValue) / 100)
        Dim H As Integer = CInt((img.Height * ZoomValue) / 100)
        Dim bmpReturnValue As Bitmap = New Bitmap(img, W, H)
        Dim grContainer As Graphics = Graphics.FromImage(bmpReturnValue)
        grContainer.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Dim imgResult As Image = CType(bmpReturnValue.Clone, Image)
        grContainer.Dispose()
        bmpReturnValue.Dispose()
        Return imgResult

    End Function

#End Region

#Region "Spash"

    ''' <summary>
    ''' Aggiornamenti must be assigned first, because its ProductID is read below. An empty argument
    ''' falls back to Application.ProductName.
    ''' </summary>
    Public Shared Sub showSplash(Optional ByVal Application_ProductName As String = "")

        Dim sTitre As String

        My.Forms.FormSplsh.ShowInTaskbar = False
        My.Forms.FormSplsh.TopMost = True
        My.Forms.FormSplsh.StartPosition = FormStartPosition.CenterScreen

        sTitre = ""

        sTitre &= "" & Application.ProductName & vbCrLf & "Ver. " & Application.ProductVersion & vbCrLf

        My.Forms.FormSplsh.LabelInfoGen.Text = sTitre

        Select Case Application_ProductName.Length
            Case Is > 0
                My.Forms.FormSplsh.LabelProductName.Text = Application_ProductName
            Case Else
                My.Forms.FormSplsh.LabelProductName.Text = Application.ProductName
        End Select

        My.Forms.FormSplsh.LabelCodeArt.Text = "Codice: " & Aggiornamenti.ProductID & " - Ver. " &
                                               Application.ProductVersion

        My.Forms.FormSplsh.LabelVMaior.Text = Application.ProductVersion.Substring(0, 4)


        My.Forms.FormSplsh.Show()

    End Sub

#End Region

#Region "Comprimi"

    ''' <summary>
    ''' Replaces the file's contents in place with their gzip form. A missing file returns Nothing,
    ''' which converts to False, and any read or write failure also returns False.
    ''' </summary>
    Public Shared Function CompressFile(ByRef file As String) As Boolean
        If Not IO.File.Exists(file) Then Return Nothing
        Try
            Dim finfo As String = Path.GetFileName(file)
            Dim toCmp As Byte() = IO.File.ReadAllBytes(file)
            toCmp = ConvertToByteArray(toCmp)
            IO.File.WriteAllBytes(file, toCmp)
            Return True
        Catch

        End Try
        Return False
    End Function

    Public Shared Function ConvertToByteArray(ByVal source As Byte()) As Byte()
        Dim dest As New MemoryStream()
        Dim MSbyteArray As Byte()

        ' leaveOpen is True so that dest can still be read after disposing the gzip stream. That
        ' disposal is what flushes the final compressed block and the gzip footer into dest.
        Dim gZipStream As New Compression.GZipStream(dest, Compression.CompressionMode.Compress, True)
        gZipStream.Write(source, 0, source.Length)
        gZipStream.Dispose()

        dest.Position = 0

        MSbyteArray = New [Byte](dest.Length) {}
        dest.Read(MSbyteArray, 0, MSbyteArray.Length)
        dest.Dispose()
        Return MSbyteArray
    End Function


    ''' <summary>
    ''' The whole file is held in memory. The expected output size comes from four bytes near the
    ''' end of the file and sets the buffer size. The read loop repeats because one Read may return
    ''' fewer bytes than asked for. Any failure returns False and leaves destFileName unwritten.
    ''' </summary>
    Public Shared Function DecompressFile(ByRef inputFileName As String, ByRef destFileName As String) As Boolean
        Try
            Dim source As New MemoryStream(File.ReadAllBytes(inputFileName))
            Dim gZipStream As New Compression.GZipStream(source, Compression.CompressionMode.Decompress)
            Dim l(3) As Byte

            source.Position = source.Length - 5
            source.Read(l, 0, 4)

            Dim i2 As Integer = BitConverter.ToInt32(l, 0)

            ' The position must go back to the start before decompressing, because the size read
            ' above moved it near the end.
            source.Position = 0

            Dim buffer2(i2 - 1) As Byte

            Dim letti As Integer = 0
            Do While letti < i2
                Dim n As Integer = gZipStream.Read(buffer2, letti, i2 - letti)
                If n <= 0 Then Exit Do
                letti += n
            Loop
            gZipStream.Dispose()
            source.Dispose()

            File.WriteAllBytes(destFileName, buffer2)
            Return True
        Catch

        End Try

        Return False

    End Function

#End Region

#Region "Debug Listener"

    ''' <summary>
    ''' Aggiornamenti must be set, since its ProductID names the log folder under the user's
    ''' Documents. CreateText overwrites any existing log, and each call adds one more listener to
    ''' the shared Trace collection.
    ''' </summary>
    Public Shared Sub CreateTraceListener()

        Dim fullPath As String
        fullPath = Environment.GetFolderPath((Environment.SpecialFolder.Personal)) _
                             & "\Dormeto\Logs\" & Aggiornamenti.ProductID.ToString
        Dim fileName = fullPath & "\" & Application.ProductName & ".log"

        Dim textListener As System.Diagnostics.TextWriterTraceListener

        ' Check for existence of the Log folder.
        If Not IO.Directory.Exists(fullPath) Then
            'Create the entire directory with a single command. 
            IO.Directory.CreateDirectory(fullPath)
        End If

        textListener = _
                    New System.Diagnostics.TextWriterTraceListener _
                    (System.IO.File.CreateText(fileName))

        ' Add the listener to the collection of trace listeners. 
        System.Diagnostics.Trace.Listeners.Add(textListener)
    End Sub
#End Region

#Region "BITMAP"

    ''' <summary>
    ''' The bitmap passed in is disposed after serializing, so the caller must not use it
    ''' afterwards. GetBuffer returns the stream's internal array.
    ''' </summary>
    Public Shared Function BitmapToByte(ByVal bmp As Bitmap) As Byte()

        If (bmp Is Nothing) Then Return Nothing

        Dim ms As New MemoryStream

        Dim B As New BinaryFormatter

        B.Serialize(ms, bmp)

        Dim bmpBytes As Byte() = ms.GetBuffer

        bmp.Dispose()

        ms.Close()

        Return bmpBytes

    End Function

    ''' <summary>
    ''' A Nothing input returns Nothing. The bytes must hold a serialized Bitmap graph, as produced
    ''' by BitmapToByte.
    ''' </summary>
    Public Shared Function ByteToBitmap(ByVal bmpBytes As Byte()) As Bitmap

        If (bmpBytes Is Nothing) Then Return Nothing

        Dim B As New BinaryFormatter
        Dim ms As New MemoryStream(bmpBytes)


        Dim bmp As Bitmap = B.Deserialize(ms)

        Return bmp

    End Function

#End Region

#Region "Error Handler"

    ''' <summary>
    ''' Records the exception for later handling rather than showing it, and clears the wait cursor
    ''' so the UI is not left showing busy after a failure.
    ''' </summary>
    Public Shared Sub ErrorHandler(sender As Object, e As Threading.ThreadExceptionEventArgs)
        ElencoErrori.Add(e)
        Application.UseWaitCursor = False
    End Sub

    ''' <summary>
    ''' The sender is the registered licence e-mail. Passing an empty attachment name means SenEmail
    ''' sends no file.
    ''' </summary>
    Public Shared Function MandaErroreDormeTo(ByVal e As Threading.ThreadExceptionEventArgs) As Boolean

        Dim FromMail As String = ClassRegistrazione.LicenzaGPA_WP.Email
        Dim ToMail As String
        Dim Subject As String
        Dim Body As String
        Dim FileName As String

        FileName = ""
        Body = e.Exception.Message & vbCrLf & e.Exception.StackTrace & vbCrLf & FileName
        ToMail = "support@vendor.example"
        Subject = "Bug segnalazione: " & Application.ProductName & " Ver." & Application.ProductVersion
        Return SenEmail(FromMail, ToMail, Subject, Body, "")

    End Function

    ''' <summary>
    ''' Any exception, from a bad address to a refused login or the 60-second timeout, becomes a
    ''' False result. Finally disposes the message and client on both paths. Port 587 with EnableSsl
    ''' uses an upgrade to TLS on a plain connection.
    ''' </summary>
    Public Shared Function SenEmail(ByVal mailFrom As String, ByVal mailTo As String, ByVal mailSubject As String,
                                    ByVal mailBody As String, ByVal FileName As String) As Boolean
        Dim client As Net.Mail.SmtpClient = Nothing
        Dim msg As Net.Mail.MailMessage = Nothing
        Try
            client = New Net.Mail.SmtpClient

            client.Credentials = New System.Net.NetworkCredential(My.Settings.SmtpUser,
                                                                  My.Settings.SmtpPassword)
            client.Port = 587
            client.Host = "mail.vendor.example"
            client.EnableSsl = True
            client.Timeout = 60000

            msg = New Net.Mail.MailMessage

            msg.From = New Net.Mail.MailAddress(mailFrom)

            msg.To.Add(mailTo)
            ' Every message also goes to a second fixed recipient, in addition to mailTo.
            msg.To.Add("bugs@vendor.example")
            msg.Subject = mailSubject

            msg.Body = mailBody

            ' FileName must not be Nothing, because .Length is read directly; an empty string
            ' skips the attachment.
            If FileName.Length > 0 Then
                msg.Attachments.Add(New System.Net.Mail.Attachment(FileName))
            End If
            client.Send(msg)

            Return True

        Catch
            Return False
        Finally
            If msg IsNot Nothing Then msg.Dispose()
            If client IsNot Nothing Then client.Dispose()
        End Try
    End Function


#End Region

End Class
