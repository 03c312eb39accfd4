' Holds a technical office's letterhead data (twelve text fields plus a logo) and persists it as a
' 13-line text file, imp.ini, in the user's Personal folder. The constructor loads that file, or
' builds defaults and writes them out when the file is absent. SalvaDatiStudioTecnicoRegistro
' rewrites the file in the same line order, so both must keep the index-to-field mapping 0 to 12
' in step. Line breaks inside a value are stored as the literal text \n\r so each field stays on
' one line, and the logo is stored as one Base64 line. GetStringFooter joins the fields into a
' single footer line, while Clone and Equals treat the logo bytes by value rather than by
' reference.
Imports System.IO

<Serializable()> Public Class ClassDatiStudioTecnico
    Implements System.ICloneable
    Public DatiIntestazione As String
    Public Via As String
    Public Comune As String
    Public Provincia As String
    Public CAP As String
    Public TelefonoFisso As String
    Public TelefonoCellulatre As String
    Public Fax As String
    Public email As String
    Public CodiceFiscale As String
    Public PartitaIva As String
    ''' <summary>
    ''' Encoded image bytes behind the Logo property; Nothing when the stored logo line is empty.
    ''' </summary>
    Public _Logo As Byte()
    Public WEB As String
    ''' <summary>
    ''' Gathers the 13 values into a StringCollection first and then copies them by position, so
    ''' both the read branch and the default branch must add exactly 13 entries in the field order
    ''' used below.
    ''' </summary>
    Public Sub New()
        Dim DatiStudioTecnico As New Specialized.StringCollection
        ' Set True when the file is read, so the write-back at the end of the constructor runs
        ' only after the default branch.
        Dim NuovoFile As Boolean = False
        Dim nomeFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\imp.ini"
        If File.Exists(nomeFile) Then
            NuovoFile = True
            Using Textfile As New StreamReader(nomeFile)
            Dim i As Integer = 0
            While i <= 12
                ' Turns the stored marker back into a real CR LF, so a stored line "A\n\rB"
                ' becomes A, a line break, then B.
                DatiStudioTecnico.Add(Textfile.ReadLine().Replace("\n\r", vbCrLf))
                i += 1
            End While
            End Using
        Else
            DatiStudioTecnico.Add("Studio Tecnico")
            DatiStudioTecnico.Add("Via Esempio 1")
            DatiStudioTecnico.Add("Città")
            DatiStudioTecnico.Add("Città")
            DatiStudioTecnico.Add("00000")
            DatiStudioTecnico.Add("(+39) 000 000 0000")
            DatiStudioTecnico.Add("")
            DatiStudioTecnico.Add("(+39) 000 000 0000")
            DatiStudioTecnico.Add("info@studio.example")
            DatiStudioTecnico.Add("")
            DatiStudioTecnico.Add("")
            ' The default logo is the embedded setup resource encoded as JPEG, then as Base64 so
            ' that it fits on one line like the other fields.
            DatiStudioTecnico.Add(Convert.ToBase64String(ClassDatiGenerali.BitmapToByteArray(My.Resources.setup, System.Drawing.Imaging.ImageFormat.Jpeg)))
            DatiStudioTecnico.Add("www.studio.example")
        End If
        DatiIntestazione = DatiStudioTecnico(0)
        Via = DatiStudioTecnico(1)
        Comune = DatiStudioTecnico(2)
        Provincia = DatiStudioTecnico(3)
        CAP = DatiStudioTecnico(4)
        TelefonoFisso = DatiStudioTecnico(5)
        TelefonoCellulatre = DatiStudioTecnico(6)
        Fax = DatiStudioTecnico(7)
        email = DatiStudioTecnico(8)
        CodiceFiscale = DatiStudioTecnico(9)
        PartitaIva = DatiStudioTecnico(10)
        If DatiStudioTecnico(11).Length > 0 Then
            _Logo = Convert.FromBase64String(DatiStudioTecnico(11))
        Else
            _Logo = Nothing
        End If
        WEB = DatiStudioTecnico(12)
        ' Writes the defaults just built so that the next construction takes the read branch; the
        ' collection still holds the default logo as Base64.
        If Not NuovoFile Then
            NuovoFile = True
            ' A StreamWriter given only a path overwrites any existing file.
            Dim TextFile As New StreamWriter(nomeFile)
            Dim i As Integer = 0
            While i < DatiStudioTecnico.Count
                ' Reverses the read-side replacement, so a multi-line value still occupies a
                ' single line in the file.
                TextFile.WriteLine(DatiStudioTecnico(i).Replace(vbCrLf, "\n\r"))
                i += 1
            End While
            TextFile.Close()
        End If
    End Sub
    ''' <summary>
    ''' Overwrites imp.ini with the current values in exactly the order the constructor reads them
    ''' back; every string field must be non-Nothing, since Replace is called on each one.
    ''' </summary>
    Public Sub SalvaDatiStudioTecnicoRegistro()
        Dim nomeFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\imp.ini"
        Dim Textfile As New StreamWriter(nomeFile, False)
        Textfile.WriteLine(DatiIntestazione.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(Via.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(Comune.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(Provincia.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(CAP.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(TelefonoFisso.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(TelefonoCellulatre.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(Fax.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(email.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(CodiceFiscale.Replace(vbCrLf, "\n\r"))
        Textfile.WriteLine(PartitaIva.Replace(vbCrLf, "\n\r"))
        ' A missing or empty logo is written as an empty line, which the constructor reads back as
        ' Nothing, and this keeps WEB on the thirteenth line.
        If Not _Logo Is Nothing AndAlso _Logo.Length > 0 Then
            Textfile.WriteLine(Convert.ToBase64String(_Logo))
        Else
            Textfile.WriteLine("")
        End If
        Textfile.WriteLine(WEB.Replace(vbCrLf, "\n\r"))
        Textfile.Close()
    End Sub
    ''' <summary>
    ''' Builds up to three groups (address, contacts, fiscal codes). Each group gets a " - " prefix
    ''' only when at least one of its fields is non-empty, and empty fields inside a group are
    ''' skipped. Example: DatiIntestazione "X", Via "V", CAP "", Comune "C", Provincia "P" with
    ''' nothing else filled gives "X - V, C,  (P)".
    ''' </summary>
    Public Function GetStringFooter() As String
        ' A failing statement, such as reading .Length on a Nothing field, is skipped and
        ' execution resumes at the next one, so the function returns whatever text was built so
        ' far instead of raising.
        On Error Resume Next
        Dim FooterReport As String = DatiIntestazione
        If (Via & CAP & Comune & Provincia).Length > 0 Then
            FooterReport &= " - "

            If Via.Length > 0 Then
                FooterReport &= Via & ", "

            End If
            If CAP.Length > 0 Then
                FooterReport &= CAP & ", "

            End If
            If Comune.Length > 0 Then
                FooterReport &= Comune & ", "

            End If
            If Provincia.Length > 0 Then
                FooterReport &= " (" & Provincia & ")"
            End If
        End If
        If (TelefonoFisso & TelefonoCellulatre & Fax & email & WEB).Length > 0 Then
            FooterReport &= " - "
            If TelefonoFisso.Length > 0 Then
                FooterReport &= "Tel." & TelefonoFisso & ", "
            End If
            If TelefonoCellulatre.Length > 0 Then
                FooterReport &= "Tel." & TelefonoCellulatre & ", "
            End If
            If Fax.Length > 0 Then
                FooterReport &= "Fax:" & Fax & ", "
            End If
            If email.Length > 0 Then
                FooterReport &= "e-mail:" & email & ", "
            End If
            If WEB.Length > 0 Then
                FooterReport &= "web:" & WEB
            End If
        End If
        If (CodiceFiscale & PartitaIva).Length > 0 Then
            FooterReport &= " - "
            If CodiceFiscale.Length > 0 Then
                FooterReport &= "C.F." & CodiceFiscale & ", "
            End If
            If PartitaIva.Length > 0 Then
                FooterReport &= " P.Iva." & PartitaIva

            End If
        End If
        Return FooterReport
    End Function
    ''' <summary>
    ''' Each Get decodes a new Bitmap from _Logo, and each Set re-encodes the given image as JPEG,
    ''' so reading the property back yields the JPEG-encoded version rather than the object that was
    ''' assigned.
    ''' </summary>
    Public Property Logo() As Bitmap
        Get
            Return ByteArrayToBitmap(_Logo)
        End Get
        Set(ByVal value As Bitmap)
            _Logo = BitmapToByteArray(value, System.Drawing.Imaging.ImageFormat.Jpeg)
        End Set
    End Property
    ''' <summary>
    ''' Returns Nothing for a Nothing or empty array; otherwise it decodes the bytes as an image.
    ''' </summary>
    Public Shared Function ByteArrayToBitmap(ByVal bte() As Byte) As System.Drawing.Bitmap

        If bte Is Nothing Then
            Return Nothing
        ElseIf bte.Length = 0 Then
            Return Nothing
        End If

        Using ms As New System.IO.MemoryStream(bte)
            ' An image from Image.FromStream depends on its stream staying open, so it is copied
            ' into a new Bitmap; that lets both the stream and the intermediate image be disposed
            ' before returning.
            Using img As System.Drawing.Image = System.Drawing.Image.FromStream(ms)
                Return New System.Drawing.Bitmap(img)
            End Using
        End Using

    End Function

    Public Shared Function BitmapToByteArray(ByVal bmp As System.Drawing.Bitmap, ByVal iFormat As System.Drawing.Imaging.ImageFormat) As Byte()

        If bmp Is Nothing Then Return Nothing
        ' Works on a copy so the caller's bitmap is neither altered nor disposed; only the copy is
        ' disposed below.
        bmp = New System.Drawing.Bitmap(bmp)
        Dim stream As New IO.MemoryStream
        bmp.Save(stream, iFormat)
        'La funzione GetBuffer ci permette di ottenere il buffer di byte ovvero il nostro array.
        Dim bte() As Byte = stream.GetBuffer
        bmp.Dispose()
        stream.Close()
        Return bte
    End Function
    ''' <summary>
    ''' MemberwiseClone copies every field. The strings can be shared because .NET strings are
    ''' immutable, but the logo array is cloned so that changing one object's bytes does not affect
    ''' the other.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim copia As ClassDatiStudioTecnico = CType(Me.MemberwiseClone(), ClassDatiStudioTecnico)
        If Not _Logo Is Nothing Then
            copia._Logo = CType(_Logo.Clone(), Byte())
        End If
        Return copia
    End Function
    ''' <summary>
    ''' Two objects are equal only when they have the same runtime type, all twelve string fields
    ''' are ordinally equal (two Nothing values count as equal), and the logos are either both
    ''' Nothing or of the same length with identical bytes.
    ''' </summary>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        If obj Is Nothing OrElse Not Me.GetType().Equals(obj.GetType()) Then
            Return False
        Else
            Dim p As ClassDatiStudioTecnico = CType(obj, ClassDatiStudioTecnico)
            Dim Ris As Boolean = String.Equals(DatiIntestazione, p.DatiIntestazione) AndAlso
                String.Equals(Via, p.Via) AndAlso
                String.Equals(Comune, p.Comune) AndAlso
                String.Equals(Provincia, p.Provincia) AndAlso
                String.Equals(CAP, p.CAP) AndAlso
                String.Equals(TelefonoFisso, p.TelefonoFisso) AndAlso
                String.Equals(TelefonoCellulatre, p.TelefonoCellulatre) AndAlso
                String.Equals(Fax, p.Fax) AndAlso
                String.Equals(email, p.email) AndAlso
                String.Equals(CodiceFiscale, p.CodiceFiscale) AndAlso
                String.Equals(PartitaIva, p.PartitaIva) AndAlso
                String.Equals(WEB, p.WEB)
            If Not Ris Then
                Return False
            End If
            ' If either logo is Nothing, the two match only when both are Nothing.
            If _Logo Is Nothing OrElse p._Logo Is Nothing Then
                Return _Logo Is p._Logo
            End If
            ' UBound gives the last index, so this line compares the two arrays' lengths.
            If UBound(_Logo) <> UBound(p._Logo) Then
                Return False
            End If
            For i As Integer = 0 To UBound(_Logo)
                If _Logo(i) <> p._Logo(i) Then
                    Ris = False
                    Exit For
                End If
            Next
            Return Ris
        End If
    End Function
End Class
