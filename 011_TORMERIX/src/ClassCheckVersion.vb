' Asks an activation object for update information and exposes the result through the read-only
' properties and the complete event. CheckUpdates runs critical_DoWork on the caller's thread
' unless CheckAsyncUpdates has switched on asynchronous mode; CheckAsyncUpdates runs it on a
' BackgroundWorker and raises complete from the completion handler. critical_DoWork copies the
' update flag, version, download link and expiry date into fields. Failures are appended to the
' error text instead of being thrown.
Imports DG
Imports System.ComponentModel
Imports System.Deployment.Application
Imports System.Windows.Forms.Application
Imports System.IO.File
Imports Microsoft.VisualBasic.FileIO
Imports System.IO.Directory
Imports RenbeRel

Public Class ClassCheckVersion
    Implements ICheckVersion
    Public Event complete As ICheckVersion.CompleteHandler Implements ICheckVersion.complete
#Region "Public properties"
    ''' <summary>
    ''' _IsAsync is set True and then False again, so a new instance starts in synchronous mode
    ''' until CheckAsyncUpdates is called.
    ''' </summary>
    Public Sub New(ByRef LicenzaGPA_WP As RenbeRel.Class_WPActivation, versioneAttuale As String)
        _IsInitialized = False
        _IsAsync = True
        _Errore = ""
        StatoControllo = 0
        _VersioneAttuale = versioneAttuale
        LicenzaGPA = LicenzaGPA_WP
        _IsAsync = False
    End Sub
    Public Sub CheckUpdates() Implements ICheckVersion.CheckUpdates
        ' After CheckAsyncUpdates has run once, this method also hands the work to a background
        ' worker.
        If _IsAsync Then
            Dim backgroundWorker1 As New BackgroundWorker
            AddHandler backgroundWorker1.DoWork, AddressOf critical_DoWork
            AddHandler backgroundWorker1.RunWorkerCompleted, AddressOf CheckVersion_RunWorkerCompleted
            backgroundWorker1.RunWorkerAsync()
        Else
            ' The event fires on the caller's thread right after the work, with whatever the
            ' fields hold even if the work failed.
            critical_DoWork()
            _IsInitialized = True
            RaiseEvent complete(Me, New CheckVersionEventArgs(AggiornamentoDisponibile, _VersioneAggiornmento, _URLDOWNLOAD, AppScadeIl))
        End If
    End Sub
    ''' <summary>
    ''' Leaves the instance in asynchronous mode; each call creates its own worker, so overlapping
    ''' calls write to the same fields.
    ''' </summary>
    Public Sub CheckAsyncUpdates() Implements ICheckVersion.CheckAsyncUpdates
        _IsAsync = True
        Dim backgroundWorker1 As New BackgroundWorker
        AddHandler backgroundWorker1.DoWork, AddressOf critical_DoWork
        AddHandler backgroundWorker1.RunWorkerCompleted, AddressOf CheckVersion_RunWorkerCompleted
        backgroundWorker1.RunWorkerAsync()
    End Sub
    Private Structure VersionRecord
        Dim Id As Integer
        Dim Label As String
        Dim Text As String
        Dim Number As Integer
        Dim Index As Integer
        Dim Level As Integer
        Dim Rank As Integer
        Dim Title As String
        Dim Note As String
    End Structure

    ''' <summary>
    ''' Has no parameters yet can be attached to RunWorkerCompleted through relaxed delegate
    ''' conversion. An exception thrown by a complete handler is caught and added to the error text.
    ''' </summary>
    Private Sub CheckVersion_RunWorkerCompleted()
        _IsInitialized = True
        Try
            RaiseEvent complete(Me, New CheckVersionEventArgs(AggiornamentoDisponibile, _VersioneAggiornmento, _URLDOWNLOAD, AppScadeIl))
        Catch ex As Exception
            If _Errore.Length > 0 Then _Errore += ""
            _Errore += ex.Message
        End Try
    End Sub
    Private Delegate Sub Callback()
    ''' <summary>
    ''' Returns the update flag, or False after any exception, which leaves earlier field values in
    ''' place.
    ''' </summary>
    Private Function critical_DoWork() As Boolean
        Try
            LicenzaGPA.CheckUpdates()
            ' A version with fewer than four dot-separated parts, such as "1.2.3", or with a
            ' non-numeric part throws here and goes to the Catch before any update field is
            ' refreshed.
            Dim ver As String() = _VersioneAttuale.Split(".")
            Dim c1 As Integer = ver(0)
            Dim c2 As Integer = ver(1)
            Dim c3 As Integer = ver(2)
            Dim c4 As Integer = ver(3)
            AggiornamentoDisponibile = False
            AggiornamentoDisponibile = LicenzaGPA.UpdateAvailable
            Me._VersioneAggiornmento = LicenzaGPA.UpdateVersion
            Dim Versione = LicenzaGPA.UpdateLinkExe
            Me._URLDOWNLOAD = Versione
            AppScadeIl = LicenzaGPA.ExpirationForuser
            Return AggiornamentoDisponibile

        Catch ex As Exception
            ' When an error is already stored, a separator phrase goes before the new message;
            ' otherwise the message becomes the whole text.
            If _Errore.Length > 0 Then
                _Errore = _Errore + " Errore verifica aggiornamenti"
            End If
            _Errore = _Errore & ex.Message

        End Try
        Return False
    End Function
    Public ReadOnly Property Aggiornabile As Boolean Implements ICheckVersion.Aggiornabile
        Get
            Aggiornabile = AggiornamentoDisponibile
        End Get
    End Property
    Public ReadOnly Property VersioneAggiornmento As String Implements ICheckVersion.VersioneAggiornmento
        Get
            VersioneAggiornmento = _VersioneAggiornmento
        End Get
    End Property
    Public ReadOnly Property UrlDownload As String Implements ICheckVersion.UrlDownload
        Get
            UrlDownload = _URLDOWNLOAD
        End Get
    End Property
    ''' <summary>
    ''' Becomes True once a check has finished, whether it succeeded or not.
    ''' </summary>
    Public ReadOnly Property IsInizialized As Boolean Implements ICheckVersion.IsInizialized
        Get
            IsInizialized = _IsInitialized
        End Get
    End Property
    Public ReadOnly Property IsAsync As Boolean Implements ICheckVersion.IsAsync
        Get
            IsAsync = _IsAsync
        End Get
    End Property

    Public ReadOnly Property AggiornamentoScadeIl As Date Implements ICheckVersion.AggiornamentoScadeIl
        Get
            AggiornamentoScadeIl = AppScadeIl
        End Get
    End Property
    Public ReadOnly Property Errore As String Implements ICheckVersion.Errore
        Get
            Errore = _Errore
        End Get
    End Property

    Public Delegate Sub CompleteDelegate(sender As Object, e As CheckVersionEventArgs)

    ''' <summary>
    ''' Set to an empty string by the constructor, so its Length can be read without a null check.
    ''' </summary>
    Private _Errore As String
    Private _URLDOWNLOAD As String
    Private _VersioneAggiornmento As String
    Private _IsAsync As Boolean
    Private _IsInitialized As Boolean
    Private AggiornamentoDisponibile As Boolean
    Private AppScadeIl As Date
    Private _VersioneAttuale As String
    Private StatoControllo As Integer
    Private LicenzaGPA As Class_WPActivation
    Private CompletoCallback As CompleteDelegate
#End Region
End Class
