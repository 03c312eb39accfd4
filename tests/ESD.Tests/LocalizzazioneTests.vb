Imports System.Net
Imports System.Net.Sockets
Imports ESD
Imports Xunit

''' <summary>
''' Each test starts a geocoding server on a free loopback port, points the map library at it and
''' reads the centred coordinates back from the map page's document.
''' </summary>
Public Class LocalizzazioneTests

    <Fact>
    Public Sub Localizza_DescriptionOrCoordinatesCentreTheMap()
        ' Port 0 lets the system pick a free port; the listener is stopped at once so the server
        ' can bind that port.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        ' The server answers from the gazetteer file in the test output folder, and the expected
        ' coordinates for "Bari, BA" are the ones it returns.
        Dim server = GeocodingServer.Program.Start(port, IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "gazetteer.txt"))
        ' The map library's setting (a program's .config) points at the stand-in.
        Dim impostazioni = CType(GetType(Dormeto.WebBrowser.GSControlWebBrowser).Assembly.GetType("Localizzazione.My.MySettings").GetProperty("Default").GetValue(Nothing), System.Configuration.ApplicationSettingsBase)
        ' The settings object is reached by reflection in the map library's assembly, so its
        ' geocode client builds requests to this loopback address and port rather than to the
        ' configured service.
        impostazioni("Localizzazione_net_virtualearth_dev_GeocodeService") = "http://127.0.0.1:" & port & "/webservices/v1/geocodeservice/GeocodeService.svc"
        ' Finally stops the server even when an assertion fails, freeing the port for later runs.
        Try
            Using p As New Programma()
                p.Mdi.UserControlLocalizzazione1.TbDescrizioneZona.Text = "Bari, BA"
                p.Mdi.BtnLocalizzazione.PerformClick()
                Dim pagina = p.Mdi.GsControlWebBrowser1.getWebBrowser().Document
                Assert.Equal(41.1171, pagina.Latitudine)
                Assert.Equal(16.8719, pagina.Longitudine)

                ' A short description: the map goes to the coordinates.
                p.Mdi.UserControlLocalizzazione1.TbDescrizioneZona.Text = ""
                ' With the description emptied, the click centres the map on the typed latitude
                ' and longitude instead of geocoding.
                p.Mdi.UserControlLocalizzazione1.TbLatitudine.Text = "45.5"
                p.Mdi.UserControlLocalizzazione1.TbLongitudine.Text = "9.25"
                p.Mdi.BtnLocalizzazione.PerformClick()
                pagina = p.Mdi.GsControlWebBrowser1.getWebBrowser().Document
                Assert.Equal(45.5, pagina.Latitudine)
                Assert.Equal(9.25, pagina.Longitudine)
                ' The same click also copies the typed latitude into the project's location data.
                Assert.Equal(45.5, p.Progetto.Localizzazione.Latitudine)
            End Using
        Finally
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub PaginaLocalizzazione_KeepsTheWindowItWasMadeWith()
        ' A window made anew while the page loads left, under Mono, the site boxes deaf to clicks
        ' and the page blank when selected again.
        Using f As New Form(), pagina As New UserControlLocalizzazione()
            ' The handler counts window handles created for the page; exactly one means showing
            ' the form never rebuilt the window.
            Dim fatte As Integer
            AddHandler pagina.HandleCreated, Sub() fatte += 1
            f.Controls.Add(pagina)
            f.Show()
            ' DoEvents pumps the pending messages, so any deferred re-creation would already be
            ' counted when the assert runs.
            Application.DoEvents()
            Assert.Equal(1, fatte)
        End Using
    End Sub

End Class
