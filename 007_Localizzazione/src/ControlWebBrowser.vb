' A Windows Forms user control that shows a map page in a web browser, captures the visible view
' as a bitmap and lets the user draw lines, circles, rectangles and text boxes over that capture.
' The ArrayList Container is the shared state: item 0 is the captured image and the later items
' are shape objects in drawing order. The mouse handlers add and stretch shapes according to the
' current tool in Contesto, Draw composes them onto a copy of the capture, and the Paint handler
' shows the result. Each navigation discards the capture and the shapes, so a view must be
' captured again before drawing. Toolbar labels come from an in-memory table indexed by the
' selected language, and the page sends picked coordinates back through its title, which is raised
' as InfoCoordinate.
Option Explicit On
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Design
Imports System.Collections
Imports System.Drawing.Graphics
Imports System.Security.Permissions
Namespace Global.Dormeto.WebBrowser
Public Class GSControlWebBrowser
    ''' <summary>
    ''' Win32 call from wininet.dll that reports whether the machine has an internet connection; the
    ''' connection flags come back through lpdwFlags and dwReserved is passed as 0.
    ''' </summary>
    Public Declare Function InternetGetConnectedState Lib "wininet.dll" (ByRef lpdwFlags As Int32, ByVal dwReserved As Int32) As Boolean
    ''' <summary>
    ''' The string table must be loaded before anything calls lr. The buttons start in the
    ''' not-captured state, so only the capture command is enabled.
    ''' </summary>
    Sub New()
        InitializeComponent()
        caricaResources()
        Container = New System.Collections.ArrayList
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        Me.SuspendLayout()
        AbilitaDisabilitaPulsanti()
        Me.ResumeLayout()
    End Sub

    Protected Overrides Sub OnDragEnter(ByVal drgevent As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragEnter(drgevent)
    End Sub


    Protected Overrides Sub OnDragDrop(ByVal drgevent As DragEventArgs)
        MyBase.OnDragDrop(drgevent)

        Stop


    End Sub
    ''' <summary>
    ''' Raised by the DocumentTitleChanged handler when the page title carries a latitude and
    ''' longitude that both parse to non-zero numbers.
    ''' </summary>
    Public Shadows Event InfoCoordinate(ByVal sender As Object, ByVal e As EventCoord)
    ''' <summary>
    ''' Finds the row of M whose column 0 equals ID and returns the column chosen by
    ''' _selectedLanguage, whose enum values 1 to 5 are the column numbers. Example: lr(102) with EN
    ''' (2) returns M(2, 2), "Delete". An unknown ID or an empty cell yields Default. M must already
    ''' be filled by caricaResources.
    ''' </summary>
    Private Function lr(ID As Integer, Optional ByVal [Default] As String = "") As String
        Dim ritorno As String = ""
        Dim p As Integer = 0

        ' UBound with no dimension argument gives the upper bound of the first dimension, so the
        ' loop scans rows 0 to 11.
        For p = 0 To UBound(M)
            If M(p, 0) = ID Then
                ritorno = M(p, _selectedLanguage)
                Exit For
            End If
        Next
        If ritorno.Length = 0 Then ritorno = [Default]

        Return ritorno
    End Function
    ''' <summary>
    ''' Replaces the browser instance held in WebBrowser1. Later navigation, snapshot and title
    ''' handling all work on whatever instance the field holds.
    ''' </summary>
    Public Sub nuovoWebWrowser()
        Dim newWebBrowser As New BrowserMappa
        Me.WebBrowser1 = newWebBrowser
    End Sub

    Public Function getWebBrowser() As BrowserMappa
        Return Me.WebBrowser1
    End Function
    ''' <summary>
    ''' Shows an external image in the picture box and brings its panel forward. Container is left
    ''' as it is, so the Paint handler still draws Draw() over this image.
    ''' </summary>
    Public Shadows Sub setImage(ByVal img As Image)
        PictureBox1.Image = img

        Panel1.BringToFront()
    End Sub
    ''' <summary>
    '''metodo non usato 
    ''' </summary>
    ''' <param name="HTMLtxt"></param>
    ''' <remarks></remarks>
    Public Sub setText(ByVal HTMLtxt As String)

        ' The fragment is wrapped in a minimal html/body document and rendered directly, without
        ' navigation.
        Me.WebBrowser1.DocumentText = "<html><body>" + HTMLtxt + "</body></html>"

    End Sub
    ''' <summary>
    '''metodo non usato 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub svuotaWebBrowser()

        Me.WebBrowser1.DocumentText = "<html><body></body></html>"
    End Sub
    ''' <summary>
    ''' The drawing tools are enabled only after a view has been captured, and the capture command
    ''' only before. Callers invoke this after every change of VistaCatturata.
    ''' </summary>
    Public Sub AbilitaDisabilitaPulsanti()

        Me.Seleziona.Enabled = VistaCatturata
        Me.Elimina.Enabled = VistaCatturata
        Me.Linea.Enabled = VistaCatturata
        Me.Cerchio.Enabled = VistaCatturata
        Me.Rettangolo.Enabled = VistaCatturata
        Me.Testo.Enabled = VistaCatturata
        Me.CmdCatturaVista.Enabled = Not VistaCatturata
      
    End Sub
    ''' <summary>
    ''' True after CatturaVista or CaricaSelezione and cleared by each navigation. It drives the
    ''' button state.
    ''' </summary>
    Public VistaCatturata As Boolean = False
    ''' <summary>
    ''' Set by navigation and by each drawing action.
    ''' </summary>
    Public ZonaVisualizzata As Boolean = False
    ''' <summary>
    ''' Captures first and only then marks the view as captured. This disables the capture button,
    ''' so a second capture cannot be appended to Container until the next navigation clears it.
    ''' </summary>
    Public Sub CmdCatturaVista_click(sender As Object, e As EventArgs) Handles CmdCatturaVista.Click

        CatturaVista()
        VistaCatturata = True
        AbilitaDisabilitaPulsanti()
    End Sub

    ''' <summary>
    ''' Label table: column 0 holds the numeric ID (stored as a string) and columns 1 to 5 hold the
    ''' text for each Elanguage value.
    ''' </summary>
    Private M(,) As String
    Private Sub caricaResources()

        ' 12 rows by 6 columns. Adding a label means raising the first bound and filling a new row
        ' with a new ID.
        ReDim M(11, 5)


        '- Catturavista	0	100
        M(0, 0) = 100
        M(0, 1) = "Cattura vista"
        M(0, 2) = "Capture view"
        M(0, 3) = "Capturar vista"
        M(0, 4) = "Cattura vista"
        M(0, 5) = "Capturã"

        '- Seleziona	101	101
        M(1, 0) = 101
        M(1, 1) = "Seleziona"
        M(1, 2) = "Select"
        M(1, 3) = "Seleccionar"
        M(1, 4) = "Seleziona"
        M(1, 5) = "Selecteazã"

        '- Elimina	102	102
        M(2, 0) = 102
        M(2, 1) = "Elimina"
        M(2, 2) = "Delete"
        M(2, 3) = "Borrar"
        M(2, 4) = "Elimina"
        M(2, 5) = "Sterge"

        '- Linea	103	103
        M(3, 0) = 103
        M(3, 1) = "Linea"
        M(3, 2) = "Line"
        M(3, 3) = "Línea"
        M(3, 4) = "Linea"
        M(3, 5) = "Linie"

        '- Cerchio	104	104
        M(4, 0) = 104
        M(4, 1) = "Cerchio"
        M(4, 2) = "Circle"
        M(4, 3) = "Círculo"
        M(4, 4) = "Cerchio"
        M(4, 5) = "Cerc"

        '- Rettangolo	105	105
        M(5, 0) = 105
        M(5, 1) = "Rettangolo"
        M(5, 2) = "Rectangle"
        M(5, 3) = "Rectángulo"
        M(5, 4) = "Rettangolo"
        M(5, 5) = "Dreptunghi"

        '- Testo	106	106
        M(6, 0) = 106
        M(6, 1) = "Testo"
        M(6, 2) = "Text"
        M(6, 3) = "Texto"
        M(6, 4) = "Testo"
        M(6, 5) = "Text"

        '- Spessore linea	107	107
        M(7, 0) = 107
        M(7, 1) = "Spessore linea"
        M(7, 2) = "Line thick"
        M(7, 3) = "Espesor línea"
        M(7, 4) = "Spessore linea"
        M(7, 5) = "Grosime linie"

        '- Colore linea	108	108
        M(8, 0) = 108
        M(8, 1) = "Colore linea"
        M(8, 2) = "Line color"
        M(8, 3) = "Color línea"
        M(8, 4) = "Colore linea"
        M(8, 5) = "Culoare linie"

        '- Colore sfondo	109	109
        M(9, 0) = 109
        M(9, 1) = "Colore sfondo"
        M(9, 2) = "Background color"
        M(9, 3) = "Color fondo"
        M(9, 4) = "Colore sfondo"
        M(9, 5) = "Culoare fundal"

        '- Trasparenza	110	110
        M(10, 0) = 110
        M(10, 1) = "Trasparenza"
        M(10, 2) = "Transparency"
        M(10, 3) = "Transparencia"
        M(10, 4) = "Trasparenza"
        M(10, 5) = "Transparentã"

        '-- Digitare il testo	111	111
        M(11, 0) = 111
        M(11, 1) = "Digitare il testo da inserire"
        M(11, 2) = "Type text"
        M(11, 3) = "Type text"
        M(11, 4) = "Type text"
        M(11, 5) = "Type text"

    End Sub
    Private Sub ControlWebBrowser_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles MyBase.DragEnter

    End Sub
    Private Sub TCtlDragEnter(sender As Object, e As DragEventArgs)

    End Sub
    Private Sub TCtlDragDrop(sender As Object, e As DragEventArgs)

    End Sub
    ''' <summary>
    ''' Transparent control placed over Panel1 on load with AllowDrop set. Docking it as Fill makes
    ''' it follow the panel's size, whatever width and height were set before.
    ''' </summary>
    Public DWBSTCtl As New TransparentCtl
    ''' <summary>
    ''' With On Error Resume Next, a failing statement is skipped and loading continues, so the
    ''' labels are still translated by traduci at the end.
    ''' </summary>
    Private Sub ControlWebBrowser_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error Resume Next
        Me.SuspendLayout()
        DWBSTCtl.Left = 0
        DWBSTCtl.Top = 0
        DWBSTCtl.Width = (WebBrowser1.Width - 20)
        DWBSTCtl.Height = WebBrowser1.Height
        DWBSTCtl.AllowDrop = True
        Me.Panel1.Controls.Add(DWBSTCtl)
        DWBSTCtl.Dock = DockStyle.Fill

        Dim InstalledFonts As New System.Drawing.Text.InstalledFontCollection
        Dim newFont As FontFamily
        Me.ComboBoxFont.ClearItems()
        Dim indexFont As Integer = 0
        Dim count As Integer = 0

        ' Each installed font family is listed. The last one whose name contains "Tahoma" becomes
        ' the selection, or the first family when none matches.
        For Each newFont In InstalledFonts.Families
            Me.ComboBoxFont.AddItem(newFont.Name)
            If newFont.Name.Contains("Tahoma") Then
                indexFont = count
            End If
            count += 1
        Next

        Me.ComboBoxFont.SelectedIndex = indexFont


        Me.ComboBoxHFont.ClearItems()
        Me.ComboBoxHFont.AddItem(8)
        Me.ComboBoxHFont.AddItem(9)
        Me.ComboBoxHFont.AddItem(10)
        Me.ComboBoxHFont.AddItem(11)
        Me.ComboBoxHFont.AddItem(12)
        Me.ComboBoxHFont.AddItem(13)
        Me.ComboBoxHFont.AddItem(14)
        Me.ComboBoxHFont.AddItem(15)
        Me.ComboBoxHFont.AddItem(16)
        Me.ComboBoxHFont.AddItem(18)
        Me.ComboBoxHFont.AddItem(20)
        Me.ComboBoxHFont.AddItem(24)
        Me.ComboBoxHFont.AddItem(28)
        Me.ComboBoxHFont.AddItem(30)
        ' Index 2 selects a text size of 10.
        Me.ComboBoxHFont.SelectedIndex = 2

        Me.ComboBox1.ClearItems()
        Me.ComboBox1.AddItem("0%")
        Me.ComboBox1.AddItem("10%")
        Me.ComboBox1.AddItem("20%")
        Me.ComboBox1.AddItem("30%")
        Me.ComboBox1.AddItem("40%")
        Me.ComboBox1.AddItem("50%")
        Me.ComboBox1.AddItem("60%")
        Me.ComboBox1.AddItem("70%")
        Me.ComboBox1.AddItem("80%")
        Me.ComboBox1.AddItem("90%")
        Me.ComboBox1.AddItem("100%")
        ' Index 4 selects "40%". MouseDown turns this into a shape Trasparenza of 100 - 40 = 60,
        ' which Draw uses as the alpha of the fill.
        Me.ComboBox1.SelectedIndex = 4
        Me.ComboBoxspessoreLinea.ClearItems()
        Me.ComboBoxspessoreLinea.AddItem("1")
        Me.ComboBoxspessoreLinea.AddItem("2")
        Me.ComboBoxspessoreLinea.AddItem("3")
        Me.ComboBoxspessoreLinea.AddItem("4")
        Me.ComboBoxspessoreLinea.AddItem("5")
        Me.ComboBoxspessoreLinea.AddItem("6")
        Me.ComboBoxspessoreLinea.AddItem("7")
        Me.ComboBoxspessoreLinea.AddItem("8")
        Me.ComboBoxspessoreLinea.AddItem("9")
        Me.ComboBoxspessoreLinea.AddItem("10")
        ' Index 0 selects a line thickness of 1 pixel.
        Me.ComboBoxspessoreLinea.SelectedIndex = 0

        Me.ResumeLayout()
        traduci()


    End Sub
    ''' <summary>
    ''' The language starts as IT (value 1), which reads column 1 of M.
    ''' </summary>
    Private _selectedLanguage As Elanguage = Elanguage.IT
    ''' <summary>
    ''' Applies text and tooltip to each command link. The defaults passed to lr are the Italian
    ''' texts, so a missing row still leaves a readable label. This runs at load and whenever
    ''' SelectedLanguage is set.
    ''' </summary>
    Private Sub traduci()
        Me.SuspendLayout()
        Me.C1CommandLink25.Text = lr(100, "Cattura vista")
        Me.C1CommandLink25.ToolTipText = lr(100, "Cattura vista")
        Me.C1CommandLink1.Text = lr(101, "Seleziona")
        Me.C1CommandLink1.ToolTipText = lr(101, "Seleziona")
        Me.C1CommandLink12.Text = lr(102, "Elimina")
        Me.C1CommandLink12.ToolTipText = lr(102, "Elimina")
        Me.C1CommandLink3.Text = lr(103, "Linea")
        Me.C1CommandLink3.ToolTipText = lr(103, "Linea")
        Me.C1CommandLink2.Text = lr(104, "Cerchio")
        Me.C1CommandLink2.ToolTipText = lr(104, "Cerchio")
        Me.C1CommandLink4.Text = lr(105, "Rettangolo")
        Me.C1CommandLink4.ToolTipText = lr(105, "Rettangolo")
        Me.C1CommandLink32.Text = lr(106, "Testo")
        Me.C1CommandLink32.ToolTipText = lr(106, "Testo")
        Me.C1CommandLink24.Text = lr(107, "Spessore linea")
        Me.C1CommandLink24.ToolTipText = lr(107, "Spessore linea")
        Me.C1CommandLink17.Text = lr(108, "Colore linea")
        Me.C1CommandLink17.ToolTipText = lr(108, "Colore linea")
        Me.C1CommandLink20.Text = lr(109, "Colore sfondo")
        Me.C1CommandLink20.ToolTipText = lr(109, "Colore sfondo")
        Me.C1CommandLink36.Text = lr(110, "Trasparenza")
        Me.C1CommandLink36.ToolTipText = lr(110, "Trasparenza")
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Returns True when wininet reports a connection. Otherwise it writes an HTML notice into the
    ''' browser and returns False. If the call itself throws, execution falls through to True and
    ''' navigation goes ahead.
    ''' </summary>
    Private Function checkConnection() As Boolean
        Try
            Dim connDescr As Long
            If InternetGetConnectedState(connDescr, 0) Then
                Return True
            Else
                SetHtml("<b>Connessione ad internet non disponibile</b>")
                Return False
            End If
        Catch


        End Try
        Return True
    End Function
    ''' <summary>
    ''' Loads an arbitrary URL. The image is cleared, the browser brought forward, the captured
    ''' state reset and Container replaced, so any capture and its shapes are discarded.
    ''' </summary>
    Public Sub NavigateUrl(ByVal url As String)
        PictureBox1.Image = Nothing
        Me.WebBrowser1.BringToFront()
        Me.WebBrowser1.Navigate(url)
        Me.ZonaVisualizzata = True
        Me.VistaCatturata = False
        AbilitaDisabilitaPulsanti()
        Me.Container = New System.Collections.ArrayList
    End Sub
    ''' <summary>
    ''' visualizza una localita in google maps
    ''' </summary>
    ''' <param name="localita">
    ''' rappresenta una stringa con l'indirizzo della localita da visualizzare:
    ''' comune;provincia
    ''' via roma;bari
    ''' </param>
    ''' <remarks></remarks>
    Public Sub Navigate(ByVal localita As String, Optional ByVal cursoreMovibile As Boolean = True, Optional ByVal fumetto As String = Nothing, Optional ByVal fumettoVisible As Boolean = False)
        ' Builds the URL from the PaginaMappa setting. Example: localita "via roma;bari" with the
        ' defaults gives "<page>?dest=via roma;bari&zoom=14&movable=movable&fumettoVisible=false".
        ' The values are appended exactly as passed. Any exception is reported in a message box.
        Try
            If (checkConnection()) Then

                Dim Url As String = My.Settings.PaginaMappa + "?dest=" + localita
                If (cursoreMovibile) Then Url += "&zoom=14&movable=movable"
                If (fumetto IsNot Nothing) Then Url = Url & "&fumetto=" & fumetto
                If (fumettoVisible) Then Url = Url & "&fumettoVisible=true" Else Url = Url & "&fumettoVisible=false"
                PictureBox1.Image = Nothing
                Me.WebBrowser1.BringToFront()
                Me.WebBrowser1.Navigate(Url)
                Me.ZonaVisualizzata = True
                Me.VistaCatturata = False
                AbilitaDisabilitaPulsanti()
                Me.Container = New System.Collections.ArrayList
            Else
                ' Reached after checkConnection has already put its HTML notice in the browser.
                MessageBox.Show("Connection error")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' visualizza una localita in google maps
    ''' </summary>
    ''' <param name="latititudine"></param>
    ''' <param name="longitudine"></param>
    ''' <remarks></remarks>
    Public Sub Navigate(ByVal latititudine As String, ByVal longitudine As String, Optional ByVal cursoreMovibile As Boolean = True, Optional ByVal fumetto As String = Nothing, Optional ByVal fumettoVisible As Boolean = False)
        ' Same reset and navigation as the address overload, but keyed by coordinates. This
        ' overload has no Try block, so exceptions reach the caller.
        If (checkConnection()) Then

            ' Commas are turned into dots so decimal-comma input still forms the query. Example:
            ' "41,12" and "16,87" give "?latlng=41.12|16.87".
            Dim Url As String = My.Settings.PaginaMappa + "?latlng=" + latititudine.Replace(",", ".") + "|" + longitudine.Replace(",", ".")
            If (cursoreMovibile) Then Url += "&zoom=14&movable=movable"
            If (fumetto IsNot Nothing) Then Url = Url & "&fumetto=" & fumetto
            If (fumettoVisible) Then Url += "&fumettoVisible=true" Else Url += "&fumettoVisible=false"
            PictureBox1.Image = Nothing
            Me.WebBrowser1.BringToFront()
            Me.WebBrowser1.Navigate(Url)
            Me.ZonaVisualizzata = True
            Me.VistaCatturata = False
            AbilitaDisabilitaPulsanti()
            Me.Container = New System.Collections.ArrayList
        End If

    End Sub


   
    Public Sub SetHtml(ByVal html As String)
        WebBrowser1.DocumentText = html
    End Sub
    ''' <summary>
    ''' Captures the browser area from the screen, trims the page margins, scales the crop back to
    ''' roughly the original width, and appends it to Container. The result becomes item 0 only
    ''' because Container is empty after construction or navigation.
    ''' </summary>
    Public Sub CatturaVista()
      
        Dim newBmp As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim newGraph As Graphics = System.Drawing.Graphics.FromImage(newBmp)
        newGraph.Clear(Color.White)
        ' These lines leave PictureBox1.Image empty. The capture lives only in Container and
        ' reaches the screen through the Paint handler.
        PictureBox1.Image = newBmp.Clone
        PictureBox1.Image = Nothing

        Dim imgReturn As Image = Nothing

        ' The snapshot copies screen pixels, so the browser must be visible and uncovered at this
        ' moment.
        takeSnapshot(WebBrowser1, WebBrowser1.Width, WebBrowser1.Height, imgReturn)
        Dim widthsource As Integer = imgReturn.Width   'Larghezza immmagine iniziale 
        'Ritaglia
        ImgClip(imgReturn, New Rectangle(65, 25, WebBrowser1.Width - 65, WebBrowser1.Height - 25 - 15))

        Dim widthdes = imgReturn.Width                                       'Larghezza immagine dopo il ritaglio 
        'Ridimensiona
        Dim zoomval As Integer = (widthsource / widthdes) * 100                      'Serve a calcolare la % di rimpicciolimento
        Dim ImmagineRitagliata As Image = ZoomImage(imgReturn, zoomval)

        PictureBox1.BringToFront()
        ' A clone is stored, so item 0 does not share its bitmap with the local image.
        Container.Add(ImmagineRitagliata.Clone)
    End Sub

    ''' <summary>
    ''' Runs the same snapshot, crop and zoom steps as CatturaVista, but returns the image and
    ''' leaves Container and the picture box untouched.
    ''' </summary>
    Public Function CatturaVistaWebBrowser() As Image
      
         
        Dim imgReturn As Image = Nothing

        takeSnapshot(WebBrowser1, WebBrowser1.Width, WebBrowser1.Height, imgReturn)
        Dim widthsource As Integer = imgReturn.Width   'Larghezza immmagine iniziale 
        'Ritaglia
        ImgClip(imgReturn, New Rectangle(65, 25, WebBrowser1.Width - 65, WebBrowser1.Height - 25 - 15))

        Dim widthdes = imgReturn.Width                                       'Larghezza immagine dopo il ritaglio 
        'Ridimensiona
        Dim zoomval As Integer = (widthsource / widthdes) * 100                      'Serve a calcolare la % di rimpicciolimento
        Dim ImmagineRitagliata As Image = ZoomImage(imgReturn, zoomval)

        Return ImmagineRitagliata.Clone
    End Function
    ''' <summary>
    ''' E' una funzione che effettua il ritaglio di un immagine prendendo come parametri l'immagine e il rettangolo di clipping
    ''' restituendo l'immagine ritagliata
    ''' </summary>
    ''' <param name="bmpSource"></param>
    ''' <param name="clip"></param>
    ''' <remarks></remarks>
    Private Shared Sub ImgClip(ByRef bmpSource As Bitmap, ByVal clip As Rectangle)
        Dim bmpClip As New Bitmap(clip.Width, clip.Height, bmpSource.PixelFormat)
        bmpClip.SetResolution(bmpSource.HorizontalResolution, bmpSource.VerticalResolution)

        Dim g As Graphics = Graphics.FromImage(bmpClip)
        g.Clear(Color.White)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
        g.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.DrawImage(bmpSource, New Rectangle(0, 0, clip.Width, clip.Height), clip, GraphicsUnit.Pixel)
        g.Dispose()
        bmpSource.Dispose()
        bmpSource = CType(bmpClip.Clone(), Bitmap)
        bmpClip.Dispose()
    End Sub
    ''' <summary>
    ''' New size = old size × ZoomValue / 100, truncated to Integer on assignment. The scaling is
    ''' done by the Bitmap constructor. The input image is not disposed.
    ''' </summary>
    Private Shared Function ZoomImage(ByVal img As Image, ByVal ZoomValue As Integer) As Image
        Dim newWidth As Integer = Convert.ToInt32((img.Width * ZoomValue)) / 100
        Dim newHeight As Integer = Convert.ToInt32((img.Height * ZoomValue)) / 100

        Dim newImg As Bitmap = New Bitmap(img, newWidth, newHeight)
        Dim g As Graphics = Graphics.FromImage(newImg)
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

        Dim imgResult As Image = newImg.Clone()
        g.Dispose()
        newImg.Dispose()
        Return imgResult
    End Function
    ''' <summary>
    ''' Drawing tool chosen on the toolbar. Nessuna means no drawing, and Cancella makes a click
    ''' delete the topmost shape under the pointer.
    ''' </summary>
    Enum TipoForma
        Nessuna = 0
        Linea = 1
        Cerchio = 2
        Rettangolo = 3
        Cancella = 4
        Testo = 5
    End Enum
    ''' <summary>
    ''' Read by the mouse handlers to decide what a press, drag and release do.
    ''' </summary>
    Private Contesto As TipoForma = TipoForma.Nessuna
    ''' <summary>
    ''' The shape buttons toggle: a second click on a pressed tool returns to Nessuna. The Select
    ''' Case below then leaves exactly one button pressed, like a radio group. Example: with Linea
    ''' pressed, clicking Cerchio sets Contesto to Cerchio and releases Linea.
    ''' </summary>
    Private Sub SelezionaContesto(ByVal sender As Object, ByVal e As System.EventArgs) Handles Seleziona.Click, Linea.Click, Cerchio.Click, Rettangolo.Click, Elimina.Click, Testo.Click

        ' sender.name is late-bound, so any sender exposing a Name member works here.
        Dim id As Object = sender.name
        If id = Me.Seleziona.Name Then
            Contesto = TipoForma.Nessuna
        ElseIf id = Me.Linea.Name Then
            Me.Linea.Pressed = Not Me.Linea.Pressed
            If Me.Linea.Pressed Then Contesto = TipoForma.Linea Else Contesto = TipoForma.Nessuna
        ElseIf id = Me.Cerchio.Name Then
            Me.Cerchio.Pressed = Not Me.Cerchio.Pressed
            If Me.Cerchio.Pressed Then Contesto = TipoForma.Cerchio Else Contesto = TipoForma.Nessuna
        ElseIf id = Me.Rettangolo.Name Then
            Me.Rettangolo.Pressed = Not Me.Rettangolo.Pressed
            If Me.Rettangolo.Pressed Then Contesto = TipoForma.Rettangolo Else Contesto = TipoForma.Nessuna
        ElseIf id = Me.Testo.Name Then
            Me.Testo.Pressed = Not Me.Testo.Pressed
            If Me.Testo.Pressed Then Contesto = TipoForma.Testo Else Contesto = TipoForma.Nessuna
        ElseIf id = Me.Elimina.Name Then
            Contesto = TipoForma.Cancella
        End If
        Select Case Contesto
            Case TipoForma.Nessuna
                Me.Seleziona.Pressed = True
                Me.Elimina.Pressed = False
                Me.Linea.Pressed = False
                Me.Cerchio.Pressed = False
                Me.Rettangolo.Pressed = False
                Me.Testo.Pressed = False
            Case TipoForma.Cancella
                Me.Seleziona.Pressed = False
                Me.Elimina.Pressed = True
                Me.Linea.Pressed = False
                Me.Cerchio.Pressed = False
                Me.Rettangolo.Pressed = False
                Me.Testo.Pressed = False
            Case TipoForma.Linea
                Me.Seleziona.Pressed = False
                Me.Elimina.Pressed = False
                Me.Linea.Pressed = True
                Me.Cerchio.Pressed = False
                Me.Rettangolo.Pressed = False
                Me.Testo.Pressed = False
            Case TipoForma.Cerchio
                Me.Seleziona.Pressed = False
                Me.Elimina.Pressed = False
                Me.Linea.Pressed = False
                Me.Cerchio.Pressed = True
                Me.Rettangolo.Pressed = False
                Me.Testo.Pressed = False
            Case TipoForma.Rettangolo
                Me.Seleziona.Pressed = False
                Me.Elimina.Pressed = False
                Me.Linea.Pressed = False
                Me.Cerchio.Pressed = False
                Me.Rettangolo.Pressed = True
                Me.Testo.Pressed = False
            Case TipoForma.Testo
                Me.Seleziona.Pressed = False
                Me.Elimina.Pressed = False
                Me.Linea.Pressed = False
                Me.Cerchio.Pressed = False
                Me.Rettangolo.Pressed = False
                Me.Testo.Pressed = True
        End Select
    End Sub

    ''' <summary>
    ''' Paints the composed capture and shapes at 0,0 over whatever the picture box already shows,
    ''' then disposes the composed image. When Container has no image at item 0, nothing extra is
    ''' drawn. Exceptions are swallowed so painting never fails.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Try
            Dim img As Image = Draw()
            If img IsNot Nothing Then
                e.Graphics.DrawImage(img, 0, 0)
                img.Dispose()
                Return
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Val reads the leading number and stops at the first other character, so "40%" gives 40 and
    ''' "12,5" gives 12.5 once the comma becomes a dot.
    ''' </summary>
    Private Function valR(ByVal s As String) As Double
        Return Val(s.Replace(",", "."))
    End Function
    ''' <summary>
    ''' Only the left button counts. For a drawing tool, a zero-size shape is started at the press
    ''' point with the current toolbar settings, and MouseMove then stretches it. The transparency
    ''' passed on is 100 minus the chosen percentage.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Select Case Contesto
            Case TipoForma.Cerchio
                StartCircle(e.X, e.Y, CInt(Me.ComboBoxspessoreLinea.Text), Me.PictureBoxColoreLinea.BackColor, Me.PictureBoxColoreSfondo.BackColor, CType(100 - valR(Me.ComboBox1.Text), Single))
                Me.ZonaVisualizzata = True
            Case TipoForma.Rettangolo
                StartRect(e.X, e.Y, CInt(Me.ComboBoxspessoreLinea.Text), Me.PictureBoxColoreLinea.BackColor, Me.PictureBoxColoreSfondo.BackColor, CType(100 - valR(Me.ComboBox1.Text), Single))
                Me.ZonaVisualizzata = True
            Case TipoForma.Linea
                StartLine(e.X, e.Y, CInt(Me.ComboBoxspessoreLinea.Text), Me.PictureBoxColoreLinea.BackColor)
                Me.ZonaVisualizzata = True
            Case TipoForma.Testo
                StartText(e.X, e.Y, CInt(Me.ComboBoxspessoreLinea.Text), Me.PictureBoxColoreLinea.BackColor, Me.PictureBoxColoreSfondo.BackColor, CType(100 - valR(Me.ComboBox1.Text), Single))
                Me.ZonaVisualizzata = True
            Case TipoForma.Cancella
                Delete(e.X, e.Y)
                Me.ZonaVisualizzata = True
                Me.PictureBox1.Refresh()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' While the left button is held, the last item in Container, the shape started by MouseDown,
    ''' gets its second corner moved to the pointer and the view is repainted.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Select Case Contesto
            Case TipoForma.Linea, TipoForma.Cerchio, TipoForma.Rettangolo, TipoForma.Testo
                MMove(e.X, e.Y)
                Me.PictureBox1.Refresh()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Shapes are already complete when the button is released and only need a repaint. A text box
    ''' still needs its string, which MUp asks for.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Select Case Contesto
            Case TipoForma.Linea, TipoForma.Cerchio, TipoForma.Rettangolo
                Me.PictureBox1.Refresh()
            Case TipoForma.Testo
                MUp()
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' The dialog opens on the current colour. The swatch's BackColor is the value read when shapes
    ''' are started and by getBorderColor.
    ''' </summary>
    Private Sub PictureBoxColoreLinea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxColoreLinea.Click, CmdColoreLinea.Click
        Dim Picker As New ColorDialog
        Picker.Color = PictureBoxColoreLinea.BackColor

        Dim res As DialogResult = Picker.ShowDialog
        If res <> Windows.Forms.DialogResult.None Then
            PictureBoxColoreLinea.BackColor = Picker.Color
        End If

    End Sub
    Private Sub PictureBoxColoreSfondo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxColoreSfondo.Click, CmdColoreSfondo.Click
        Dim Picker As New ColorDialog
        Picker.Color = PictureBoxColoreSfondo.BackColor
        Dim res As DialogResult = Picker.ShowDialog
        If res <> Windows.Forms.DialogResult.None Then
            PictureBoxColoreSfondo.BackColor = Picker.Color
        End If
    End Sub
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub
    ''' <summary>
    ''' Every title change is checked. Titles not in the coordinate format leave at one of the early
    ''' Returns, and any exception is swallowed.
    ''' </summary>
    Private Sub WebBrowser1_DocumentTitleChanged(sender As Object, e As EventArgs) Handles WebBrowser1.DocumentTitleChanged
        Try

            Dim PageTitle As String = WebBrowser1.Document.Title
            Dim TitleParts() As String = System.Text.RegularExpressions.Regex.Split(PageTitle, "-(?!\d)")
            If TitleParts.Length < 2 Then Return
            ' The page reports the picked point through its title, as "label:lat-label:lng" with
            ' an optional "-label:id". Example: "lat: 41.12-lng: 16.87-id: 5" gives "41.12",
            ' "16.87" and an ID of " 5". The ID is not trimmed. A minus before a digit is the sign
            ' of a value, not a separator: "lat: -33.86-lng: -70.65" gives "-33.86" and "-70.65".
            Dim Latitude() As String = (TitleParts(0)).Split(":")
            Dim Longitude() As String = (TitleParts(1)).Split(":")
            Dim ID() As String = Nothing
            If TitleParts.Length >= 3 Then ID = (TitleParts(2)).Split(":")
            ' Each part needs a colon with a value after it; otherwise the title is ignored.
            If Latitude.Length < 2 Or Longitude.Length < 2 Then Return
            Dim PntLat As Single = Me.valR(Latitude(1).Trim)
            Dim PntLon As Single = Me.valR(Longitude(1).Trim)
            ' The event is raised only when both values parse to a number other than zero.
            ' Callers receive the trimmed strings from the title, not the parsed numbers.
            If PntLat <> 0 And PntLon <> 0 Then
                Dim ec As New EventCoord
                ec.latitudine = Latitude(1).Trim
                ec.longitudine = Longitude(1).Trim
                Try
                    ' The ID is taken only when the third part has exactly one colon; otherwise it
                    ' stays "".
                    If ID IsNot Nothing AndAlso ID.Length = 2 Then
                        ec.ID = ID(1)
                    End If
                Catch ex As Exception
                    ec.ID = ""
                End Try

                RaiseEvent InfoCoordinate(Me, ec)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The drawing colours and transparency chosen on the toolbar, for the shapes the caller puts
    ''' on the map page. The transparency is the alpha the drawn shapes take (100 less the chosen
    ''' percentage, see Draw).
    ''' </summary>
    Public Function getBorderColor() As Color
        Return PictureBoxColoreLinea.BackColor
    End Function
    Public Function getFillColor() As Color
        Return PictureBoxColoreSfondo.BackColor
    End Function
    Public Function getTrasparenza() As Integer
        Return CInt(100 - valR(ComboBox1.Text))
    End Function
    ''' <summary>
    ''' Returns a clone of the picture box image when one is set (by setImage or CaricaSelezione);
    ''' otherwise it takes a fresh snapshot. The Sleep blocks the calling thread for 500 ms first.
    ''' </summary>
    Public Function getImage() As Image
        Threading.Thread.Sleep(500)
        If (PictureBox1.Image IsNot Nothing) Then
            Return PictureBox1.Image.Clone
        Else
            Return CatturaVistaWebBrowser()
        End If
    End Function


    ''' <summary>
    ''' Carries the strings exactly as read from the page title.
    ''' </summary>
    Public Class EventCoord
        Public latitudine As String
        Public longitudine As String
        Public ID As String = ""
    End Class
    ''' <summary>
    ''' Rectangle shape. P1 is where the drag started and P2 where the pointer is. The Serializable
    ''' attribute lets lists of these shapes go through .NET serialization.
    ''' </summary>
    <Serializable()> _
