Imports System.Globalization
' Address lookup the general data form calls (licensed users only): it asks the geocoding
' service named by the GeocodeUrl application setting (this machine by default) for the address
' and reads "latitude,longitude" from its answer.
Namespace Global.Dormeto.Framework.Geocode
    Public Class LatLon
        Public Property Latitude As Double
        Public Property Longitude As Double
    End Class

    Public Class Geocod
        Public Function GetLatLongFromAddress(address As String) As LatLon
            Dim url As String = System.Configuration.ConfigurationManager.AppSettings("GeocodeUrl")
            If String.IsNullOrEmpty(url) Then url = "http://127.0.0.1:8093/geocode?address="
            Using wc As New System.Net.WebClient
                Dim parts = wc.DownloadString(url & Uri.EscapeDataString(address)).Split(","c)
                Return New LatLon With {.Latitude = Double.Parse(parts(0), CultureInfo.InvariantCulture),
                                        .Longitude = Double.Parse(parts(1), CultureInfo.InvariantCulture)}
            End Using
        End Function
    End Class
End Namespace
