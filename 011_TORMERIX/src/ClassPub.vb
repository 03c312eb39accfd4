' Shared helpers for a Windows Forms desktop app: conversion of number strings, deep copy and
' bitmap byte conversion via BinaryFormatter, bitmap crop and zoom, file compression with GZip,
' the splash screen, trace logging, error collection and error mail. All state is held in shared
' fields, so every form reaches the same values. Aggiornamenti must be assigned before showSplash
' or CreateTraceListener is called, because both read its ProductID. The help path is fixed once,
' when the class is first used. CompressFile and DecompressFile are paired: the second relies on
' the byte layout that the first writes.
Imports System.Threading
Imports System.Windows.Forms
Imports System.IO
Imports System.IO.Compression
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

Public NotInheritable Class ClassPub


#Region "Dichiarazione Variabili"
    Public Shared Aggiornamenti As Class_Aggiornamenti
    ''' <summary>
    ''' The path is the startup folder plus the product name with its spaces removed, with the
    ''' extension .chm added.
    ''' </summary>
    Public Shared HelpFile As String = Application.StartupPath & "\" & Application.ProductName.Replace(" ", "") & ".chm"
    Public Shared BarraNavigazione As New ClassBarraNavigazione
    Private Const RegAppName As String = "Dormeto"
    Private Const RegSection As String = "Settings"
    Private Const RegKeyUseStart As String = "DORMETO_USE_START"
    Private Const RegKeyUseEnd As String = "DORMETO_USE_END"
    ''' <summary>
    ''' Filled by ErrorHandler. Each entry keeps the whole event args, so its Exception stays
    ''' available later, for example to pass to MandaErroreDormeTo.
    ''' </summary>
    Public Shared ElencoErrori As New List(Of ThreadExceptionEventArgs)
    Public Shared FileModificato As Boolean = False
    Public Shared LicenseNumber As String = ""
