Imports System.Reflection
Imports ESD

''' <summary>
''' The program as Module_Main starts it (the update and licence objects), then its MDI shown
''' unlicensed; message boxes are closed and their texts kept.
''' </summary>
Public Class Programma
    Implements IDisposable

    Public ReadOnly Mdi As MDI
    Public ReadOnly Messaggi As New List(Of String)
    Public ReadOnly Errori As New List(Of Exception)
    Private ReadOnly _timer As New Timer With {.Interval = 100}

    Public Sub New()
        AddHandler _timer.Tick, AddressOf ChiudiMessaggi
        ' As Module_Main: errors of the event handlers go to the program's handler.
        AddHandler Application.ThreadException, AddressOf Errore
        _timer.Start()
        ClassPub.Aggiornamenti = New Class_Aggiornamenti("ESD", "Slope Design", 54)
        ClassRegistrazione.LicenzaGPA_WP = New RenbeRel.Class_WPActivation
        ClassRegistrazione.LicenzaGPA_WP.Init("54", "EN-US", ClassRegistrazione.URLPATH)
        Mdi = New MDI()
        Mdi.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>The name the user types in the next file dialog (Nothing: the user cancels it).</summary>
    Public NomeFile As String
    ''' <summary>The filters of the file dialogs shown.</summary>
    Public ReadOnly Filtri As New List(Of String)
    ''' <summary>Other windows shown, each closed once seen.</summary>
    Public ReadOnly Finestre As New List(Of String)
    ''' <summary>The language the user picks in the language dialog (Nothing: the dialog is closed).</summary>
    Public Lingua As String

    Private ReadOnly _passiEsploratore As New Queue(Of Func(Of Form, Boolean))
    Private _limitePassi As Date

    ''' <summary>The user's steps in the cloud explorer when it opens: the first runs on each tick
    ''' until it returns True; once none are left, or after 30 s, the explorer is closed as other
    ''' windows.</summary>
    Public Sub Esploratore(ParamArray passi() As Func(Of Form, Boolean))
        Array.ForEach(passi, AddressOf _passiEsploratore.Enqueue)
        _limitePassi = Now.AddSeconds(30)
    End Sub

    ''' <summary>Answers the dialogs open now: message boxes are closed keeping their text, a file
    ''' dialog gets NomeFile, other windows but the MDI are closed.</summary>
    Private Sub ChiudiMessaggi(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            Dim dialogo = TryCast(f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(f), FileDialog)
            If dialogo IsNot Nothing Then
                Filtri.Add(dialogo.Filter)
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
                f.DialogResult = DialogResult.No
                f.Close()
            ElseIf TypeOf f Is SelectLanguage AndAlso Lingua IsNot Nothing Then
                ' The user picks Lingua in the language dialog.
                Dim d = CType(f, SelectLanguage)
                d.ListLingue.SelectedIndex = d.ListLingue.Items.IndexOf(New Globalization.CultureInfo(Lingua).NativeName)
                d.BtnOK.PerformClick()
            ElseIf f.GetType().Name = "GDBExplorer" AndAlso _passiEsploratore.Count > 0 Then
                Try
                    If Now > _limitePassi Then
                        _passiEsploratore.Clear()
                    ElseIf _passiEsploratore.Peek()(f) Then
                        _passiEsploratore.Dequeue()
                    End If
                Catch ex As Exception
                    Errori.Add(ex)
                    _passiEsploratore.Clear()
                End Try
            ElseIf f IsNot Mdi AndAlso f.Visible AndAlso f.Modal Then
                Finestre.Add(f.GetType().Name)
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>The MDI's open project.</summary>
    Public ReadOnly Property Progetto As ClassProgetto
        Get
            Return CType(GetType(MDI).GetField("_currentProject", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Mdi), ClassProgetto)
        End Get
    End Property

    ''' <summary>The user clicks tab i of the docking tab.</summary>
    Public Sub Scheda(ByVal i As Integer)
        Mdi.C1DockingTab1.SelectedIndex = i
        Try
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Mdi.C1DockingTab1, {EventArgs.Empty})
        Catch ex As TargetInvocationException
            ' As in the program, an error of the handler goes to the thread's error handler.
            Errori.Add(ex.InnerException)
        End Try
        Application.DoEvents()
    End Sub

    ''' <summary>The user clicks a ribbon button; as in the program, an error goes to the error handler.</summary>
    Public Sub Clic(ByVal b As C1.Win.C1Ribbon.RibbonItem)
        Try
            b.PerformClick()
        Catch ex As Exception
            Errori.Add(ex)
        End Try
        Application.DoEvents()
    End Sub

    ''' <summary>The user types a project: general data and the section of a 10 m embankment.</summary>
    Public Sub ScriviProgetto()
        With Mdi.UserControlDatiGenerali2
            .TbAccMax.Text = "0.2" : .TbCoeffSiSmOrizz.Text = "0.1" : .TbCoeffSiSmaVert.Text = "0.05"
            .TB_FS_SP.Text = "1.3" : .TB_FS_SV.Text = "1.3" : .TB_FS_SRS.Text = "1.2" : .TB_FS_SF.Text = "100"
        End With
        With Mdi.UserControlGeometria2
            .TBRS.Text = "20" : .TBb1.Text = "6" : .TBH.Text = "10" : .TBFranco.Text = "2"
            .TBAngoloMonte.Text = "30" : .TBAngoloValle.Text = "30" : .TBPianoCampagna.Text = "0"
            .TBPUVSaturo.Text = "20" : .TBPUVAcqua.Text = "10" : .TBPUVAsciutto.Text = "18"
            .TBFiCD.Text = "30" : .TBFiCU.Text = "25" : .TBCoesioneCD.Text = "0" : .TBCoesioneCU.Text = "0"
            .TBPermeabilitaVert.Text = "0.0001" : .TBPermeabilitaOrizz.Text = "0.0001" : .TBCostanteBling.Text = "1"
        End With
    End Sub

    Private Sub Errore(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Errori.Add(e.Exception)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Errore
        _timer.Stop()
        Mdi.Dispose()
        _timer.Dispose()
    End Sub
End Class
