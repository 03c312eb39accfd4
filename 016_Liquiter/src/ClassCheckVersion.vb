' Wraps a license-activation object's update query and reports the result through a Complete event
' carrying CheckVersionEventArgs. checkv asks that object to check for updates, then copies its
' availability, version, download link and expiration into private fields. CheckUpdates runs
' checkv on the calling thread unless async mode is set. CheckAsyncUpdates always runs checkv on a
' BackgroundWorker and raises the event from CallbackMethod when the worker finishes. Exceptions
' caught inside the check are appended, one message per line, to the text exposed by Errore.
Imports RenbeRel
Imports System.ComponentModel
Imports System

''' <summary>
''' Update results handed to Complete handlers, built from the checker's fields at the moment the
''' event is raised.
''' </summary>
Public Class CheckVersionEventArgs
    Inherits EventArgs
    Public Aggiornabile As Boolean
    Public VersioneAggiornamento As String
    Public UrlDownload As String
    Public AggiornamentoScadeIl As DateTime
    Public Sub New(aggiornabile As Boolean, versioneAggiornamento As String, urlDownload As String, AggiornamentoScadeIl As Date)
        Me.Aggiornabile = aggiornabile
        Me.VersioneAggiornamento = versioneAggiornamento
        Me.UrlDownload = urlDownload
        Me.AggiornamentoScadeIl = AggiornamentoScadeIl
    End Sub
End Class

Public Class ClassCheckVersion
  Implements ICheckVersion
  Private _errore As String = ""
  Private _aggiornabile As Boolean
  Private _versioneAggiornamento As String
  Private _urlDownload As String
  Private _isInizialized As Boolean = False
  Private _AggiornamentoScadeIl As DateTime
  Private _idSoftware As Integer = 0
  Private _versioneAttuale As String
    Private _isAsync As Boolean = True
    Private _licenzaGPA_WP As Class_WPActivation
    Public Event Complete As ICheckVersion.CompleteHandler Implements ICheckVersion.complete
    Private Delegate Sub AsyncMethodCaller()
    Private Structure InfoProgram
        Dim ID As Integer
        Dim Nome As String
        Dim DataAgg As String
        Dim V1_Major As Integer
        Dim V2_Minor As Integer
        Dim V3_Build As Integer
        Dim V4_Revision As Integer
        Dim URL As String
        Dim URLFullDownload As String
    End Structure
    Public Delegate Sub CompleteDelegate(ByVal sender As Object, ByVal e As CheckVersionEventArgs)
    Private _completato As CompleteDelegate
    ''' <summary>
    ''' Starts in synchronous mode, so CheckUpdates runs the check inline until CheckAsyncUpdates
    ''' switches this instance to background mode.
    ''' </summary>
    Public Sub New(ByRef LicenzaGPA_WP As Class_WPActivation, versioneAttuale As String)
        _versioneAttuale = versioneAttuale
        _licenzaGPA_WP = LicenzaGPA_WP
        _isAsync = False
    End Sub
    Public Sub CheckUpdates() Implements ICheckVersion.CheckUpdates
        ' _isAsync is true only after CheckAsyncUpdates has run, because the constructor clears
        ' it.
        If _isAsync Then
            Dim _updateWorker As New BackgroundWorker
            AddHandler _updateWorker.DoWork, Sub() checkv()
            AddHandler _updateWorker.RunWorkerCompleted, Sub() CallbackMethod()
            _updateWorker.RunWorkerAsync()
        Else

            checkv()
            ' This path sets IsInizialized itself, as CallbackMethod does for the worker path.
            _isInizialized = True
            RaiseEvent Complete(Me, New CheckVersionEventArgs(_aggiornabile, _versioneAggiornamento, _urlDownload, _AggiornamentoScadeIl))
        End If

    End Sub
    ''' <summary>
    ''' Also sets async mode for later CheckUpdates calls. BackgroundWorker raises
    ''' RunWorkerCompleted on the creating thread's synchronization context when one exists, such as
    ''' a UI thread, so Complete is raised there.
    ''' </summary>
    Public Sub CheckAsyncUpdates() Implements ICheckVersion.CheckAsyncUpdates
        _isAsync = True
        Dim _updateWorker As New BackgroundWorker
        AddHandler _updateWorker.DoWork, Sub() checkv()
        AddHandler _updateWorker.RunWorkerCompleted, Sub() CallbackMethod()
        _updateWorker.RunWorkerAsync()

    End Sub
    ''' <summary>
    ''' Marks the check finished before raising Complete, so handlers already see IsInizialized as
    ''' true. An exception thrown by a handler is appended to the error text instead of propagating
    ''' out of the worker callback.
    ''' </summary>
    Private Sub CallbackMethod()
        _isInizialized = True
        Try
            RaiseEvent Complete(Me, New CheckVersionEventArgs(_aggiornabile, _versioneAggiornamento, _urlDownload, _AggiornamentoScadeIl))
        Catch ex As Exception
            If _errore.Length > 0 Then _errore += vbNewLine
            _errore += ex.Message
        End Try

    End Sub
    Private Function checkv() As Boolean
        Try
            _licenzaGPA_WP.CheckUpdates()

            ' Expects four dot-separated numbers such as 1.2.3.4. Fewer parts or a non-numeric
            ' part throws here, which skips the copies below and leaves whatever values an earlier
            ' check stored.
            Dim vat() As String = _versioneAttuale.Split(".")
            Dim v1 As Integer = CInt(vat(0))
            Dim v2 As Integer = CInt(vat(1))
            Dim v3 As Integer = CInt(vat(2))
            Dim v4 As Integer = CInt(vat(3))
            _aggiornabile = False 'controlla eventuali aggiornamenti
            _aggiornabile = _licenzaGPA_WP.UpdateAvailable
            _versioneAggiornamento = _licenzaGPA_WP.UpdateVersion
            _urlDownload = _licenzaGPA_WP.UpdateLinkExe
            _AggiornamentoScadeIl = _licenzaGPA_WP.ExpirationForuser
            Return _aggiornabile
        Catch ex As Exception
            If _errore.Length > 0 Then _errore += vbNewLine
            _errore += ex.Message
        End Try
        Return False
    End Function




#Region "Public Properties"
    Public ReadOnly Property Aggiornabile As Boolean Implements ICheckVersion.Aggiornabile
        Get
            Return _aggiornabile
        End Get
    End Property
    Public ReadOnly Property VersioneAggiornmento As String Implements ICheckVersion.VersioneAggiornmento
        Get
            Return _versioneAggiornamento
        End Get
    End Property
    Public ReadOnly Property UrlDownload As String Implements ICheckVersion.UrlDownload
        Get
            Return _urlDownload
        End Get
    End Property
    Public ReadOnly Property IsInizialized As Boolean Implements ICheckVersion.IsInizialized
        Get
            Return _isInizialized
        End Get

    End Property
    Public ReadOnly Property IsAsync As Boolean Implements ICheckVersion.IsAsync
        Get
            Return _isAsync
        End Get
    End Property
    Public ReadOnly Property AggiornamentoScadeIl As DateTime Implements ICheckVersion.AggiornamentoScadeIl
        Get
            Return _AggiornamentoScadeIl
        End Get
    End Property
    Public ReadOnly Property Errore As String Implements ICheckVersion.Errore
        Get
            Return _errore
        End Get
    End Property
#End Region

End Class
