''' <summary>
''' The browser of GSControlWebBrowser. Besides showing the map page (the PaginaMappa setting), it
''' keeps that page's work in its own Document: a navigation to the page centres the map on the
''' point asked (latlng) or on the place the geocoding service finds (dest), at the zoom asked,
''' and the page's scripts AddPushPin, AddPoly2 and SetZoom add the pins and the polygon and set
''' the zoom. So the map's centre, zoom, pins and polygon can be read back also where the browser
''' shows no page.
''' </summary>
Public Class BrowserMappa
    Inherits System.Windows.Forms.WebBrowser

    Private _pagina As New PaginaMappa(Me)

    Public Shadows ReadOnly Property Document As PaginaMappa
        Get
            Return _pagina
        End Get
    End Property

    ''' <summary>
    ''' Every navigation opens a new page. A place the service can't find leaves the page
    ''' uncentred and the service's error goes to the caller.
    ''' </summary>
    Public Shadows Sub Navigate(ByVal url As String)
        MyBase.Navigate(url)
        _pagina = New PaginaMappa(Me)
        Try
            _pagina.Apri(url)
        Finally
            OnDocumentCompleted(New WebBrowserDocumentCompletedEventArgs(Nothing))
        End Try
    End Sub
End Class

''' <summary>
''' The map page of BrowserMappa: its centre, zoom, pins and polygon. The scripts also go to the
''' page the browser shows, where there is one.
''' </summary>
Public Class PaginaMappa
    Private ReadOnly _browser As System.Windows.Forms.WebBrowser
    Public Latitudine, Longitudine As Double
    Public Zoom As Integer
    Public ReadOnly Puntine As New List(Of Puntina)
    ''' <summary>AddPoly2's polygon: through the pins, with its border and fill colours.</summary>
    Public Poligono As Puntina()
    Public ColoreBordo, ColoreRiempimento As Color

    Friend Sub New(ByVal browser As System.Windows.Forms.WebBrowser)
        _browser = browser
    End Sub

    Friend Sub Apri(ByVal url As String)
        Dim q = System.Web.HttpUtility.ParseQueryString(If(url.Contains("?"), url.Substring(url.IndexOf("?"c) + 1), ""))
        If q("latlng") IsNot Nothing Then
            Dim p() As String = q("latlng").Split("|"c)
            Latitudine = Val(p(0))
            Longitudine = Val(p(1))
        ElseIf q("dest") IsNot Nothing Then
            Dim richiesta As New net.virtualearth.dev.GeocodeRequest With {.Query = q("dest")}
            Dim luogo = New net.virtualearth.dev.GeocodeService().Geocode(richiesta).Results(0).Locations(0)
            Latitudine = luogo.Latitude
            Longitudine = luogo.Longitude
        End If
        If q("zoom") IsNot Nothing Then Zoom = CInt(q("zoom"))
    End Sub

    Public ReadOnly Property Title As String
        Get
            Dim html = _browser.Document
            Return If(html Is Nothing, "", html.Title)
        End Get
    End Property

    ''' <summary>
    ''' AddPushPin(lat, lng, ., ., ., number), AddPoly2("A,R,G,B" border, "A,R,G,B" fill),
    ''' SetZoom(level).
    ''' </summary>
    Public Function InvokeScript(ByVal nome As String, ByVal argomenti() As Object) As Object
        Select Case nome
            Case "AddPushPin"
                Puntine.Add(New Puntina With {.Latitudine = CDbl(argomenti(0)), .Longitudine = CDbl(argomenti(1)), .Numero = CInt(argomenti(5))})
            Case "AddPoly2"
                Poligono = Puntine.ToArray()
                ColoreBordo = Colore(argomenti(0))
                ColoreRiempimento = Colore(argomenti(1))
            Case "SetZoom"
                Zoom = CInt(argomenti(0))
        End Select
        Dim html = _browser.Document
        Return If(html Is Nothing, Nothing, html.InvokeScript(nome, argomenti))
    End Function

    Private Shared Function Colore(ByVal argb As Object) As Color
        Dim c() As String = CStr(argb).Split(","c)
        Return Color.FromArgb(CInt(c(0)), CInt(c(1)), CInt(c(2)), CInt(c(3)))
    End Function
End Class

Public Class Puntina
    Public Latitudine, Longitudine As Double
    Public Numero As Integer
End Class