#End Region
#Region "Funzioni e Sub"

    Public Shared Sub RegisterUseEnd()
        ' SaveSetting writes under the VB registry area for this app and section. The value is
        ' today's date in the short date format of the current culture.
        SaveSetting(RegAppName, RegSection, RegKeyUseEnd, CStr(Format(Now, "Short Date")))
    End Sub

    Private Shared Function GetUseStart() As String
        ' If the key has never been written, GetSetting returns the empty default.
        Return GetSetting(RegAppName, RegSection, RegKeyUseStart, "")
    End Function
    Private Shared Function GetUseEnd() As String
        Return GetSetting(RegAppName, RegSection, RegKeyUseEnd, "")
    End Function
    Public Shared Sub ShowHelp(ByRef Frm As Form)
        Dim HelpString As String
        HelpString = HelpFile
        Help.ShowHelp(Frm, HelpString)
    End Sub

    Public Shared Sub ShowContattiWeb()
        Process.Start("https://forum.softwarehouse.example/")
    End Sub
    Public Shared Sub ShowGeoApp()
        Process.Start("https://app.softwarehouse.example/it")
    End Sub

    ''' <summary>
    ''' Turns a comma decimal separator into a period before calling Val. This works because Val
    ''' reads only a period as the decimal point and stops at the first character it cannot parse.
    ''' For example, "12,5" gives 12.5, "3.2kg" gives 3.2 and "abc" gives 0. Any exception also
    ''' yields 0.
    ''' </summary>
    Public Shared Function Valr(ByVal value As String) As Double
        Try
            If value Is DBNull.Value Then
                Valr = 0
                Exit Function
            End If

            Valr = Val(Replace(value, ",", "."))
        Catch ex As Exception
            Valr = 0
        End Try
    End Function
    ''' <summary>
    ''' Deep copy: the object graph is written to memory and read back. The Clone streaming context
    ''' tells serialization callbacks that a copy is being made. Every type in the graph must be
    ''' serializable, otherwise Serialize throws.
    ''' </summary>
    Public Shared Function Clone(pr As Object) As Object
        Using stream As New MemoryStream()
            Dim serializer As New BinaryFormatter(Nothing, New StreamingContext(StreamingContextStates.Clone))
            serializer.Serialize(stream, pr)
            stream.Seek(0, SeekOrigin.Begin)
            Clone = serializer.Deserialize(stream)
        End Using
    End Function
    ''' <summary>
    ''' Crops the caller's bitmap to the clip rectangle and replaces it in place, because bmpSource
    ''' is passed ByRef. The original bitmap is disposed, so the caller must not keep other
    ''' references to it. Parts of the clip that lie outside the source stay white because of the
    ''' Clear call.
    ''' </summary>
    Public Shared Sub ImgClip(ByRef bmpSource As Bitmap, clip As Rectangle)
        Dim g As Graphics
        Dim ZoomImage As Bitmap

        ZoomImage = New Bitmap(clip.Width, clip.Height, bmpSource.PixelFormat)
        ZoomImage.SetResolution(bmpSource.HorizontalResolution, bmpSource.VerticalResolution)
        g = Graphics.FromImage(ZoomImage)
        g.Clear(Color.White)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.SmoothingMode = SmoothingMode.HighQuality
        g.PixelOffsetMode = PixelOffsetMode.HighQuality
        g.CompositingQuality = CompositingQuality.HighQuality
        g.DrawImage(bmpSource, New Rectangle(0, 0, clip.Width, clip.Height), clip, GraphicsUnit.Pixel)
        g.Dispose()
        bmpSource.Dispose()

        ' A clone is stored before ZoomImage is disposed, so the bitmap given back to the caller
        ' stays valid.
        bmpSource = CType(ZoomImage.Clone, Bitmap)
        ZoomImage.Dispose()
    End Sub

    ''' <summary>
    ''' ZoomValue is a percentage. The division gives a Double, which is rounded when it is assigned
    ''' to an Integer. For example, width 150 at zoom 33 gives 49.5, which rounds to even, so the
    ''' result is 50. The Bitmap constructor does the scaling itself.
    ''' </summary>
    Public Shared Function ZoomImage(ByVal img As Image, ByVal ZoomValue As Integer) As Image
        Dim g As Graphics
        Dim bmp As Bitmap
        Dim newWidth As Integer = 0
        Dim newHeight As Integer = 0
        newWidth = img.Width * ZoomValue / 100
        newHeight = img.Height * ZoomValue / 100

        bmp = New Bitmap(img, newWidth, newHeight)
        g = Graphics.FromImage(bmp)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        ZoomImage = CType(bmp.Clone, Bitmap)
        g.Dispose()
        bmp.Dispose()
    End Function



    Public Shared Sub showSplash(Optional ByVal Application_ProductName As String = "")
        Dim prname As String
        Dim condition As Boolean
        My.Forms.FormSplsh.ShowInTaskbar = False
        My.Forms.FormSplsh.TopMost = True
        My.Forms.FormSplsh.StartPosition = FormStartPosition.CenterScreen
        prname = "Geonizer"
        prname = prname & " " & Application.ProductName & " " & Application.ProductVersion & " © "
        My.Forms.FormSplsh.CompanyLabel.Text = prname
        condition = Application_ProductName.Length > 0
        If condition Then
            My.Forms.FormSplsh.ProductNameLabel.Text = Application_ProductName
        Else
            My.Forms.FormSplsh.ProductNameLabel.Text = Application.ProductName
        End If
        My.Forms.FormSplsh.DescriptionLabel.Text = "Serial: " & Aggiornamenti.ProductID & " Versione: " & Application.ProductVersion
        My.Forms.FormSplsh.VersionLabel.Text = Application.ProductVersion.Substring(0, 4)
        My.Forms.FormSplsh.Show()
    End Sub


    ''' <summary>
    ''' Replaces the file's content with its GZip-compressed form, in the same file. It returns
    ''' False if the file does not exist or if any step throws.
    ''' </summary>
    Public Shared Function CompressFile(ByRef file As String) As Boolean
        Dim fname As String
        If Not System.IO.File.Exists(file) Then
            Return False
        End If
        Try

            fname = IO.Path.GetFileName(file)

            Dim buffer As Byte() = System.IO.File.ReadAllBytes(file)
            Dim compressedbuffer As Byte() = ConvertToByteArray(buffer)

            System.IO.File.WriteAllBytes(file, compressedbuffer)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The GZip stream must be disposed before the memory stream is read, because disposing flushes
    ''' the final block and the trailer. The leaveOpen argument True keeps the memory stream usable
    ''' after that. ReDim makes an array of Length plus one elements, so the output ends with one
    ''' extra zero byte.
    ''' </summary>
    Public Shared Function ConvertToByteArray(source As Byte()) As Byte()

        Dim result As Byte()
        Dim mstream As System.IO.MemoryStream
        Dim gstream As System.IO.Compression.GZipStream

        mstream = New System.IO.MemoryStream()
        gstream = New System.IO.Compression.GZipStream(mstream, CompressionMode.Compress, True)
        'compressione dei dati
        gstream.Write(source, 0, source.Length)
        gstream.Dispose()

        mstream.Position = 0
        ReDim result(mstream.Length)
        mstream.Read(result, 0, result.Length)
        mstream.Dispose()

        Return result
    End Function
    ''' <summary>
    ''' Reads the uncompressed size from the GZip trailer, where the last four bytes hold it as a
    ''' little-endian integer. Because CompressFile leaves one trailing zero byte, those four bytes
    ''' begin five bytes from the end. The position is reset to 0 before decompression starts.
    ''' </summary>
    Public Shared Function DecompressFile(ByRef inputFileName As String, ByRef destFileName As String) As Boolean
        Dim sizeinbits(3) As Byte
        Dim sizedecompressed As Integer
        Dim buff As Byte()
        Dim mstream As System.IO.MemoryStream
        Dim gstream As System.IO.Compression.GZipStream
        Try

            mstream = New System.IO.MemoryStream(System.IO.File.ReadAllBytes(inputFileName))
            gstream = New System.IO.Compression.GZipStream(mstream, CompressionMode.Decompress)

            mstream.Position = (mstream.Length - 5)
            mstream.Read(sizeinbits, 0, 4)
            sizedecompressed = BitConverter.ToInt32(sizeinbits, 0)

            mstream.Position = 0
            ReDim buff(sizedecompressed - 1)
            Dim letti As Integer = 0
            Dim n As Integer
            ' Read may return fewer bytes than asked for, so the loop continues until the buffer
            ' is full or the stream reports no more data.
            Do
                n = gstream.Read(buff, letti, sizedecompressed - letti)
                letti += n
            Loop While n > 0 AndAlso letti < sizedecompressed
            gstream.Dispose()
            mstream.Dispose()
            System.IO.File.WriteAllBytes(destFileName, buff)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Makes a per-product-ID folder under My Documents and sends Trace output to a log named after
    ''' the product. CreateText overwrites any earlier log. Each call adds one more listener.
    ''' </summary>
    Public Shared Sub CreateTraceListener()
        Dim path As String
        If Not System.IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\DormeTo" & "\" & Aggiornamenti.ProductID.ToString) Then
            Dim di As IO.DirectoryInfo = IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\DormeTo" & "\" & Aggiornamenti.ProductID.ToString)
        End If
        path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\DormeTo" & "\" & Aggiornamenti.ProductID.ToString & "\" & Application.ProductName & ".log"
        Dim Logger As New TextWriterTraceListener(System.IO.File.CreateText(path))
        System.Diagnostics.Trace.Listeners.Add(Logger)
    End Sub

    ''' <summary>
    ''' Disposes the bitmap it is given. GetBuffer returns the stream's whole internal array, which
    ''' can be longer than the serialized data. ByteToBitmap still works, because deserialization
    ''' stops at the end of the object graph.
    ''' </summary>
    Public Shared Function BitmapToByte(bmp As Bitmap) As Byte()
        If (bmp Is Nothing) Then
            Return Nothing
        End If
        Dim Bytes As Byte()
        Dim stream As IO.MemoryStream = Nothing
        Dim serializer As BinaryFormatter = Nothing

        stream = New IO.MemoryStream()
        serializer = New BinaryFormatter()
        serializer.Serialize(stream, bmp)

        Bytes = stream.GetBuffer()
        bmp.Dispose()
        stream.Close()
        Return Bytes
    End Function

    'Funzione per convertire un array di Byte in un oggetto Image
    Public Shared Function ByteToBitmap(bmpBytes As Byte()) As Bitmap
        If (bmpBytes Is Nothing) Then Return Nothing
        Dim b As Bitmap
        Dim serializer As New BinaryFormatter()
        ' The binder lets only the Bitmap type be bound. Any other type name in the stream throws
        ' a SerializationException.
        serializer.Binder = New BitmapBinder()
        Dim stream As IO.Stream

        stream = New IO.MemoryStream(bmpBytes)
        b = serializer.Deserialize(stream)
        Return b
    End Function

    Private NotInheritable Class BitmapBinder
        Inherits SerializationBinder

        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            If typeName = GetType(Bitmap).FullName Then Return GetType(Bitmap)
            Throw New SerializationException("Tipo non consentito: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Meant to be used as a thread exception handler. It keeps the error for later and clears the
    ''' wait cursor, so the UI does not stay busy after a failure.
    ''' </summary>
    Public Shared Sub ErrorHandler(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
        ElencoErrori.Add(e)
        Application.UseWaitCursor = False
    End Sub


    ''' <summary>
    ''' Sends nothing and returns False unless the license is activated. The license email becomes
    ''' the sender, and the message body is the exception message followed by its stack trace.
    ''' </summary>
    Public Shared Function MandaErroreDormeTo(ByVal e As System.Threading.ThreadExceptionEventArgs) As Boolean

        Dim tracestring As String
        Dim msgString As String
        Dim mitt As String
        Dim oggetto As String
        Dim destinatario As String

        If Not ClassRegistrazione.LicenzaGPA_WP.Activated Then Return False

        mitt = ClassRegistrazione.LicenzaGPA_WP.Email
        destinatario = "support@softwarehouse.example"
        oggetto = "Errore " & Application.ProductName & " versione " & Application.ProductVersion
        tracestring = ""
        msgString = e.Exception.Message & vbCrLf & e.Exception.StackTrace & vbCrLf & tracestring
        MandaErroreDormeTo = SenEmail(mitt, destinatario, oggetto, msgString, "")
    End Function

    ''' <summary>
    ''' Sends through a fixed SMTP host on port 587 with SSL and a 60-second timeout. The fixed
    ''' support address is always added as a second recipient. A file is attached only when FileName
    ''' is not empty. Any failure returns False, and the Finally block disposes the message and the
    ''' client in every case.
    ''' </summary>
    Public Shared Function SenEmail(ByVal mailFrom As String, ByVal mailTo As String, ByVal mailSubject As String, ByVal mailBody As String, ByVal FileName As String) As Boolean
        Dim MySmtpClient As System.Net.Mail.SmtpClient = Nothing
        Dim MyMailMessage As System.Net.Mail.MailMessage = Nothing
        Dim hh As Boolean

        Try

            MySmtpClient = New System.Net.Mail.SmtpClient()
            MyMailMessage = New System.Net.Mail.MailMessage()
            MySmtpClient.Credentials = New System.Net.NetworkCredential("<SMTP_USER>", "<SMTP_PASSWORD>")
            MySmtpClient.Port = 587
            MySmtpClient.Host = "smtp.softwarehouse.example"
            MySmtpClient.EnableSsl = True
            MySmtpClient.Timeout = 60000

            MyMailMessage = New System.Net.Mail.MailMessage()

            '//Set who the message is to be sent from
            MyMailMessage.From = New System.Net.Mail.MailAddress(mailFrom)
            '//Set the recipient address of the message
            MyMailMessage.To.Add(mailTo)

            '//Add another recipient address
            MyMailMessage.To.Add("support@softwarehouse.example")

            MyMailMessage.Subject = mailSubject
            MyMailMessage.Body = mailBody

            '//Check if the FileName variable has been set.
            '//If the FileName variable is valid, attach the file to the e-mail message.
            hh = FileName.Length > 0

            If hh Then MyMailMessage.Attachments.Add(New System.Net.Mail.Attachment(FileName))
            '//Send the message.
            MySmtpClient.Send(MyMailMessage)

            Return True
        Catch ex As Exception
            Return False
        Finally
            If MyMailMessage IsNot Nothing Then MyMailMessage.Dispose()
            If MySmtpClient IsNot Nothing Then MySmtpClient.Dispose()
        End Try

    End Function

#End Region

End Class