Public Class Myrect
        Public P1 As PointF
        Public P2 As PointF
        Public ColoreSfondo As Color
        Public ColoreLinea As Color
        Public Trasparenza As Single
        Public Spessore As Int32
        Public Function find(ByVal x, ByVal y) As Boolean
            ' The corners are normalised first, so rectangles dragged up or to the left are still
            ' found.
            Dim miorect1 As New RectangleF(Math.Min(P1.X, P2.X), Math.Min(P1.Y, P2.Y), Math.Abs(P2.X - P1.X), Math.Abs(P2.Y - P1.Y))
            ' The click is treated as a 1×1 rectangle and tested for overlap with the shape's
            ' bounds.
            Dim miorect2 As New RectangleF(x, y, 1, 1)
            Return (miorect1.IntersectsWith(miorect2))
        End Function
    End Class
    <Serializable()> _
Public Class MyLine
        Public P1 As PointF
        Public P2 As PointF
        Public ColoreLinea As Color
        Public Spessore As Int32
        ''' <summary>
        ''' A point is on the segment when its distances to the two ends add up to less than the
        ''' segment length plus 1. Example: for (0,0)-(100,0), the point (50,2) gives 100.08 (a hit)
        ''' and (50,10) gives 101.98 (a miss). The tolerance is about 7 pixels at the middle and 1
        ''' near the ends, whatever the thickness.
        ''' </summary>
        Public Function find(ByVal x, ByVal y) As Boolean

            Dim distance1 As Single = Math.Sqrt((x - P1.X) ^ 2 + (y - P1.Y) ^ 2)
            Dim distance2 As Single = Math.Sqrt((x - P2.X) ^ 2 + (y - P2.Y) ^ 2)

            Dim dprime As Single = Math.Sqrt((P2.X - P1.X) ^ 2 + (P2.Y - P1.Y) ^ 2)

            Return ((distance1 + distance2) - dprime < 1)
        End Function
    End Class
    <Serializable()> _
