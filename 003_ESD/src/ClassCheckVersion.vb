''' <summary>
''' Wraps an activation object's update check behind ICheckVersion. It copies the results into
''' fields that the read-only properties expose, and raises the complete event with the same values.
''' CheckAsyncUpdates runs the check on a BackgroundWorker and raises the event from
''' RunWorkerCompleted. CheckUpdates runs inline until a CheckAsyncUpdates call switches the
''' instance to asynchronous mode; after that, every later call uses a worker too. Exceptions inside
''' the check are not rethrown; their messages pile up in Errore, which is never cleared.
''' </summary>
Public Class ClassCheckVersion
    Implements ESD.ICheckVersion
    ''' <summary>
    ''' Declared Private but implements the interface event, so consumers subscribe through an
    ''' ICheckVersion reference.
    ''' </summary>
    Private Event complete As ICheckVersion.CompleteHandler Implements ESD.ICheckVersion.complete
    Private _errore As String
    Private _aggiornabile As Boolean
    Private _versioneAggiornamento As String
    Private _urlDownload As String
    Private _isInizialized As Boolean = False
    Private _expire As DateTime
    Private _indexMirror As Integer
    Private lastVersion As String
    Private _async As Boolean
    Private LicenzaGPA_WP As RenbeRel.Class_WPActivation
    Private completeCaller As CompleteDelegate
    Private Delegate Sub AsyncMethodCaller()
    Public Delegate Sub CompleteDelegate(sender As Object, e As CheckVersionEventArgs)

    ''' <summary>
    ''' The instance starts synchronous because _async ends False. versioneAttuale must hold four
    ''' dot-separated integers for checkv to get past its parsing.
    ''' </summary>
    Public Sub New(ByRef LicenzaGPA_WP As RenbeRel.Class_WPActivation, versioneAttuale As String)

        Me._async = True
        Me.LicenzaGPA_WP = LicenzaGPA_WP

        Me._indexMirror = 0
        Me._errore = ""
        Me.lastVersion = versioneAttuale
        Me._async = False
    End Sub
    Public Sub CheckUpdates() Implements ICheckVersion.CheckUpdates
        If Me._async = True Then
            Dim worker As New System.ComponentModel.BackgroundWorker()
            AddHandler worker.DoWork, Sub(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
                                          Me.checkv()
                                      End Sub
            AddHandler worker.RunWorkerCompleted, Sub(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
                                                      CallbackMethod()
                                                  End Sub
            ' RunWorkerCompleted goes through the synchronization context captured here, so a
            ' check started on a UI thread delivers the complete event on that thread.
            worker.RunWorkerAsync()
        Else
            Me.checkv()
            ' The inline path sets IsInizialized too, but catches no handler exceptions, which
            ' reach the caller.
            Me._isInizialized = True
            RaiseEvent complete(Me, New CheckVersionEventArgs(Me._aggiornabile, Me._versioneAggiornamento, Me._urlDownload, Me._expire))
        End If
    End Sub

    Public Sub CheckAsyncUpdates() Implements ICheckVersion.CheckAsyncUpdates
        Me._async = True
        Dim worker As New System.ComponentModel.BackgroundWorker()
        AddHandler worker.DoWork, Sub(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
                                      Me.checkv()
                                  End Sub
        AddHandler worker.RunWorkerCompleted, Sub(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
                                                  CallbackMethod()

                                              End Sub
        worker.RunWorkerAsync()
    End Sub

    Private Sub CallbackMethod()
        ' Set before raising, so handlers already see IsInizialized as True. It means a check
        ' finished, not that it succeeded, since it is set even after checkv recorded an error.
        Me._isInizialized = True
        Try
            RaiseEvent complete(Me, New CheckVersionEventArgs(Me._aggiornabile, Me._versioneAggiornamento, Me._urlDownload, Me._expire))
        Catch ex As Exception
            ' Messages accumulate separated by line breaks, with no leading break before the
            ' first.
            If Me._errore.Length > 0 Then
                Me._errore += vbNewLine
            End If
            Me._errore += ex.Message
        End Try
    End Sub


    Private Function checkv() As Boolean
        Try


            ' Runs before the version parse below, so this call happens even when the parse then
            ' fails.
            LicenzaGPA_WP.CheckUpdates()
            Dim versione() As String = Me.lastVersion.Split("."c)
            Dim major As Integer = CInt(versione(0))
            Dim minor As Integer = CInt(versione(1))
            Dim build As Integer = CInt(versione(2))
            Dim revision As Integer = CInt(versione(3))
            Me._aggiornabile = False
            Me._aggiornabile = LicenzaGPA_WP.UpdateAvailable
            Me._versioneAggiornamento = LicenzaGPA_WP.UpdateVersion
            Me._urlDownload = LicenzaGPA_WP.UpdateLinkExe
            Me._expire = LicenzaGPA_WP.ExpirationForuser
            Return Me._aggiornabile
        Catch err As Exception
            If _errore.Length > 0 Then
                _errore += vbNewLine
            End If
            _errore += err.Message
        End Try
        ' Reached only after an exception, so False here means the check failed, not that no
        ' update exists.
        Return False
    End Function
    Public ReadOnly Property Aggiornabile As Boolean Implements ICheckVersion.Aggiornabile
        Get
            Return Me._aggiornabile
        End Get
    End Property

    Public ReadOnly Property VersioneAggiornmento As String Implements ICheckVersion.VersioneAggiornmento
        Get
            Return Me._versioneAggiornamento
        End Get
    End Property

    Public ReadOnly Property UrlDownload As String Implements ICheckVersion.UrlDownload
        Get
            Return Me._urlDownload
        End Get
    End Property

    Public ReadOnly Property IsInizialized As Boolean Implements ICheckVersion.IsInizialized
        Get
            Return Me._isInizialized
        End Get
    End Property

    Public ReadOnly Property IsAsync As Boolean Implements ICheckVersion.IsAsync
        Get
            Return Me._async
        End Get
    End Property

    Public ReadOnly Property AggiornamentoScadeIl As Date Implements ICheckVersion.AggiornamentoScadeIl
        Get
            Return Me._expire
        End Get
    End Property
    Public ReadOnly Property Errore As String Implements ICheckVersion.Errore
        Get
            Return Me._errore
        End Get
    End Property


    Private Structure InfoProgram
        Public Flags As Integer
        Public Name As String
        Public Path As String
        Public Major As Integer
        Public Minor As Integer
        Public Build As Integer
        Public Revision As Integer
        Public Company As String
        Public Description As String
    End Structure
End Class
