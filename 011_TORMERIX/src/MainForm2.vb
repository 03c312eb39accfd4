' Holds the controls and startup wiring for a Windows Forms main window, split across partial
' class files. The constructor first runs InitializeComponent, then attaches two Load handlers and
' one FormClosing handler, so BuildRibbonLayout and InitializeRibbon run only when Load fires, not
' during construction. Each form instance creates its own dialog helper, timer, tray icon and
' tooltip. The menu items, menu strip and timer are public WithEvents fields, so handlers can bind
' to them through Handles clauses. Dispose releases the _components container before passing
' control to the base form.
Partial Friend Class MainForm2
    Inherits System.Windows.Forms.Form

    Private DialogHelper As New TORMERIX.CommonDialog()
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread and starts disabled, so it does nothing
    ''' until code enables it.
    ''' </summary>
    Private _autoSaveTimer As New System.Windows.Forms.Timer()
    ''' <summary>
    ''' A NotifyIcon starts hidden and appears in the notification area only once Visible is set to
    ''' True.
    ''' </summary>
    Private _trayIcon As New System.Windows.Forms.NotifyIcon()
    Private _toolTip As New System.Windows.Forms.ToolTip()

    ''' <summary>
    ''' This attribute makes the debugger step over the constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' Handlers on one event run in the order they are added, so BuildRibbonLayout always runs
        ' before InitializeRibbon when Load fires; swapping these two lines reverses that order.
        AddHandler Load, AddressOf BuildRibbonLayout
        AddHandler Load, AddressOf InitializeRibbon
        ' FormClosing fires before the form closes, and its event arguments let a handler stop the
        ' close by setting Cancel to True.
        AddHandler FormClosing, AddressOf HandleFormClosing
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed objects are released only when disposing is True, meaning Dispose was called
        ' explicitly; on the finalizer path they may already have been collected.
        If disposing Then
            ' The Nothing check keeps Dispose from throwing when the container was never created.
            If _components IsNot Nothing Then
                _components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the form's window handle and base resources are
        ' released even on the finalizer path.
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets methods bind to these items' events through Handles clauses, and because the
    ''' fields are Public, other code can also reach and replace them.
    ''' </summary>
    Public WithEvents MenuItem01 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem02 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem03 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem04 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuSeparator05 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MenuItem06 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem07 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem08 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem09 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem16 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents MenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem34 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents MenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem38 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem42 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem43 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem44 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem45 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem46 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem47 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem48 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem49 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem50 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem51 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem52 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem53 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem54 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem55 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem56 As System.Windows.Forms.ToolStripMenuItem

    Public WithEvents MenuItem57 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem58 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem59 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MenuItem60 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenuBar As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Like _autoSaveTimer, this timer ticks on the UI thread, so a slow Tick handler freezes the
    ''' window while it runs.
    ''' </summary>
    Public WithEvents PollTimer As System.Windows.Forms.Timer
End Class