Public Class MyCirc
        Public P1 As PointF
        Public P2 As PointF
        Public ColoreSfondo As Color
        Public ColoreLinea As Color
        Public Spessore As Int32
        Public Trasparenza As Single
        ''' <summary>
        ''' Hit test on the normalised bounding box, so clicks in its corners outside the ellipse
        ''' also count.
        ''' </summary>
        Public Function find(ByVal x, ByVal y) As Boolean

            Dim height As Single
            Dim width As Single
            Dim x2 As Single = P1.X
            If (P2.X < x2) Then x2 = P2.X
            Dim y2 As Single = P1.Y
            If (P2.Y < y2) Then y2 = P2.Y
            width = P2.X - P1.X
            If width < 0 Then width *= -1
            height = P2.Y - P1.Y
            If height < 0 Then height *= -1
            Dim miorect1 As New RectangleF(x2, y2, width, height)
            Dim miorect2 As New RectangleF(x, y, 1, 1)
            Return (miorect1.IntersectsWith(miorect2))
        End Function
    End Class
    <Serializable()> _
    Public Class MyText
        Public P1 As PointF
        Public P2 As PointF
        Public ColoreSfondo As Color
        Public ColoreLinea As Color
        Public Spessore As Int32
        Public Trasparenza As Single
        Public Testo As String
        Public Fnt As String
        Public Htesto As Integer = 8
        ''' <summary>
        ''' Same bounding-box hit test as MyCirc, over the area dragged for the text.
        ''' </summary>
        Public Function find(ByVal x, ByVal y) As Boolean

            Dim height As Single
            Dim width As Single
            Dim x2 As Single = P1.X
            If (P2.X < x2) Then x2 = P2.X
            Dim y2 As Single = P1.Y
            If (P2.Y < y2) Then y2 = P2.Y
            width = P2.X - P1.X
            If width < 0 Then width *= -1
            height = P2.Y - P1.Y
            If height < 0 Then height *= -1
            Dim miorect1 As New RectangleF(x2, y2, width, height)
            Dim miorect2 As New RectangleF(x, y, 1, 1)
            Return (miorect1.IntersectsWith(miorect2))
        End Function
    End Class
    ''' <summary>
    ''' Item 0 is the captured bitmap and every later item is a shape, in the order it was drawn, so
    ''' later shapes paint on top. Navigation and CaricaSelezione replace the whole list.
    ''' </summary>
    Public Container As New System.Collections.ArrayList
    Public DimensioneLinea As Int32
    Public ColoreSfondo As Color
    Private StartP As PointF
    Private EndP As PointF
    ''' <summary>
    ''' Both points start at the press location. MMove stretches P2 while the mouse moves.
    ''' </summary>
    Public Sub StartLine(ByVal x As Int32, ByVal y As Int32, ByVal Spessore As Int32, ByVal Colore As Color)
        Dim MyP As New PointF(x, y)
        Dim Line As New MyLine
        Line.P1 = MyP
        Line.P2 = MyP
        Line.ColoreLinea = Colore
        Line.Spessore = Spessore
        Container.Add(Line)
    End Sub
    Public Sub StartCircle(ByVal x As Int32, ByVal y As Int32, ByVal Spessore As Int32, ByVal Colore As Color, ByVal Sfondo As Color, ByVal Trasparenza As Single)
        Dim MyP As New PointF(x, y)
        Dim Line As New MyCirc
        Line.P1 = MyP
        Line.P2 = MyP
        Line.ColoreLinea = Colore
        Line.ColoreSfondo = Sfondo
        Line.Trasparenza = Trasparenza
        Line.Spessore = Spessore
        Container.Add(Line)
    End Sub
    Public Sub StartRect(ByVal x As Int32, ByVal y As Int32, ByVal Spessore As Int32, ByVal Colore As Color, ByVal Sfondo As Color, ByVal Trasparenza As Single)
        Dim MyP As New PointF(x, y)
        Dim MyRect As New Myrect
        MyRect.P1 = MyP
        MyRect.P2 = MyP
        MyRect.ColoreLinea = Colore
        MyRect.ColoreSfondo = Sfondo
        MyRect.Trasparenza = Trasparenza
        MyRect.Spessore = Spessore
        Container.Add(MyRect)
    End Sub
    Public Sub StartText(ByVal x As Int32, ByVal y As Int32, ByVal Spessore As Int32, ByVal Colore As Color, ByVal Sfondo As Color, ByVal Trasparenza As Single)
        Dim MyP As New PointF(x, y)
        Dim MyRect As New MyText
        MyRect.P1 = MyP
        MyRect.P2 = MyP
        MyRect.ColoreLinea = Colore
        MyRect.ColoreSfondo = Sfondo
        MyRect.Trasparenza = Trasparenza
        MyRect.Spessore = Spessore
        Container.Add(MyRect)
    End Sub
    ''' <summary>
    ''' The member is reached through late binding, so it works for any of the four shape types. It
    ''' relies on MouseDown having appended the shape as the last item.
    ''' </summary>
    Public Sub MMove(ByVal x As Int32, ByVal y As Int32)
        If Container.Count > 0 Then
            Dim lastl = Container.Item(Container.Count - 1)
            lastl.p2 = New PointF(x, y)
        End If
    End Sub
    ''' <summary>
    ''' An empty answer, which is what InputBox returns on Cancel, removes the text box that was
    ''' just dragged. Otherwise the last item must be a MyText and gets its string plus the current
    ''' font name and size.
    ''' </summary>
    Public Sub MUp()
        Dim testo As String = InputBox(lr(111, "Digitare il testo da inserire"), lr(111, "Digitare il testo da inserire"))
        If Container.Count > 0 AndAlso testo.Length > 0 Then
            Dim lastl = Container.Item(Container.Count - 1)
            CType(lastl, MyText).Testo = testo
            CType(lastl, MyText).Fnt = Me.ComboBoxFont.Text
            CType(lastl, MyText).Htesto = CInt(Me.ComboBoxHFont.Text)
        Else
            Container.RemoveAt(Container.Count - 1)
        End If
        Me.PictureBox1.Refresh()
    End Sub
    ''' <summary>
    ''' 'Disegna gli oggetti definiti nella container
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Draw() As Image

        If Container.Count = 0 Then Return Nothing

        If Not TypeOf Container.Item(0) Is Image Then Return Nothing
        Dim backImg As New Bitmap(CType(Container.Item(0), Bitmap))

        Dim gr As Graphics = Graphics.FromImage(backImg)

        For Each forma In Container
            Select Case forma.GetType.ToString
                Case GetType(MyLine).ToString
                    Dim L As MyLine = CType(forma, MyLine)
                    Dim pen As New Pen(L.ColoreLinea)
                    pen.Width = L.Spessore
                    gr.DrawLine(pen, L.P1, L.P2)
                    pen.Dispose()
                Case GetType(MyCirc).ToString
                    Dim L As MyCirc = CType(forma, MyCirc)
                    Dim pen As New Pen(L.ColoreLinea)
                    Dim ColoreDiRiempimento As SolidBrush
                    ' A Trasparenza of 100 (the 0% choice) fills with the colour as it is. Any
                    ' other value becomes the alpha: 40% gives 60 out of 255, and 100% gives 0, an
                    ' invisible fill.
                    If L.Trasparenza = 100 Then
                        ColoreDiRiempimento = New SolidBrush(L.ColoreSfondo)
                    Else
                        ColoreDiRiempimento = New SolidBrush(Color.FromArgb(CInt(L.Trasparenza), L.ColoreSfondo))
                    End If

                    pen.Width = L.Spessore
                    ' The ellipse bounds use P1 and signed differences, unlike the rectangle,
                    ' which normalises its corners.
                    gr.FillEllipse(ColoreDiRiempimento, New RectangleF(L.P1.X, L.P1.Y, L.P2.X - L.P1.X, L.P2.Y - L.P1.Y))
                    gr.DrawEllipse(pen, New RectangleF(L.P1.X, L.P1.Y, L.P2.X - L.P1.X, L.P2.Y - L.P1.Y))
                    pen.Dispose()
                    ColoreDiRiempimento.Dispose()
                Case GetType(Myrect).ToString
                    Dim L As Myrect = CType(forma, Myrect)
                    Dim pen As New Pen(L.ColoreLinea)
                    Dim ColoreDiRiempimento As SolidBrush
                    If L.Trasparenza = 100 Then
                        ColoreDiRiempimento = New SolidBrush(L.ColoreSfondo)
                    Else
                        ColoreDiRiempimento = New SolidBrush(Color.FromArgb(CInt(L.Trasparenza), L.ColoreSfondo))
                    End If

                    pen.Width = L.Spessore
                    gr.FillRectangle(ColoreDiRiempimento, New RectangleF(Math.Min(L.P1.X, L.P2.X), Math.Min(L.P1.Y, L.P2.Y), Math.Abs(L.P2.X - L.P1.X), Math.Abs(L.P2.Y - L.P1.Y)))
                    gr.DrawRectangle(pen, New Rectangle(CInt(Math.Min(L.P1.X, L.P2.X)), CInt(Math.Min(L.P1.Y, L.P2.Y)), CInt(Math.Abs(L.P2.X - L.P1.X)), CInt(Math.Abs(L.P2.Y - L.P1.Y))))
                    pen.Dispose()
                    ColoreDiRiempimento.Dispose()
                Case GetType(MyText).ToString
                    Dim L As MyText = CType(forma, MyText)

                    ' A text box with no string yet (still being dragged) is shown as a black
                    ' outline of the area.
                    If L.Testo Is Nothing OrElse L.Testo.Length = 0 Then
                        Dim pen As New Pen(Color.Black)
                        Dim ColoreDiRiempimento As SolidBrush
                        If L.Trasparenza = 100 Then
                            ColoreDiRiempimento = New SolidBrush(L.ColoreSfondo)
                        Else
                            ColoreDiRiempimento = New SolidBrush(Color.FromArgb(CInt(L.Trasparenza), L.ColoreSfondo))
                        End If

                        pen.Width = L.Spessore
                        gr.DrawRectangle(pen, New Rectangle(CInt(Math.Min(L.P1.X, L.P2.X)), CInt(Math.Min(L.P1.Y, L.P2.Y)), CInt(Math.Abs(L.P2.X - L.P1.X)), CInt(Math.Abs(L.P2.Y - L.P1.Y))))
                        pen.Dispose()
                        ColoreDiRiempimento.Dispose()
                    Else
                        ' The string is drawn in the line colour and laid out inside the dragged
                        ' area.
                        Dim fnt As Font = New Font(L.Fnt, L.Htesto)
                        Dim ColoreDiRiempimento As SolidBrush
                        ColoreDiRiempimento = New SolidBrush(L.ColoreLinea)
                        gr.DrawString(L.Testo, fnt, ColoreDiRiempimento, New RectangleF(Math.Min(L.P1.X, L.P2.X), Math.Min(L.P1.Y, L.P2.Y), Math.Abs(L.P2.X - L.P1.X), Math.Abs(L.P2.Y - L.P1.Y)))
                        fnt.Dispose()
                        ColoreDiRiempimento.Dispose()
                    End If
            End Select

        Next
        gr.Dispose()
        ' The result is returned as a separate bitmap, and the working one is disposed. The caller
        ' owns the returned image.
        Dim copia As New Bitmap(backImg)
        backImg.Dispose()
        Return copia
    End Function
    ''' <summary>
    ''' Scans from the end down to index 1, so the topmost shape under the point is removed, only
    ''' one shape goes per click, and the captured image at index 0 is never tested.
    ''' </summary>
    Public Sub Delete(ByVal x As Int32, ByVal y As Int32)
        Dim I As Int32
        For I = Container.Count - 1 To 1 Step -1
            Dim L As Object = Container.Item(I)
            If L.find(x, y) Then
                Container.Remove(L)
                Exit For
            End If
        Next
    End Sub
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub


    ''' <summary>
    ''' Copies the items into a new list, so later additions and removals do not change the caller's
    ''' list, although the shape objects themselves are shared. If the copy throws, for example on
    ''' Nothing, Container becomes empty and Draw returns Nothing.
    ''' </summary>
    Public Sub CaricaSelezione(ByVal Container As System.Collections.ArrayList)
        Try
            Me.Container = New System.Collections.ArrayList
            For I As Integer = 0 To Container.Count - 1
                Me.Container.Add(Container(I))
            Next
        Catch ex As Exception
            Me.Container = New System.Collections.ArrayList
        End Try
        ' The composed image becomes the picture box image, and the state is set as if a view had
        ' been captured, enabling the drawing tools.
        PictureBox1.Image = Draw()
        PictureBox1.BringToFront()
        VistaCatturata = True
        AbilitaDisabilitaPulsanti()
    End Sub

    ''' <summary>
    ''' The bitmap takes the size of the client area. CopyFromScreen then copies whatever is
    ''' displayed at the control's screen position, so covering windows end up in the image. The
    ''' clone is returned through ReturnImg.
    ''' </summary>
    Public Shared Function takeSnapshot(wb As System.Windows.Forms.WebBrowser, ByRef width As Int32, ByRef height As Int32, ByRef ReturnImg As Bitmap) As Boolean
        Dim rcCli As System.Drawing.Rectangle = wb.ClientRectangle
        Dim rcWin As System.Drawing.Rectangle = wb.ClientRectangle
        Dim bmp As New Bitmap(rcWin.Width, wb.ClientRectangle.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        bmp.SetResolution(g.DpiX, g.DpiY) ' the screen's, as a new bitmap has on Windows (libgdiplus gives 0)
        g.CopyFromScreen(wb.PointToScreen(New Point(0, 0)), New Point(0, 0), New Size(wb.Width, wb.Height))
        ReturnImg = bmp.Clone()
        g.Dispose()
        bmp.Dispose()
        Return True
    End Function
    ''' <summary>
    ''' The numeric values are used directly as column numbers of M by lr.
    ''' </summary>
    Enum Elanguage
        IT = 1
        EN = 2
        ES = 3
        FR = 4
        RO = 5
    End Enum

    ''' <summary>
    ''' Exposes the language as a two-letter code. The setter ignores case; an unknown code keeps
    ''' the current language but still re-applies the labels. A Nothing value fails on ToUpper.
    ''' </summary>
    Public Property SelectedLanguage() As String
        Get
            Dim newLanguage As String = "IT"
            Select Case _selectedLanguage
                Case GSControlWebBrowser.Elanguage.IT
                    newLanguage = "IT"
                Case GSControlWebBrowser.Elanguage.EN
                    newLanguage = "EN"
                Case GSControlWebBrowser.Elanguage.ES
                    newLanguage = "ES"
                Case GSControlWebBrowser.Elanguage.FR
                    newLanguage = "FR"
                Case GSControlWebBrowser.Elanguage.RO
                    newLanguage = "RO"
            End Select
            Return newLanguage

        End Get
        Set(ByVal Value As String)
            Select Case Value.ToUpper
                Case "IT"
                    _selectedLanguage = GSControlWebBrowser.Elanguage.IT
                Case "EN"
                    _selectedLanguage = GSControlWebBrowser.Elanguage.EN
                Case "ES"
                    _selectedLanguage = GSControlWebBrowser.Elanguage.ES
                Case "FR"
                    _selectedLanguage = GSControlWebBrowser.Elanguage.FR
                Case "RO"
                    _selectedLanguage = GSControlWebBrowser.Elanguage.RO
            End Select
            traduci()
        End Set
    End Property


    Private Sub ControlWebBrowser_QueryContinueDrag(sender As Object, e As QueryContinueDragEventArgs) Handles MyBase.QueryContinueDrag

    End Sub

    Private Sub PictureBox1_QueryContinueDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles PictureBox1.QueryContinueDrag

    End Sub

    Private Sub WebBrowser1_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser1.Navigated

        Dim contenuto As String = WebBrowser1.DocumentText
        If contenuto.Contains("document.body.clientWidth") Then

        End If
    End Sub

    
End Class
End Namespace
