Imports System.Reflection
Imports TORMERIX

''' <summary>
''' The program as Module_Main makes it (the update and licence objects) and its main window
''' shown unlicensed; message boxes and other modal windows are closed, their texts and names kept.
''' </summary>
Friend Class Programma
    Implements IDisposable

    Public ReadOnly Finestra As MainForm2
    Public ReadOnly Messaggi As New List(Of String)
    Public ReadOnly Finestre As New List(Of String)
    Public ReadOnly Errori As New List(Of Exception)
    ''' <summary>The name the user gives the next file dialog (Nothing: it is cancelled).</summary>
    Public NomeFile As String
    ''' <summary>The answer the user gives the next message box.</summary>
    Public Risposta As DialogResult = DialogResult.No
    Private ReadOnly _timer As New Timer With {.Interval = 100}

    Public Sub New()
        AddHandler _timer.Tick, AddressOf Rispondi
        AddHandler Application.ThreadException, AddressOf Errore
        _timer.Start()
        ClassPub.Aggiornamenti = New Class_Aggiornamenti("TORMERIX", "Settings", 11)
        ClassRegistrazione.LicenzaGPA_WP = New RenbeRel.Class_WPActivation
        ClassRegistrazione.LicenzaGPA_WP.Init("11", "EN-US", ClassRegistrazione.URLPATH)
        Finestra = TORMERIX.My.MyProject.Forms.MainForm2
        Finestra.Show()
        Application.DoEvents()
    End Sub

    Private Sub Errore(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Errori.Add(e.Exception)
    End Sub

    Private Sub Rispondi(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Dim dialogo = TryCast(f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f), FileDialog)
            If dialogo IsNot Nothing Then
                Dim t = GetType(FileDialog)
                If NomeFile Is Nothing Then
                    t.GetMethod("OnClickCancelButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialogo, {Nothing, EventArgs.Empty})
                Else
                    CType(t.GetField("fileNameComboBox", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialogo), ComboBox).Text = NomeFile
                    t.GetMethod("OnClickOpenSaveButton", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dialogo, {Nothing, EventArgs.Empty})
                End If
                Continue For
            End If
            Dim campo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If campo IsNot Nothing Then
                Messaggi.Add(CStr(campo.GetValue(f)))
                f.DialogResult = Risposta
                f.Close()
            ElseIf f IsNot Finestra AndAlso f.Visible AndAlso f.Modal Then
                Finestre.Add(f.GetType().Name)
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs the message loop a while, so timers and posted events run.</summary>
    Public Sub Attendi(Optional ByVal ms As Integer = 300)
        Dim fine = Date.Now.AddMilliseconds(ms)
        While Date.Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Calls a method of the main window by name (most are its private handlers).</summary>
    Public Function Chiama(ByVal nome As String, ParamArray argomenti() As Object) As Object
        Return GetType(MainForm2).GetMethod(nome, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Finestra, argomenti)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
        RemoveHandler Application.ThreadException, AddressOf Errore
        Finestra.Dispose()
        Application.DoEvents()
    End Sub

End Class
