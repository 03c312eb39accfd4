Imports System.Linq
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports PericolositaSismicaBase
Imports Xunit

' The tests drive one program window at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window against the local hazard service (started once, on a free
''' port of 127.0.0.1) and reaches the window's own members.
''' </summary>
Friend Module Sito

    Private _servizio As HttpListener

    Friend Function NuovaFinestra() As MDI
        If _servizio Is Nothing Then
            Dim port As Integer = PortaLibera()
            _servizio = SeismicService.Server.Start(port)
            PericolositaSismicaBase.My.MySettings.Default.Item("ParametriSismici_com_dormeto_www_Service") = "http://127.0.0.1:" & port & "/Service.asmx"
        End If
        Dim f As New MDI()
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A free port of 127.0.0.1 for a stand-in server.</summary>
    Friend Function PortaLibera() As Integer
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function

    ''' <summary>Closes the window without the save prompt.</summary>
    Friend Sub Chiudi(ByVal f As MDI)
        GetType(MDI).GetField("_fileModificato", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f, False)
        f.Close()
    End Sub

    Friend Function Campo(ByVal f As MDI, ByVal nome As String) As Object
        Dim fi = GetType(MDI).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance)
        If fi IsNot Nothing Then Return fi.GetValue(f)
        Return GetType(MDI).GetProperty(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
    End Function

    Friend Function Chiama(ByVal f As MDI, ByVal nome As String, ParamArray args() As Object) As Object
        Return GetType(MDI).GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(f, args)
    End Function

    Friend Function Progetto(ByVal f As MDI) As ClassProgetto
        Return CType(Campo(f, "_prj"), ClassProgetto)
    End Function

    ''' <summary>Types the site in the coordinates box and presses Calcola.</summary>
    Friend Sub Calcola(ByVal f As MDI, ByVal lat As String, ByVal lng As String)
        f.C1TextBoxLat.Value = lat
        f.C1TextBoxLng.Value = lng
        f.C1ButtonCalcola.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Answers the modal windows the program opens next, one action for each window in turn.</summary>
    Friend Sub Rispondi(ParamArray azioni As Action(Of Form)())
        Dim n As Integer = 0, ultima As Form = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso Not x.IsDisposed AndAlso x IsNot ultima)
                               If d Is Nothing Then Return
                               ultima = d
                               n += 1
                               If n = azioni.Length Then t.Dispose()
                               azioni(n - 1)(d)
                           End Sub
        t.Start()
    End Sub

    Friend Function Controlli(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(Controlli(x)))
    End Function

    ''' <summary>Types the name in a file dialog and confirms.</summary>
    Friend Sub NomeFile(ByVal d As Form, ByVal nome As String)
        Controlli(d).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = nome
        d.AcceptButton.PerformClick()
    End Sub

End Module
