Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports Dormeto.WebBrowser
Imports Xunit

''' <summary>The map control on a form, with the geocoding stand-in on a free port.</summary>
Public Class MappaTests
    Implements IDisposable

    ''' <summary>
    ''' The listener started on the probed port; Dispose stops it, and the last test stops it
    ''' earlier so that a lookup meets no service.
    ''' </summary>
    Private ReadOnly _server As HttpListener
    Private ReadOnly _form As New Form
    Private ReadOnly _mappa As New GSControlWebBrowser

    Public Sub New()
        ' Binding to port 0 lets the system choose a free loopback port; the probe is stopped at
        ' once so the listener started next can take that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        _server = GeocodingServer.Program.Start(port, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "gazetteer.txt"))
        ' The control's geocode address setting is pointed at the local listener before any
        ' Navigate call, so lookups by place name reach it.
        Global.Localizzazione.My.MySettings.Default("Localizzazione_net_virtualearth_dev_GeocodeService") = "http://127.0.0.1:" & port & "/webservices/v1/geocodeservice/GeocodeService.svc"
        ' Showing the form and pumping messages once gives the browser control a live window
        ' before a test navigates.
        _form.Controls.Add(_mappa)
        _form.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so each test gets its
    ''' own port, listener and form.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _form.Dispose()
        _server.Stop()
    End Sub

    ''' <summary>Runs azione and gives the text of the message box it shows (closing it), or Nothing.</summary>
    Private Function Messaggio(ByVal azione As Action) As String
        Dim testo As String = Nothing
        ' A WinForms timer ticks through the UI message loop, which keeps running while a modal
        ' box is up inside azione, so the tick can read and close the box; without it azione would
        ' never return.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f IsNot _form Then
                                       ' The form found must have a non-public instance field
                                       ' named msgbox_text; its value becomes the result.
                                       testo = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                       f.Close()
                                       ' The timer is not stopped, so a later box would be closed
                                       ' on a later tick; testo then holds the last text read.
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        azione()
        t.Dispose()
        Return testo
    End Function

    <Fact>
    Public Sub Navigate_PlaceCentresTheMapOnWhatTheServiceFinds()
        Dim completata As Boolean = False
        ' The flag records that the page finished loading, and the last assert requires this
        ' before Navigate returns.
        AddHandler _mappa.getWebBrowser().DocumentCompleted, Sub() completata = True
        ' The place is written "street;city"; 41.1209, 16.8698 and zoom 14 are what the control
        ' reads back from the page after the listener's answer.
        _mappa.Navigate("Via Roma;Bari", True, Nothing, False)
        Dim pagina = _mappa.getWebBrowser().Document
        Assert.Equal(41.1209, pagina.Latitudine)
        Assert.Equal(16.8698, pagina.Longitudine)
        Assert.Equal(14, pagina.Zoom)
        Assert.True(completata)
    End Sub

    <Fact>
    Public Sub Navigate_PointAndSetZoomAreReadBack()
        ' Coordinates given with a decimal comma come back as 41.12 and 16.875, so the comma is
        ' read as the decimal separator.
        _mappa.Navigate("41,12", "16,875", True, Nothing, False)
        Dim pagina = _mappa.getWebBrowser().Document
        Assert.Equal(41.12, pagina.Latitudine)
        Assert.Equal(16.875, pagina.Longitudine)
        Assert.Equal(14, pagina.Zoom)
        ' pagina is the same document object, so its Zoom reads live page state and changes to 12
        ' without a new fetch.
        _mappa.getWebBrowser().Document.InvokeScript("SetZoom", New Object() {12})
        Assert.Equal(12, pagina.Zoom)
    End Sub

    <Fact>
    Public Sub PinsAndPolygon_TakeTheToolbarColoursAndGoWithTheNextNavigation()
        _mappa.Navigate("42.35", "13.4", True, Nothing, False)
        For i As Integer = 1 To 4
            ' Pin i sits at latitude 42.3 + i/100 and carries number i + 1, giving pins numbered 2
            ' to 5 at 42.31 to 42.34.
            _mappa.getWebBrowser().Document.InvokeScript("AddPushPin", New Object() {42.3F + i / 100, 13.4F, "", "", False, i + 1})
        Next
        _mappa.ComboBox1.Text = "0%"
        ' "0%" gives 100 here and "40%" gives 60 on the fill alpha, so the value is 100 minus the
        ' percentage.
        Assert.Equal(100, _mappa.getTrasparenza())
        _mappa.ComboBox1.Text = "40%"
        Dim bordo As Color = _mappa.getBorderColor()
        Dim riempimento As Color = Color.FromArgb(_mappa.getTrasparenza(), _mappa.getFillColor())
        ' Both colours go to the page as "A,R,G,B" strings.
        _mappa.getWebBrowser().Document.InvokeScript("AddPoly2", New Object() {
            String.Format("{0},{1},{2},{3}", bordo.A, bordo.R, bordo.G, bordo.B),
            String.Format("{0},{1},{2},{3}", riempimento.A, riempimento.R, riempimento.G, riempimento.B)})
        Dim pagina = _mappa.getWebBrowser().Document
        Assert.Equal({2, 3, 4, 5}, pagina.Poligono.Select(Function(p) p.Numero).ToArray())
        ' The third vertex is the third pin, 42.3 + 3/100; five decimals allow for the Single it
        ' was built from.
        Assert.Equal(42.33, pagina.Poligono(2).Latitudine, 5)
        Assert.Equal(bordo.ToArgb(), pagina.ColoreBordo.ToArgb())
        Assert.Equal(60, pagina.ColoreRiempimento.A)
        Assert.Equal(_mappa.getFillColor().R, pagina.ColoreRiempimento.R)
        ' A new navigation loads a fresh page, so the pins added above do not carry over.
        _mappa.NavigateUrl("")
        Assert.Empty(_mappa.getWebBrowser().Document.Puntine)
    End Sub

    <Fact>
    Public Sub CatturaVista_TheCroppedViewBecomesTheDrawingsBackground()
        _mappa.Navigate("41,12", "16,875", True, Nothing, False)
        _mappa.CmdCatturaVista_click(Nothing, EventArgs.Empty)
        Dim vista = DirectCast(_mappa.Container(0), Image)
        Dim browser = _mappa.getWebBrowser()
        ' Worked case: width 300 and height 200 give CInt(300/235*100) = 128, then 160*128/100 =
        ' 204.8, rounded to 205.
        Assert.Equal(CInt((browser.Height - 40) * CInt(browser.Width / (browser.Width - 65) * 100) / 100), vista.Height)
        Assert.False(_mappa.CmdCatturaVista.Enabled)
    End Sub

    <Fact>
    Public Sub Disegno_RepaintsWhileDraggingLeaveNoBitmapsBehind()
        ' The 1000x1000 bitmap takes index 0 as the captured background; the rectangle started
        ' next is drawn over it.
        _mappa.Container.Add(New Bitmap(1000, 1000))
        _mappa.StartRect(10, 10, 1, Color.Black, Color.Red, 100)
        _mappa.PictureBox1.BringToFront()
        Dim processo = Diagnostics.Process.GetCurrentProcess()
        Dim prima As Long = processo.WorkingSet64
        ' Fifty moves with a synchronous Refresh each force fifty paints; keeping two 4 MB bitmaps
        ' per paint would add about 400 MB, well past the 100 MB allowed.
        For i As Integer = 1 To 50
            _mappa.MMove(20 + i, 20 + i)
            _mappa.PictureBox1.Refresh()
        Next
        processo.Refresh()
        ' Each paint of a 1000x1000 capture makes two 4 MB bitmaps.
        Assert.InRange(processo.WorkingSet64 - prima, Long.MinValue, 100000000L)
    End Sub

    <Fact>
    Public Sub Disegno_ShapesDraggedUpAndLeftCoverTheDraggedArea()
        ' Index 0 is the background, index 1 the rectangle dragged from 200,200 up to 100,100,
        ' index 2 the text dragged from 290,290 up to 210,210.
        _mappa.Container.Add(New Bitmap(300, 300))
        _mappa.StartRect(200, 200, 1, Color.Black, Color.Red, 100)
        _mappa.MMove(100, 100)
        _mappa.StartText(290, 290, 1, Color.Blue, Color.White, 100)
        _mappa.MMove(210, 210)
        DirectCast(_mappa.Container(2), GSControlWebBrowser.MyText).Testo = "XXXX"
        DirectCast(_mappa.Container(2), GSControlWebBrowser.MyText).Fnt = "DejaVu Sans"
        Dim disegno = DirectCast(_mappa.Draw(), Bitmap)
        ' 150,150 lies between the start and end points of the reversed drag, so the red fill must
        ' cover it.
        Assert.Equal(Color.Red.ToArgb(), disegno.GetPixel(150, 150).ToArgb())
        ' Some pixel in the band x 210 to 289, y 210 to 229 must carry blue from the text drawn
        ' inside its reversed drag area.
        Assert.True(Enumerable.Range(210, 80).Any(Function(x) Enumerable.Range(210, 20).Any(Function(y) disegno.GetPixel(x, y).B > 0)))
        ' Deleting at the rectangle's point removes only the rectangle, leaving the background and
        ' the text.
        _mappa.Delete(150, 150)
        Assert.Equal(2, _mappa.Container.Count)
    End Sub

    <Fact>
    Public Sub Navigate_EmptyOrUnknownPlaceGetsTheControlsMessage()
        ' An empty name gets the same message form as an unknown one, with empty quotes.
        Assert.Equal("No place found for ''", Messaggio(Sub() _mappa.Navigate("", True, Nothing, False)))
        Assert.Equal("No place found for 'Atlantide'", Messaggio(Sub() _mappa.Navigate("Atlantide", True, Nothing, False)))
        ' A failed lookup leaves the page's latitude at 0.
        Assert.Equal(0.0, _mappa.getWebBrowser().Document.Latitudine)
        _server.Stop()
        ' With the listener stopped only the presence of a message is checked, since its text is
        ' not fixed here.
        Assert.NotNull(Messaggio(Sub() _mappa.Navigate("Roma", True, Nothing, False)))
    End Sub
End Class
