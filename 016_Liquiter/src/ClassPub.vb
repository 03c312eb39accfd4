' Shared helpers for a Windows Forms application: registry timestamps, help and browser launching,
' the update flow, number parsing, colour mapping, image clipping and zooming, gzip file
' compression, a trace log, bitmap serialization and error reporting by mail.
' EseguiAggiornamentoGPA_WP picks a download URL from the license state, probes it with
' CheckAddress and hands it to startUpdate, which launches an external updater. ErrorHandler only
' collects exceptions in the shared ElencoErrori list, and MandaErroreDormeTo turns one exception
' into a message sent through SenEmail. CompressFile writes a layout that DecompressFile depends
' on when reading files back.
Imports System.Threading
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.ComponentModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization
Imports Microsoft.VisualBasic
Imports System.Net
Imports System.Net.Mail
Imports System.Diagnostics
Imports Dormeto.Translation
Imports Dormeto.License
Imports System.IO.Compression

Public NotInheritable Class ClassPub
    'Con Win 2000 -ME -NT verificare InternetGetConnectedState fallisce nel capire se chiude una connessione dial-up
    Private Const KEY_APP As String = "Dormeto"
    ''' <summary>
    ''' KEY_APP, KEY_SEC and the two usage keys name the application, section and keys that
    ''' GetSetting and SaveSetting use in the per-user Visual Basic program settings area of the
    ''' registry.
    ''' </summary>
    Private Const KEY_SEC As String = "Settings"
    Private Const KEY_USE_SW_START As String = "DORMETO_USE_START"
    Private Const KEY_USE_SW_END As String = "DORMETO_USE_END"

    Public Shared KEY_REG As String = " "
    Public Shared KEY_SECTION_SETTINGS As String = "Recent file"

    ''' <summary>
    ''' Built once when the class is first used, from the startup folder plus the product name with
    ''' spaces removed and an Italian suffix, so a product name containing spaces still maps to a
    ''' single file name.
    ''' </summary>
    Public Shared HelpFile As String = Application.StartupPath & "\Help\" & Application.ProductName.Replace(" ", "") & "_IT.chm"

    Public Shared BarraNavigazione As New ClassBarraNavigazione


    ''' <summary>
    ''' Filled by ErrorHandler; nothing in this class ever removes entries, so it keeps every
    ''' unhandled UI-thread exception for the session.
    ''' </summary>
    Public Shared ElencoErrori As New List(Of System.Threading.ThreadExceptionEventArgs)
    Public Shared FileModificato As Boolean = False

    Public Shared LicenseNumber As String = ""
    ''' <summary>
    ''' Used both in the splash screen ID label and in the name of the trace log folder, so changing
    ''' it moves the log folder.
    ''' </summary>
    Public Shared PRODUCTID As Integer = 22

    Public Shared Sub RegisterUseStart()

    End Sub

    ''' <summary>
    ''' Returns the stored start timestamp, or an empty string if the key has never been written.
    ''' </summary>
    Private Shared Function SessionStart() As String

        Dim Startup As String = GetSetting(KEY_APP, KEY_SEC, KEY_USE_SW_START, "")

        Return CStr(Startup)
    End Function

    Private Shared Function SessionEnd() As String
        Dim Quit As String

        Quit = GetSetting(KEY_APP, KEY_SEC, KEY_USE_SW_END, "")

        Return CStr(Quit)

    End Function
    ''' <summary>
    ''' Stores the current time as text in the end key, which SessionEnd reads back; the format
    ''' places day before month.
    ''' </summary>
    Public Shared Sub RegisterUseEnd()

        SaveSetting(KEY_APP, KEY_SEC, KEY_USE_SW_END, Format(Now, "dd/MM/yyyy HH:mm"))

    End Sub

    ''' <summary>
    ''' Opens the compiled help file with the given form as owner of the help window.
    ''' </summary>
    Public Shared Sub ShowHelp(ByRef Frm As Form)
        Dim FileHelp As String = ClassPub.HelpFile

        System.Windows.Forms.Help.ShowHelp(Frm, FileHelp)
    End Sub

    ''' <summary>
    ''' Runs an update when the license permits it; otherwise it shows the expired-license text in
    ''' the current language.
    ''' </summary>
    Public Shared Sub EseguiAggiornamentoGPA_WP(ByRef checkUpd As ClassCheckVersion)
        Dim MsgVersioniDisponibili() As String = {
            "E' disponibile una nuova versione del software",
            "It is available a new version of the software",
            "Hay una nueva versión disponible del software",
            "Este diponibila o noua versiune a programului"}
        Dim MsgLicenzaScaduta() As String = {
        "Per eseguire l'aggiornamento è necessario rinnovare la licenza.",
        "To upgrade the software you need to renew your license.",
        "Para poder actualizar es necesario renovar la licencia.",
        "Pentru a face upgrade trebuie sa reînnoiti licenta."}
        Dim MsgAggiorna() As String = {"Aggiorna adesso.", "Update now.", "Actualizar.", "Actualizeaza acum."}
        Dim MsgNoConnesione() As String = {"Connessione ad internet assente.", "Internet connection not present.", "Sin conexión a internet.", "Lipsa conexiune internet."}
        Dim MsgNoUPD() As String = {"Non sono disponibili aggiornamenti di", "There are no updates of", "No hay actualizaciones disponibles de", "Nu sunt disponibile versiuni noi"}

        ' A missing or uninitialised version checker ends the routine silently, without any
        ' message.
        If checkUpd Is Nothing Then Exit Sub
        If checkUpd.IsInizialized = False Then Exit Sub

        Dim idxLingua As Integer
        ' Each message array is ordered Italian, English, Spanish, Romanian; a language outside
        ' these four leaves idxLingua at its default of 0, so Italian text is shown.
        Select Case ClassTranslate.Translate().CurrentLanguage
            Case "IT"
                idxLingua = 0
            Case "EN"
                idxLingua = 1
            Case "ES"
                idxLingua = 2
            Case "RO"
                idxLingua = 3
        End Select

        Dim MsgUPD As String = ""
        Dim UrlUpdate As String = ""
        Dim NewVer As String = checkUpd.VersioneAggiornmento
        Dim intNuovaVersione As Integer

        Try
            ' Takes the third dot-separated part, e.g. "2.1.7" gives 7; a version with fewer parts
            ' raises an exception that is swallowed, leaving 0.
            If NewVer.Trim.Length > 0 Then
                intNuovaVersione = NewVer.Split(".")(2)
            End If
        Catch ex As Exception

        End Try

        ' The license object decides both whether updating is allowed and which executable URL to
        ' use.
        If ClassRegistrazione.LicenzaGPA_WP.UserCanUpdate Then
            UrlUpdate = ClassRegistrazione.LicenzaGPA_WP.UpdateLinkExe
            If ClassRegistrazione.LicenzaGPA_WP.UpdateMinor Then
                ' Derives a patch URL from the full installer URL: for ".../dl/setup.exe", pUp
                ' points at the last slash, FileUp becomes "setup.zip" and UrlMinor becomes
                ' ".../dl/upd/setup.zip".
                Dim pUp As Integer = InStrRev(UrlUpdate, "/")
                Dim FileUp As String = Replace(Mid(UrlUpdate, pUp + 1, Len(UrlUpdate)), "exe", "zip")
                Dim UrlPatch As String = Mid(UrlUpdate, 1, pUp - 1) & "/upd/"
                Dim UrlMinor As String = UrlPatch & FileUp

                ' The patch URL replaces the installer URL only when a request to it succeeds;
                ' otherwise the full installer is downloaded.
                If CheckAddress(UrlMinor) Then UrlUpdate = UrlMinor

            End If
            ClassPub.startUpdate(UrlUpdate)

        Else
            MsgBox(MsgLicenzaScaduta(idxLingua), vbInformation + vbOKOnly)
        End If

    End Sub
    ''' <summary>
    ''' Returns True only if a response is obtained; any exception, whether an error status, a name
    ''' lookup failure or a malformed URL, yields False. The response is closed at once so the
    ''' connection is released.
    ''' </summary>
    Public Shared Function CheckAddress(ByVal URL As String) As Boolean

        Try
            Dim iReq As WebRequest = WebRequest.Create(URL)
            Dim iResp As WebResponse = iReq.GetResponse()
            iResp.Close()
        Catch Tex As Exception
            Return False
        End Try
        Return True

    End Function
    ''' <summary>
    ''' Both links open in the user's default browser through the shell.
    ''' </summary>
    Public Shared Sub ShowContattiWeb()
        Process.Start("http://www.northwind.example/IT/contattaci.aspx")
    End Sub
    Public Shared Sub ShowGeoApp()
        Process.Start("http://www.northwind.example/geoapp/")
    End Sub

    ''' <summary>
    ''' Converts commas to dots so that Val, which ignores regional settings, reads "3,5" as 3.5;
    ''' Val stops at the first non-numeric character, so "12abc" gives 12.
    ''' </summary>
    Public Shared Function Valr(ByVal value As String) As Double

        Try
            If value Is DBNull.Value Then Return 0.0
            Return Val(Replace(value, ",", "."))
        Catch Ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Windows API call reporting whether the machine has an internet connection; connection flags
    ''' are written back into lpdwFlags.
    ''' </summary>
    Public Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As Int32, ByVal dwReserved As Int32) As Boolean

    ''' <summary>
    ''' Maps value linearly from the range red_value to blue_value onto 0 to 1023 and walks four
    ''' 256-step bands: red to yellow, yellow to green, green to cyan, cyan to blue.
    ''' </summary>
    Public Shared Function MapRainbowColor(ByVal value As _
         Single, ByVal red_value As Single, ByVal blue_value As Single) As Color
        On Error Resume Next
        ' Either bound being exactly zero returns black, even when zero is a real range limit.
        If red_value = 0 Or blue_value = 0 Then Return Color.Black

        Dim white_value As Single = 0
        If blue_value - red_value <> 0 Then
            ' With bounds 10 and 20 and value 12, 1023 * 2 / 10 = 204.6, truncated to 204, giving
            ' orange (255, 204, 0); equal bounds skip this step and give red.
            white_value = Fix(1023 * (value - red_value) / (blue_value - red_value))
        End If
        If white_value < 256 Then
            Return Color.FromArgb(255, white_value, 0)
        ElseIf white_value < 512 Then
            white_value -= 256
            Return Color.FromArgb(CInt(255 - white_value), 255, 0)
        ElseIf white_value < 768 Then
            white_value -= 512
            Return Color.FromArgb(0, 255, white_value)
        Else
            white_value -= 768
            Return Color.FromArgb(0, CInt(255 - white_value), 255)
        End If
    End Function


    ''' <summary>
    ''' Produces a deep copy by serializing the object graph to memory and reading it back, so every
    ''' object in the graph must be serializable; the Clone context state is passed to any
    ''' serialization callbacks.
    ''' </summary>
    Public Shared Function Clone(ByVal pr As Object) As Object
        Using ms As MemoryStream = New MemoryStream
            Dim bf As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter(Nothing, New System.Runtime.Serialization.StreamingContext(System.Runtime.Serialization.StreamingContextStates.Clone))
            bf.Serialize(ms, pr)
            ' The stream must be rewound after writing, or Deserialize would start reading at its
            ' end.
            ms.Seek(0, SeekOrigin.Begin)
            Return bf.Deserialize(ms)
        End Using

    End Function

    ''' <summary>
    ''' Replaces the caller's bitmap with the region clip of it, keeping its pixel format and
    ''' resolution so the physical size per pixel is unchanged; Graphics.FromImage throws for
    ''' indexed pixel formats.
    ''' </summary>
    Public Shared Sub ImgClip(ByRef bmpSource As Bitmap, ByVal clip As Rectangle)
        Dim bmpDestination As New Bitmap(clip.Width, clip.Height, bmpSource.PixelFormat)
        bmpDestination.SetResolution(bmpSource.HorizontalResolution, _
            bmpSource.VerticalResolution)

        Dim grDestination As Graphics = Graphics.FromImage(bmpDestination)
        ' Any part of clip lying outside the source stays white instead of transparent or black.
        grDestination.Clear(Color.White)
        grDestination.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        grDestination.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        grDestination.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        grDestination.CompositingQuality = Drawing2D.CompositingQuality.HighQuality

        grDestination.DrawImage(bmpSource, New Rectangle(0, 0, clip.Width, clip.Height), clip, GraphicsUnit.Pixel)

        grDestination.Dispose()
        ' The caller's original bitmap is disposed and the ByRef argument is pointed at a copy, so
        ' other references to the old bitmap become unusable.
        bmpSource.Dispose()

        bmpSource = CType(bmpDestination.Clone, Bitmap)
        bmpDestination.Dispose()
    End Sub
    Public Shared Function ZoomImage(ByVal img As Image, ByVal ZoomValue As Integer) As Image
        'Funzione che ridimensiona i contorni di un'immagine
        'come parametri abbiamo img che è l'immagine 
        'da ridimensionare e il valore di ZoomValue
        'che determina il livello di zoom 

        Dim NewWidth As Integer
        'Valore intero che rappresenterà la nuova
        'larghezza dell'immagine ridimensionata
        Dim NewHeight As Integer
        'Valore intero che  rappresenterà la nuova
        'altezza dell'immagine ridimensionata

        NewWidth = img.Width * ZoomValue / 100
        ' The division produces a Double that is rounded on assignment, e.g. 800x600 at 50 gives
        ' 400x300; a result of zero width or height makes the Bitmap constructor throw.
        NewHeight = img.Height * ZoomValue / 100

        'Crea un bitmap da img che è l'immagine da
        'ridimensionare
        Dim ImmInput As New Bitmap(img, NewWidth, NewHeight)

        'Crea una grafica GDI+
        Dim Disegna As Graphics = Graphics.FromImage(ImmInput)

        Disegna.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        'Restituisci l'immagine ridimensionata
        Dim ImmOutput As Bitmap = CType(ImmInput.Clone, Bitmap)
        Disegna.Dispose()
        ImmInput.Dispose()
        Return ImmOutput

    End Function
    ''' <summary>
    ''' Fills and shows the default instance of the splash form, kept on top and centred.
    ''' </summary>
    Public Shared Sub showSplash(Optional ProductSerial As String = "")
        FormSplsh.ShowInTaskbar = False
        FormSplsh.TopMost = True
        FormSplsh.StartPosition = FormStartPosition.CenterScreen

        Dim GeoVer As String = ""

        GeoVer = ""

        Dim InfoGen As String = "Produced By Northwind" & vbCrLf
        InfoGen &= "NORTHWIND" & "-" & Application.ProductName & " " & Application.ProductVersion & vbCrLf
        FormSplsh.LabelInfoGen.Text = InfoGen
        FormSplsh.LabelProductName.Text = Application.ProductName
        FormSplsh.LabelCodeArt.Text = "ID:" & PRODUCTID & "-" & "V:" & Application.ProductVersion
        FormSplsh.LabelVMaior.Text = Application.ProductVersion.Substring(0, 4)

        If ProductSerial.Length > 0 Then
        Else
        End If

        FormSplsh.Show()
    End Sub
    ''' <summary>
    ''' Overwrites the file in place with its gzip-compressed bytes, so the uncompressed content is
    ''' not kept; a missing file or any exception returns False.
    ''' </summary>
    Public Shared Function CompressFile(ByRef file As String) As Boolean
        If System.IO.File.Exists(file) = False Then Return False

        Try
            Dim fileName As String = Path.GetFileName(file)
            Dim sourceByteArray As Byte() = System.IO.File.ReadAllBytes(file)
            Dim outputByteArray As Byte() = ConvertToByteArray(sourceByteArray)

            System.IO.File.WriteAllBytes(file, outputByteArray)
            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Compresses a byte array with gzip entirely in memory.
    ''' </summary>
    Public Shared Function ConvertToByteArray(source As Byte()) As Byte()
        Dim sourceStrm As New MemoryStream
        ' The True argument keeps sourceStrm open after the GZipStream is disposed; disposing is
        ' what writes the gzip trailer, so reading must come after it.
        Dim arcStrm As New GZipStream(sourceStrm, CompressionMode.Compress, True)
        arcStrm.Write(source, 0, source.Length)
        arcStrm.Dispose()
        sourceStrm.Position = 0
        ' In Visual Basic New Byte(n) creates n + 1 elements, so the result ends with one extra
        ' zero byte after the gzip trailer; DecompressFile depends on that byte by reading the
        ' size at Length - 5.
        Dim destinationByteArray As Byte() = New Byte(sourceStrm.Length) {}
        sourceStrm.Read(destinationByteArray, 0, destinationByteArray.Length)
        sourceStrm.Dispose()
        Return destinationByteArray
    End Function

    'Trabajar poco con esta funcion; solo guarda el peso del archivo original mientras comprime
    Public Shared Function DecompressFile(ByRef inputFileName As String, ByRef destFileName As String) As Boolean
        Try
            Dim mstm As New MemoryStream(System.IO.File.ReadAllBytes(inputFileName))
            Dim astrm As New GZipStream(mstm, CompressionMode.Decompress)
            Dim raLen As Byte() = New Byte(3) {}
            ' The gzip trailer ends with the uncompressed size as a little-endian 32-bit value;
            ' because CompressFile output has one trailing zero byte, those four bytes start five
            ' bytes from the end, e.g. a 1000-byte original gives oLen 1000.
            mstm.Position = mstm.Length - 5
            mstm.Read(raLen, 0, 4)
            Dim oLen As Integer = BitConverter.ToInt32(raLen, 0)
            ' The stream is rewound so the decompressor starts at the gzip header instead of where
            ' the size was read.
            mstm.Position = 0
            Dim outputBytes As Byte() = New Byte(oLen - 1) {}
            Dim totalRead As Integer = 0
            ' Read may return fewer bytes than requested, so it repeats until oLen bytes are
            ' filled or the stream reports no more data.
            Do While totalRead < oLen
                Dim nRead As Integer = astrm.Read(outputBytes, totalRead, oLen - totalRead)
                If nRead = 0 Then Exit Do
                totalRead += nRead
            Loop
            astrm.Dispose()
            mstm.Dispose()
            System.IO.File.WriteAllBytes(destFileName, outputBytes)

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Starts the external updater with the path of the running executable, the download URL and a
    ''' language code of 1 for Italian and 2 for any other language.
    ''' </summary>
    Public Shared Sub startUpdate(UrlDownload As String)

        Dim Lng_IDioma As Integer


        If ClassTranslate.Translate().CurrentLanguage = "IT" Then
            Lng_IDioma = 1
        Else
            Lng_IDioma = 2
        End If


        Dim UpdateExe As String = Application.StartupPath & "\Upd.exe"
        If System.IO.File.Exists(UpdateExe) Then
            ' The three values are joined with "|", so the updater receives them as one argument.
            Dim ArgumentUpdate = System.Windows.Forms.Application.ExecutablePath & "|" & UrlDownload & "|" & Lng_IDioma.ToString

            ' The main form is closed before the updater process starts, and only when Upd.exe is there.
            MDIFORM1.Close()
            Process.Start(UpdateExe, ArgumentUpdate)

        End If

    End Sub

    ''' <summary>
    ''' Sends Trace output to a log file in a folder under My Documents named with PRODUCTID, e.g.
    ''' sw22; CreateDirectory also creates any missing parent folders.
    ''' </summary>
    Public Shared Sub CreateTraceListener()


        If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\dormeto\sw" & PRODUCTID.ToString) = False Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\dormeto\sw" & PRODUCTID.ToString)


        End If

        Dim strFileTrace As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\dormeto\sw" & PRODUCTID.ToString & "\" & Application.ProductName & "_log.txt"

        ' CreateText replaces any existing log, and each call adds another listener to
        ' Trace.Listeners.
        Dim Myitem As New TextWriterTraceListener(System.IO.File.CreateText(strFileTrace))

        Trace.Listeners.Add(Myitem)

    End Sub


    ''' <summary>
    ''' Serializes a bitmap to bytes and disposes the bitmap passed in, so the caller must not use
    ''' it afterwards; Nothing returns Nothing.
    ''' </summary>
    Public Shared Function BitmapToByte(ByVal bmp As Bitmap) As Byte()
        If bmp Is Nothing Then Return Nothing

        Dim ms As New MemoryStream
        Dim bf As New BinaryFormatter
        bf.Serialize(ms, bmp)
        ' GetBuffer returns the stream's whole internal array, which can be longer than the bytes
        ' actually written.
        Dim bytes As Byte() = ms.GetBuffer
        bmp.Dispose()
        ms.Close()

        Return bytes
    End Function


    ''' <summary>
    ''' Rebuilds a bitmap from bytes made by BitmapToByte; the binder limits which types the stream
    ''' may name.
    ''' </summary>
    Public Shared Function ByteToBitmap(ByVal bmpBytes As Byte()) As Bitmap

        If bmpBytes Is Nothing Then Return Nothing

        Dim bf As New BinaryFormatter
        bf.Binder = New BitmapOnlyBinder
        Dim ms As New MemoryStream(bmpBytes)

        Return bf.Deserialize(ms)
    End Function

    'Consente la deserializzazione delle sole bitmap
    Private NotInheritable Class BitmapOnlyBinder
        Inherits SerializationBinder

        ''' <summary>
        ''' Only the full type name is compared and the assembly name is ignored; any other type
        ''' name makes deserialization throw SerializationException.
        ''' </summary>
        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            If typeName = GetType(Bitmap).FullName Then Return GetType(Bitmap)
            Throw New SerializationException("Tipo non consentito: " & typeName)
        End Function
    End Class

    ''' <summary>
    ''' Its signature matches a thread-exception handler; it only records the exception for later
    ''' and clears the wait cursor so the UI does not stay busy.
    ''' </summary>
    Public Shared Sub ErrorHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)

        ClassPub.ElencoErrori.Add(e)

        System.Windows.Forms.Application.UseWaitCursor = False

    End Sub

    ''' <summary>
    ''' Sends the exception message and stack trace to support from the license e-mail address;
    ''' without an activated license nothing is sent and False is returned.
    ''' </summary>
    Public Shared Function MandaErroreDormeTo(e As System.Threading.ThreadExceptionEventArgs) As Boolean
        Dim MailFrom As String
        Dim MailTo As String
        Dim MailSubject As String
        Dim MailBody As String


        If ClassRegistrazione.LicenzaGPA_WP.Activated = False Then Return False

        MailFrom = ClassRegistrazione.LicenzaGPA_WP.Email
        MailTo = "info@northwind.example"
        MailSubject = "Supporto " & Application.ProductName & " ver. " & Application.ProductVersion
        Dim strCarreerPath As String = ""


        MailBody = e.Exception.Message & vbCrLf & vbCrLf
        MailBody &= e.Exception.StackTrace & vbCrLf & vbCrLf
        MailBody &= strCarreerPath

        Return SenEmail(MailFrom, MailTo, MailSubject, MailBody, "")

    End Function
    ''' <summary>
    ''' Sends one message through an authenticated SMTP server and returns True on success; any
    ''' failure, including a FileName of Nothing, returns False, and the Finally block disposes the
    ''' message and client on both paths.
    ''' </summary>
    Public Shared Function SenEmail(ByVal mailFrom As String, ByVal mailTo As String,
                                    ByVal mailSubject As String, ByVal mailBody As String,
                                    ByVal FileName As String) As Boolean

        Dim client As SmtpClient = Nothing
        Dim message As MailMessage = Nothing
        Try
            client = New SmtpClient
            message = New MailMessage

            client.Credentials = New System.Net.NetworkCredential("<SMTP_USERNAME>", "<SMTP_PASSWORD>")
            ' Port 587 with EnableSsl upgrades the connection to TLS after connecting; the timeout
            ' is 60000 ms, that is 60 seconds.
            client.Port = 587
            client.Host = "smtp.gmail.com"
            client.EnableSsl = True
            client.Timeout = 60000
            message = New MailMessage
            message.From = New MailAddress(mailFrom)
            message.To.Add(mailTo)
            ' The support recipient is always added. MandaErroreDormeTo passes the same address as
            ' mailTo, so it is listed twice.
            message.To.Add("info@northwind.example")
            message.Subject = mailSubject
            message.Body = mailBody
            ' An empty FileName sends the message without an attachment.
            If FileName.Length > 0 Then
                message.Attachments.Add(New Attachment(FileName))
            End If
            client.Send(message)
            Return True
        Catch ex As Exception
            Return False
        Finally
            If message IsNot Nothing Then message.Dispose()
            If client IsNot Nothing Then client.Dispose()
        End Try

    End Function

End Class
