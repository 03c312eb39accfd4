' Hosts a DirectCAD document inside a WinForms control and turns mouse input into drawing,
' viewing, selection and editing operations through a single Tool state machine. Canvas_MouseDown,
' Canvas_MouseMove and Canvas_MouseUp forward to HandleMouseDown, HandleMouseMove and
' HandleMouseUp, which branch on Tool. Multi-click commands collect world points in TempPoly while
' the document's ShapeOpen flag is set, and each command clears the flag when it finishes. Live
' previews follow a fixed pair of calls: GraphicOpen clones the document image, the preview is
' drawn on the clone, and GraphicApply copies it to the window and disposes it. Finished renders
' arrive through the document's PaintComplete event, are stored in _Image and are redrawn by
' OnPaint.
Option Strict Off

Imports System.ComponentModel
Imports Dormeto.xDirectCad.DormeToCad
Imports Dormeto.xDirectCad.DormeToCad.Objects

''' <summary>
''' Control used to start a new drawing session. It internally uses a DirectCAD object.
''' </summary>
Partial Public Class Canvas
    Inherits UserControl


    '*** CAD system
    Private Const GROUP_LICENSING As String = "Licensing" 'version informations

    ''' <summary>
    ''' Used only for the preview Graphics created in this control (GraphicOpen and the rubber-band
    ''' line in HandleMouseMove); the document's own rendering is not set from here.
    ''' </summary>
    <Category("Appearance")>
    <Description("Specifies whether lines, curves, and the edges of filled areas use smoothing (also called antialiasing)")> _
    Public Property DrawSmoothingMode() As System.Drawing.Drawing2D.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias


    ''' <summary>
    ''' When False, the Canvas_Mouse* handlers and the wheel handler return at once, so no tool
    ''' reacts; the public Handle* methods still work if called directly.
    ''' </summary>
    <Category("Behavior")> _
    <Description("Allow DirectCad mouse operations (Zoom, Pan...)")> _
    Public Property AllowMouseFunct() As Boolean = True


    <Category(GROUP_LICENSING)> _
    <Description("Set Canvas to Trial version and blocks some functions (like printing)")> _
    Public Property Trial() As Boolean = False

    ''' <summary>
    ''' Filled ByRef by DrawLineDistance while an EMeasure drag is in progress, and read back only
    ''' by the AngleDistance getter.
    ''' </summary>
    Private _distance As Single
    Private _Angle As Single


    ''' <summary>
    ''' Created once in the constructor. Most members dereference it without a check, so they rely
    ''' on construction having succeeded.
    ''' </summary>
    Private _ActiveDocument As DirectCAD
    ''' <summary>
    ''' Optional command panel. When it is Nothing, CommandDescrition does nothing and
    ''' HandleMouseDown skips CompleteCommand; when set, every mouse press is passed to it before
    ''' the tool logic runs.
    ''' </summary>
    Public CommandInterface As Commands
    ''' <summary>
    ''' Optional status bar. When set, HandleMouseMove sends it the pointer's world coordinates on
    ''' every move.
    ''' </summary>
    Public GCadStatus As DCStatusBar

    ''' <summary>
    ''' Latest finished render from the document. OnPaint and AttachImage draw it at the origin, and
    ''' DrawDynamicPolygon clones it, so it must never be Nothing when those run; the constructor
    ''' creates a blank bitmap for that reason.
    ''' </summary>
    Protected Friend _Image As System.Drawing.Image

    ''' <summary>
    ''' Unlike the ForeColor property, this setter also copies the color to the document. Line,
    ''' circle, point and guide-line tools draw with DrawColor, while rectangles, polygons, text and
    ''' arcs take the document's ForeColor instead.
    ''' </summary>
    <Obsolete("Use ForeColor property instead")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <Browsable(False)> _
    Public Property DrawColor() As Color
        Get
            Return ForeColor
        End Get
        Set(ByVal value As Color)
            ForeColor = value
            If Not (_ActiveDocument Is Nothing) Then _ActiveDocument.ForeColor = ForeColor
        End Set
    End Property


    ''' <summary>
    ''' The value is stored in _drawStyle and copied to the document's LineStyle, but only once the
    ''' document exists.
    ''' </summary>
    <Obsolete("Ignored")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <Browsable(False)> _
    Public Property DrawStyle() As Integer
        Get
            Return _drawStyle

        End Get
        Set(ByVal value As Integer)
            _drawStyle = value
            If Not _ActiveDocument Is Nothing Then ActiveDocument.LineStyle = _drawStyle
        End Set
    End Property

    ''' <summary>
    ''' True only while Tool is EPan.
    ''' </summary>
    <Obsolete("Use Pan property instead")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <Browsable(False)> _
    Public ReadOnly Property PanAttivo() As Boolean

        Get
            Return (Tool = DirectCAD.EnumTool.EPan)
        End Get
    End Property


    ''' <summary>
    ''' The getter formats the last measured distance and angle with two decimals; for example,
    ''' 3.14159 and 45 give "D=3.14 ang=45.00".
    ''' </summary>
    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <Browsable(False)> _
    Public Property AngleDistance() As String
        Get
            Return "D=" & _distance.ToString("0.00") & " ang=" & _Angle.ToString("0.00")
        End Get
        Set(ByVal value As String)
            ' The comparison ignores case, so "m" and "M" both enter angle/distance mode. Any
            ' other string drops back to ENone; both branches set the cross cursor.
            If value.ToUpper = "M" Then
                Tool = DirectCAD.EnumTool.EAngleDistance
                Cursor = Cursors.Cross
            Else
                Tool = DirectCAD.EnumTool.ENone
                Cursor = Cursors.Cross
            End If
        End Set
    End Property

    ''' <summary>
    ''' When True, HandleMouseMove asks the document to draw guide lines through the pointer before
    ''' it checks Tool, so the guides appear even when no command is active.
    ''' </summary>
    <Category("Appearance")> _
    <Description("Show mouse position guidelines")> _
    Public Property GuideLines() As Boolean = False

    ''' <summary>
    ''' Still empty when the constructor hands it to DirectCAD. A value later set through License
    ''' reaches the document only through the property setter.
    ''' </summary>
    Private _license As String = ""

    <Category("Licensing")> _
    <Description("License")> _
    Public Property License() As String
        Set(ByVal value As String)
            _license = value
            ' The document is updated only when it exists; the stored value is kept either way.
            If Not _ActiveDocument Is Nothing Then _ActiveDocument.License = _license
        End Set
        Get
            Return _license
        End Get
    End Property

    ''' <summary>
    ''' Sets only the base control color. Unlike DrawColor, it does not push the value to the
    ''' document.
    ''' </summary>
    <Description("The foreground color of this Canvas, which is used to draw directly on this Canvas and will be also set as the default new active document color")> _
    Public Overrides Property ForeColor() As Color

        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal value As Color)
            MyBase.ForeColor = value
        End Set
    End Property


    <Browsable(False)> _
    Public ReadOnly Property ActiveDocument() As DirectCAD
        Get
            Return _ActiveDocument
        End Get
    End Property

    ''' <summary>
    ''' Converts the Tool enum to Boolean, so the result is False only when the underlying enum
    ''' value is zero.
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property OpenLoops() As Boolean
        Get
            Return CBool(Tool)
        End Get
    End Property


    ''' <summary>
    ''' Setting True arms window zoom, and the next two clicks in HandleMouseDown give the corners.
    ''' Setting False drops the tool and redraws the document, which also clears any dashed
    ''' rectangle left on screen.
    ''' </summary>
    <Browsable(False)> _
    Public Property ZoomRWindow() As Boolean
        Get
            Return (Tool = DirectCAD.EnumTool.EZoomWindow)
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Tool = DirectCAD.EnumTool.EZoomWindow
                Me.Cursor = Cursors.Cross
                CommandDescrition()
            Else

                Tool = DirectCAD.EnumTool.ENone
                ' The redraw is skipped while the document does not exist yet, for example during
                ' designer initialisation.
                If Not ActiveDocument Is Nothing Then ActiveDocument.DrawAll()
            End If
        End Set
    End Property

    Private _drawStyle As Integer

    ''' <summary>
    ''' Incremented on every PaintComplete delivery in AssociateImage. Canvas_Disposed detaches the
    ''' handler only when this is positive, that is, after at least one render has arrived.
    ''' </summary>
    Private _cntHandler As Integer = 0
    ''' <summary>
    ''' Declared as Object, so with Option Strict Off its members (Vertex, Type, Center, radius,
    ''' ShowGrips) are resolved at run time against whatever entity was picked.
    ''' </summary>
    Friend SelectedObject As Object
    ''' <summary>
    ''' Both values come from the GripResult of a selection click, and the EMoveVert and
    ''' EResizeCircle branches read them back on later mouse events.
    ''' </summary>
    Friend SelectedObjectIdx As Integer
    Friend SelectedObjectVertex As Integer
    ''' <summary>
    ''' tmpSx/tmpSy hold the pixel position of the first click for rectangles, circles, rotation and
    ''' measuring. tmpBx/tmpBy hold the last pan position and are refreshed on every move, so pan
    ''' deltas are incremental.
    ''' </summary>
    Friend tmpSx, tmpSy, tmpBx, tmpBy As Single
    Friend ReadOnly Property ToolActive() As DirectCAD.EnumTool
        Get
            Return Tool
        End Get
    End Property
    ''' <summary>
    ''' Moves focus to the command box and writes a prompt for the current Tool into lbDex. The
    ''' vertex argument is the number of points already placed, so the prompt shows the next
    ''' ordinal: after two polyline clicks VertexCount is 2 and the label reads "3° punto...". Tools
    ''' without a Case leave the label unchanged.
    ''' </summary>
    Friend Sub CommandDescrition(Optional ByVal vertex As Integer = 0)
        If CommandInterface Is Nothing Then Exit Sub

        CommandInterface.txCmd.Focus()
        ' The typed text is cleared only at the start of a command (vertex 0), so input in
        ' progress survives the prompt updates sent after each vertex.
        If vertex = 0 Then CommandInterface.txCmd.Text = ""


        With CommandInterface

            Select Case Tool

                Case DirectCAD.EnumTool.ESelectionRect
                    If vertex = 0 Then
                        .lbDex.Text = "Primo punto del rettangolo di selezione"
                    Else
                        .lbDex.Text = "Secondo punto del rettangolo di selezione"
                    End If

                Case DirectCAD.EnumTool.ECircle, DirectCAD.EnumTool.EResizeCircle
                    .lbDex.Text = "Inserisci il raggio o la coordinata di destinazione"
                Case DirectCAD.EnumTool.EMoveVert
                    .lbDex.Text = "Inserisci DY:delta sulla y, DX:delta sulla X o la coordinata di destinazione"
                Case DirectCAD.EnumTool.EDim
                    .lbDex.Text = "Inserisci la coordinata del Punto iniziale della misura"


                Case DirectCAD.EnumTool.EPoint
                    .lbDex.Text = "Inserisci la coordinata del Punto da aggiungere al disegno"

                Case DirectCAD.EnumTool.EZoomWindow
                    If vertex = 0 Then
                        .lbDex.Text = "Primo punto del rettangolo di zoom"
                    Else
                        .lbDex.Text = "Secondo punto del rettangolo di zoom"
                    End If


                Case DirectCAD.EnumTool.ESPLine
                    If vertex = 0 Then
                        .lbDex.Text = "Inserisci il primo punto di definizione della spline (minimo 3 punti richiesti)"
                    Else
                        .lbDex.Text = vertex + 1 & "° punto di definizione della spline"
                    End If


                Case DirectCAD.EnumTool.ELine
                    If vertex = 0 Then
                        .lbDex.Text = "Inserisci il primo vertice di definizione della Linea "
                    Else
                        .lbDex.Text = "2° punto di definizione della Linea (tieni premuto CTRL per linee rette)"
                    End If


                Case DirectCAD.EnumTool.EPolyLine
                    If vertex = 0 Then
                        .lbDex.Text = "Inserisci il primo punto di definizione della Polilinea"
                    Else
                        .lbDex.Text = vertex + 1 & "° punto di definizione della Polilinea (tieni premuto CTRL per linee rette). Mouse destro per finire, l'ultimo tratto viene perso"
                    End If

                Case DirectCAD.EnumTool.EPolygon
                    If vertex = 0 Then
                        .lbDex.Text = "Inserisci il primo punto di definizione del Poligono"
                    Else
                        .lbDex.Text = vertex + 1 & "° punto di definizione della Poligono (tieni premuto CTRL per linee rette). Mouse destro per finire, l'ultimo vertice viene collegato con il primo"
                    End If

                Case DirectCAD.EnumTool.ESelection
                    .lbDex.Text = "Selezona uno o piu oggetti (CTRL per multiselezione) oppure indica qui nome:<nome> tag:<tag> label:<label>, indice:(indice), layer:(layname)"
                    ' The selection prompt is also written to the debug log.
                    PubFun.Logger.Debug(.lbDex.Text)

            End Select
        End With
    End Sub

    ''' <summary>
    ''' Besides arming the tool, it keeps a frozen copy of the current render in BitMapFreeze and
    ''' starts a fresh TempPoly.
    ''' </summary>
    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub DrawDynamicPolygon()
        Tool = DirectCAD.EnumTool.EDynamicPolygon
        TempPoly = New GCadPoligon
        BitMapFreeze = CType(_Image.Clone(), System.Drawing.Bitmap)

        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ZoomWindow()
        ' Goes through the ZoomRWindow setter, so the cursor and the prompt are set the same way.
        ZoomRWindow = True
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolSPLine()
        Tool = DirectCAD.EnumTool.ESPLine
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolRotate()
        Tool = DirectCAD.EnumTool.ERotate
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolLine()
        Tool = DirectCAD.EnumTool.ELine
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolPoly()
        Tool = DirectCAD.EnumTool.EPolygon
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolRectangle()
        Tool = DirectCAD.EnumTool.ERectangle
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolGuideLine()
        Tool = DirectCAD.EnumTool.EGuideLine
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolAngle()
        Tool = DirectCAD.EnumTool.EAngleDistance
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolDimAlign()
        Tool = DirectCAD.EnumTool.EDimAlign
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolDim()
        Tool = DirectCAD.EnumTool.EDim
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolText()
        Tool = DirectCAD.EnumTool.EText
        Me.Cursor = Cursors.IBeam
        CommandDescrition()
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolCircle()
        Tool = DirectCAD.EnumTool.ECircle
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolArc()
        Tool = DirectCAD.EnumTool.EArc
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolSelectByRect()

        Tool = DirectCAD.EnumTool.ESelectionRect
        Me.Cursor = Cursors.Default
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolPoint()
        Tool = DirectCAD.EnumTool.EPoint
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolDelete()
        Tool = DirectCAD.EnumTool.EDelete
        Me.Cursor = Cursors.Default
        CommandDescrition()
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolMeasureDistance()
        Tool = DirectCAD.EnumTool.EMeasure
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolSelect()
        Tool = DirectCAD.EnumTool.ESelection
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub

    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolMove()
        Tool = DirectCAD.EnumTool.EMove
        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub


    <Obsolete("Do not use")> _
    <EditorBrowsable(EditorBrowsableState.Never)> _
    Public Sub ToolPLine()
        Tool = DirectCAD.EnumTool.EPolyLine

        Me.Cursor = Cursors.Cross
        CommandDescrition()
    End Sub


    ''' <summary>
    ''' Zooms to the drawing extents. GetBitmapCurrentView relies on this call to fill its
    ''' substitute bitmap.
    ''' </summary>
    Public Sub ZoomAll()
        _ActiveDocument.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_EXTENTS)
        CommandDescrition()
    End Sub

    ''' <summary>
    ''' Pan(True) saves the current cursor so that Pan(False) can restore it. Pan(False) sets Tool
    ''' to ENone rather than back to the tool that was active before, and redraws the document.
    ''' </summary>
    Public Sub Pan(ByVal Enabled As Boolean)
        If Enabled Then
            previousCursor = Cursor
            Tool = DirectCAD.EnumTool.EPan
            Cursor = Cursors.NoMove2D
        Else
            Tool = DirectCAD.EnumTool.ENone
            Cursor = previousCursor
            ' A full redraw replaces whatever the incremental pan moves left on screen.
            ActiveDocument.DrawAll()
        End If
        CommandDescrition()
    End Sub

    Public Sub ZoomIn()
        _ActiveDocument.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_IN)
        CommandDescrition()
    End Sub

    Public Sub ZoomOut()
        _ActiveDocument.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_OUT)
        CommandDescrition()
    End Sub
    Public Sub ZoomLast()
        _ActiveDocument.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_LAST)
        CommandDescrition()
    End Sub
    Public Sub ZoomNext()
        _ActiveDocument.Zoom(DirectCAD.CmdViewing.VIEW_ZOOM_NEXT)
        CommandDescrition()
    End Sub
    ''' <summary>
    ''' With this tool, a vertical left-button drag zooms through DinamicZoom in HandleMouseMove,
    ''' and a right click leaves the mode.
    ''' </summary>
    Public Sub DynamicZoom()
        Tool = DirectCAD.EnumTool.EDynamicZoom
        Me.Cursor = Cursors.NoMoveVert
        CommandDescrition()
    End Sub


    ''' <summary>
    ''' DrawColor is set before the document exists, so it changes only ForeColor here. The document
    ''' is then built at the size left by InitializeComponent, and later size changes reach it
    ''' through Canvas_Resize.
    ''' </summary>
    Public Sub New()

        DrawColor = Color.Black

        ' This method handle all initial property setting.
        InitializeComponent()
        ' White background. The license string is still its empty initial value at this point.
        _ActiveDocument = New DirectCAD(_license, Me, New Rectangle(0, 0, Me.Width, Me.Height), Color.White, True)
        _ActiveDocument.ShowRulers = False
        _ActiveDocument.ForeColor = Color.Black

        ' The document is cleared before buffering and the pen, font and view defaults are set.
        _ActiveDocument.Cls()
        _ActiveDocument.UseBuffer = True
        _ActiveDocument.DrawWidth = 1
        _ActiveDocument.ChangeDefaultFont("Segoe UI", 12, 0.0, False, False)
        _ActiveDocument.FontDefaultVectorial = False
        _ActiveDocument.SetBoxWindow(0, 0, 100, 100)
        _ActiveDocument.License = _license

        ' Blank image of the same size, so OnPaint has something to draw before the first
        ' PaintComplete arrives.
        _Image = New System.Drawing.Bitmap(Me.Width, Me.Height)


        ' From here on, every finished render of the document replaces _Image and is copied to the
        ' window by AssociateImage.
        AddHandler ActiveDocument.PaintComplete, AddressOf AssociateImage
        Me.DoubleBuffered = True
        ' HandleMouseDown and HandleMouseMove use TempPoly without a null check, so it has to
        ' exist before the first mouse event.
        TempPoly = New GCadPoligon
    End Sub

    Private Sub Canvas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Guarded because InitializeComponent can change the size, and so raise Resize, before the
    ''' document has been created.
    ''' </summary>
    Private Sub Canvas_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If _ActiveDocument IsNot Nothing Then _ActiveDocument.SetResize(Me.ClientSize)
    End Sub

    ''' <summary>
    ''' Detaches the PaintComplete handler so the document no longer calls into this disposed
    ''' control. Any error during detaching is ignored.
    ''' </summary>
    Private Sub Canvas_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            If _cntHandler > 0 Then
                RemoveHandler _ActiveDocument.PaintComplete, AddressOf AssociateImage
                _cntHandler -= 1
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Canvas_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


    End Sub

    Private Sub Canvas_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Control.ModifierKeys = Keys.Cancel Then
            ActiveDocument.RemoveSelectedObjects()
        End If


    End Sub



    ''' <summary>
    ''' Steps run in this order: the click goes to the command panel, a middle click always starts a
    ''' temporary pan whatever the tool, an open shape snaps the point when CTRL is held, the pixel
    ''' point is converted to world coordinates, and then the Tool branch runs. Every branch that
    ''' completes a shape clears ShapeOpen and starts a new TempPoly.
    ''' </summary>
    Public Sub HandleMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If Not CommandInterface Is Nothing Then CommandInterface.CompleteCommand(TempPoly, e)
        Dim pw As PointF
        pw.X = e.X
        pw.Y = e.Y

        ' The anchor is stored first, so the following mouse moves pan relative to the press
        ' point; HandleMouseUp ends this pan on middle release.
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            tmpBx = pw.X
            tmpBy = pw.Y
            Pan(True)
        Else
            Dim CTRL As Boolean = Control.ModifierKeys = Keys.Control
            Dim pw1 As PointF


            ' Snapping needs a previous point, so it applies only while a shape is open. For
            ' EMoveVert the anchor is the grip vertex being dragged, and for the other tools it is
            ' the last vertex collected.
            If _ActiveDocument.ShapeOpen Then

                Dim LastPoint As New GCadPoint

                If Tool = DirectCAD.EnumTool.EMoveVert Then
                    LastPoint = SelectedObject.Vertex(SelectedObjectVertex)
                Else
                    If Not TempPoly Is Nothing Then LastPoint = TempPoly.GetLastVertex()
                End If

                ' pw is passed ByRef and comes back as a pixel point, squared to the anchor when
                ' CTRL is down.
                VerifyRightLines(CTRL, LastPoint, pw1, pw) 'verifica linee squadrate


            End If


            '----------------------------------

            Dim eReal As GCadPoint
            ' Converted after snapping, so every world point below already includes the horizontal
            ' or vertical constraint.
            eReal = ActiveDocument.PointFPixToGCadPoint(pw)


            Select Case Tool
                ' Multi-vertex tools: a left click adds a vertex and a right click finishes the
                ' shape.
                Case DirectCAD.EnumTool.EPolygon, DirectCAD.EnumTool.EPolyLine, DirectCAD.EnumTool.EDynamicPolygon, DirectCAD.EnumTool.ESPLine


                    If e.Button = Windows.Forms.MouseButtons.Left Then 'Aggiunge il vertice alla polilinea il poligono o lo spline

                        tmpBx = pw.X
                        tmpBy = pw.Y


                        TempPoly.AddVertex(eReal) 'Aggiunge un vertice dove e' stato cliccato

                        ' On the first click nothing is added to the document; the shape is only
                        ' flagged as open and typed. From the second click on, the old copy is
                        ' removed by ID and TempPoly itself (not a clone) is added again, so the
                        ' document shows the shape as it grows.
                        If Not _ActiveDocument.ShapeOpen Then
                            _ActiveDocument.ShapeOpen = True

                            If Tool = DirectCAD.EnumTool.ESPLine Then
                                TempPoly.IsBezier = True
                                TempPoly.BezierType = ActiveDocument.DefaultBezierType
                                TempPoly.BorderColor = _ActiveDocument.ForeColor
                            Else 'polilinea
                                TempPoly.IsPolyLine = True
                            End If
                        Else

                            'Aggiorna la polilinea gia av passo nel disegno
                            Dim last As Integer = TempPoly.ID
                            _ActiveDocument.RemoveObjectByID(last)
                            _ActiveDocument.AddObject(TempPoly)

                        End If
                        _ActiveDocument.DrawAll()
                        ' The vertex count drives the prompt; after the third click it asks for
                        ' the 4th point.
                        CommandDescrition(TempPoly.VertexCount)

                    ElseIf e.Button = Windows.Forms.MouseButtons.Right Then

                        ' The live TempPoly is taken out of the document first. Polylines, splines
                        ' and polygons are then added back as clones, so resetting TempPoly
                        ' afterwards cannot change the stored shape; for EDynamicPolygon nothing
                        ' is added back.
                        Dim lastIDX As Integer = TempPoly.ID
                        _ActiveDocument.RemoveObjectByID(lastIDX)

                        If Tool = DirectCAD.EnumTool.EPolyLine Then
                            TempPoly.IsPolyLine = True
                            TempPoly.BorderColor = _ActiveDocument.ForeColor
                            _ActiveDocument.AddObject(TempPoly.Clone)
                        End If
                        If Tool = DirectCAD.EnumTool.ESPLine Then


                            _ActiveDocument.AddObject(TempPoly.Clone)

                        End If
                        If Tool = DirectCAD.EnumTool.EPolygon Then
                            TempPoly.IsBezier = False
                            TempPoly.IsPolyLine = False
                            ' UBound is the last index, so a value of at least 2 means three or
                            ' more vertices; a two-click polygon (UBound 1) is discarded.
                            If UBound(TempPoly.Vertici) >= 2 Then
                                TempPoly.ClosePolygon()
                                TempPoly.BorderWidth = ActiveDocument.DrawWidth

                                ' Maps the document's numeric fill code: 0 no fill, 1 solid color,
                                ' 2/3/4 vertical, horizontal and diagonal gradients, 10 a texture
                                ' file built from PathRetini and FillRetino. Codes 5 to 9 leave
                                ' FillMode as it is. The rectangle branch repeats this mapping, so
                                ' any change has to be made in both places.
                                Select Case ActiveDocument.FillMode
                                    Case 0
                                        TempPoly.FillMode = ClassEnum.EnumFill.None


                                    Case 1
                                        TempPoly.FillMode = ClassEnum.EnumFill.Color

                                    Case 2
                                        TempPoly.FillMode = ClassEnum.EnumFill.Gradient
                                        TempPoly.GradientMode = Drawing2D.LinearGradientMode.Vertical
                                    Case 3
                                        TempPoly.FillMode = ClassEnum.EnumFill.Gradient
                                        TempPoly.GradientMode = Drawing2D.LinearGradientMode.Horizontal
                                    Case 4
                                        TempPoly.FillMode = ClassEnum.EnumFill.Gradient
                                        TempPoly.GradientMode = Drawing2D.LinearGradientMode.ForwardDiagonal
                                    Case 5, 6, 7, 8, 9

                                    Case 10
                                        TempPoly.FillMode = ClassEnum.EnumFill.Bitmap
                                        TempPoly.FillTexture = ActiveDocument.PathRetini & ActiveDocument.FillRetino

                                End Select

                                ' The border, fill and gradient colors and the opacity are copied
                                ' whatever fill mode was chosen.
                                TempPoly.BorderColor = ActiveDocument.ForeColor
                                TempPoly.FillColor = ActiveDocument.FillStartColor
                                TempPoly.GradientColor1 = ActiveDocument.FillStartColor
                                TempPoly.GradientColor2 = ActiveDocument.FillEndColor
                                TempPoly.Transparency = ActiveDocument.FillOpacity
                                _ActiveDocument.AddObject(TempPoly.Clone)
                            End If
                        End If
                        ' A fresh TempPoly and a closed shape make the next left click start a new
                        ' figure with the same tool.
                        TempPoly = New GCadPoligon
                        _ActiveDocument.ShapeOpen = False
                        ActiveDocument.DrawAll()
                        CommandDescrition()
                    End If

                ' Two-click tools: the first click stores the pixel anchor and opens the shape,
                ' and the second click acts on the anchor and the current point.
                Case DirectCAD.EnumTool.ERectangle, DirectCAD.EnumTool.EZoomWindow, DirectCAD.EnumTool.EMeasure
                    If Not ActiveDocument.ShapeOpen Then
                        tmpSx = pw.X
                        tmpSy = pw.Y
                        ActiveDocument.ShapeOpen = True

                    Else
                        If Tool = DirectCAD.EnumTool.EZoomWindow Then
                            ' Both pixel corners are converted to world coordinates before the
                            ' view is set. The new world rectangle is then pushed into ManageZoom,
                            ' the same history HandleMouseUp feeds after pans and dynamic zooms.
                            _ActiveDocument.SetView(ActiveDocument.xPixToPt(tmpSx), ActiveDocument.yPixToPt(tmpSy), ActiveDocument.xPixToPt(pw.X), ActiveDocument.yPixToPt(pw.Y))
                            _ActiveDocument.SetViewPort() 'imposta vista reale
                            _ActiveDocument.DrawAll()
                            Tool = DirectCAD.EnumTool.ENone
                            Me.Cursor = Cursors.Default
                            _ActiveDocument.ManageZoom.ADD(ActiveDocument.RectWorldSpace)
                            ActiveDocument.ShapeOpen = False
                        End If


                        If Tool = DirectCAD.EnumTool.ERectangle Then
                            Dim t As New GCadRectangle

                            Dim P As New PointF(ActiveDocument.xPixToPt(tmpSx), ActiveDocument.yPixToPt(tmpSy))
                            Dim p1 As New PointF(ActiveDocument.xPixToPt(pw.X), ActiveDocument.yPixToPt(pw.Y))

                            ' Taking Min and Abs makes the result independent of drag direction:
                            ' corners (10,40) and (30,5) give insert point (10,5), width 20 and
                            ' height 35.
                            t.InsertPoint.x = Min(P.X, p1.X)
                            t.InsertPoint.y = Min(P.Y, p1.Y)

                            t.Width = Math.Abs(p1.X - P.X)
                            t.Height = Math.Abs(p1.Y - P.Y)
                            t.BorderColor = ActiveDocument.ForeColor
                            t.BorderWidth = ActiveDocument.DrawWidth
                            Select Case ActiveDocument.FillMode
                                Case 0
                                    t.FillMode = ClassEnum.EnumFill.None

                                Case 1
                                    t.FillMode = ClassEnum.EnumFill.Color

                                Case 2
                                    t.FillMode = ClassEnum.EnumFill.Gradient
                                    t.GradientMode = Drawing2D.LinearGradientMode.Vertical
                                Case 3
                                    t.FillMode = ClassEnum.EnumFill.Gradient
                                    t.GradientMode = Drawing2D.LinearGradientMode.Horizontal
                                Case 4
                                    t.FillMode = ClassEnum.EnumFill.Gradient
                                    t.GradientMode = Drawing2D.LinearGradientMode.ForwardDiagonal
                                Case 5, 6, 7, 8, 9

                                Case 10
                                    t.FillMode = ClassEnum.EnumFill.Bitmap
                                    t.FillTexture = ActiveDocument.PathRetini & ActiveDocument.FillRetino

                            End Select
                            t.FillColor = ActiveDocument.FillStartColor
                            t.GradientColor1 = ActiveDocument.FillStartColor
                            t.GradientColor2 = ActiveDocument.FillEndColor
                            t.Transparency = ActiveDocument.FillOpacity
                            _ActiveDocument.AddObject(t)

                            ActiveDocument.ShapeOpen = False
                            ActiveDocument.DrawAll()


                        End If

                    End If

                ' Left or middle press sets the pan anchor. A right click leaves pan mode with the
                ' default cursor and does not redraw.
                Case DirectCAD.EnumTool.EPan
                    If e.Button = Windows.Forms.MouseButtons.Left OrElse e.Button = Windows.Forms.MouseButtons.Middle Then
                        tmpBx = pw.X
                        tmpBy = pw.Y
                    ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                        Tool = DirectCAD.EnumTool.ENone
                        Me.Cursor = Cursors.Default
                    End If



                ' Only the Y anchor matters to DinamicZoom during the drag. A right click leaves
                ' the mode and repaints the last render through AttachImage.
                Case DirectCAD.EnumTool.EDynamicZoom
                    If e.Button = Windows.Forms.MouseButtons.Left Then
                        tmpSx = pw.X
                        tmpSy = pw.Y
                    ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                        Tool = DirectCAD.EnumTool.ENone
                        Me.Cursor = Cursors.Default
                        AttachImage()

                    End If

                ' One click adds one point in DrawColor. The tool stays active, so each further
                ' click adds another point.
                Case DirectCAD.EnumTool.EPoint
                    Dim p As New GCadPoint
                    p = ActiveDocument.AddPoint(eReal.x, eReal.y, DrawColor, ActiveDocument.DrawWidth)
                    TempPoly = New GCadPoligon
                    ActiveDocument.DrawAll()

                ' Two-click tools that share TempPoly: the first click stores vertex 0 and opens
                ' the shape.
                Case DirectCAD.EnumTool.ELine, DirectCAD.EnumTool.EGuideLine, DirectCAD.EnumTool.EMove


                    If Not _ActiveDocument.ShapeOpen Then
                        tmpBx = pw.X
                        tmpBy = pw.Y
                        TempPoly.AddVertex(eReal)
                        _ActiveDocument.ShapeOpen = True
                    Else

                        If Tool = DirectCAD.EnumTool.ELine Then

                            ' A right click on the second press cancels the pending line without
                            ' adding anything.
                            If _ActiveDocument.ShapeOpen AndAlso e.Button = Windows.Forms.MouseButtons.Right Then 'aggiungi solo le linee


                                TempPoly = New GCadPoligon
                                _ActiveDocument.ShapeOpen = False
                                ActiveDocument.DrawAll()

                                Exit Sub
                            End If
                            Dim t As New GCadLine
                            TempPoly.AddVertex(eReal)
                            ' One segment from vertex 0 to vertex 1 in DrawColor. Segments are not
                            ' chained: TempPoly is reset below, so the next click starts a new
                            ' line.
                            t = ActiveDocument.AddLine(TempPoly.Vertex(0).x, TempPoly.Vertex(0).y, TempPoly.Vertex(1).x, TempPoly.Vertex(1).y, DrawColor)
                        End If

                        ' Guide lines are built by hand with the document's pen width, dash style
                        ' and active layer, tagged "GUIDE", and added as a clone.
                        If Tool = DirectCAD.EnumTool.EGuideLine Then
                            Dim t As New GCadLine

                            TempPoly.AddVertex(eReal)
                            t.P0.x = TempPoly.Vertex(0).x
                            t.P0.y = TempPoly.Vertex(0).y
                            t.P1.x = TempPoly.Vertex(1).x
                            t.P1.y = TempPoly.Vertex(1).y

                            t.Colore = DrawColor
                            t.LineWidth = ActiveDocument.PenWidth
                            t.DashStyle = ActiveDocument.DashStyle
                            t.LayerName = ActiveDocument.ActiveLAyer

                            t.CAD = ActiveDocument
                            t.Tag = "GUIDE"

                            _ActiveDocument.AddObject(t.Clone)
                        End If

                        ' The selection has already been moved live by HandleMouseMove, so this
                        ' click only recomputes the selection extents on the document bitmap and
                        ' switches back to the selection tool.
                        If Tool = DirectCAD.EnumTool.EMove Then

                            Using bmpGr As Graphics = Graphics.FromImage(ActiveDocument.BMP)
                                ActiveDocument.RecomputeSelectionExtents(bmpGr)
                            End Using

                            ToolSelect()

                        End If

                        TempPoly = New GCadPoligon
                        _ActiveDocument.ShapeOpen = False
                        ActiveDocument.DrawAll()
                    End If

                ' The text dialog edits t modally. A Tag of "Cancel" or empty text ends the click
                ' without adding anything.
                Case DirectCAD.EnumTool.EText


                    Dim t As New GCadText
                    Dim ft As New InsertText
                    t.Font = CType(ActiveDocument.FontDefault.Clone, Font)
                    ft.TextObj = t
                    ft.ShowDialog(Me)
                    If t.Tag = "Cancel" OrElse String.IsNullOrEmpty(t.Text) Then Exit Sub

                    t.InsertPoint.x = ActiveDocument.xPixToPt(pw.X)
                    t.InsertPoint.y = ActiveDocument.yPixToPt(pw.Y)

                    ' A vectorial default font goes through AddText with the "*VECT*" marker.
                    ' Otherwise t itself is added, with IsPixelFixed True exactly when
                    ' FontDefaultSizeF is 0.
                    If ActiveDocument.FontDefaultVectorial Then
                        Dim tx = ActiveDocument.AddText(t.Text, t.InsertPoint.x, t.InsertPoint.y, ActiveDocument.FontDefaultSizeF, t.Angle, ActiveDocument.ForeColor, "*VECT*")

                    Else
                        t.Color = ActiveDocument.ForeColor
                        t.VectorialFont = ActiveDocument.FontDefaultVectorial
                        t.IsPixelFixed = ActiveDocument.FontDefaultSizeF = 0

                        t.Height = ActiveDocument.FontDefaultSizeF
                        ActiveDocument.AddObject(t)
                    End If

                    TempPoly = New GCadPoligon


                    ActiveDocument.DrawAll()


                ' The first click sets the center. The radius is the world distance to the second
                ' click; for example, center (0,0) and click (3,4) give radius 5.
                Case DirectCAD.EnumTool.ECircle
                    If Not _ActiveDocument.ShapeOpen Then
                        tmpSx = pw.X
                        tmpSy = pw.Y
                        TempPoly.AddVertex(eReal)
                        _ActiveDocument.ShapeOpen = True
                    Else
                        TempPoly.AddVertex(eReal)

                        Dim distance As Double = ActiveDocument.GCadMath.Distance2D(TempPoly.Vertex(0), TempPoly.Vertex(1))
                        Dim t As GCadCircle = ActiveDocument.AddCircle(CDbl(TempPoly.Vertex(0).x), CDbl(TempPoly.Vertex(0).y), distance, DrawColor)

                        TempPoly = New GCadPoligon
                        ActiveDocument.DrawAll()
                        _ActiveDocument.ShapeOpen = False
                    End If

                ' Three clicks: the first two are stored in TempPoly, and the third, together with
                ' them, is passed to AddArc3P in ForeColor.
                Case DirectCAD.EnumTool.EArc
                    If Not _ActiveDocument.ShapeOpen Then
                        TempPoly.AddVertex(eReal)
                        _ActiveDocument.ShapeOpen = True
                    Else
                        If (TempPoly.VertexCount) = 1 Then
                            TempPoly.AddVertex(eReal)
                        Else
                            Dim p0 As New GCadPoint(TempPoly.Vertex(0))
                            Dim p1 As New GCadPoint(TempPoly.Vertex(1))
                            Dim p2 As GCadPoint = eReal

                            _ActiveDocument.AddArc3P(p0.x, p0.y, p1.x, p1.y, p2.x, p2.y, ForeColor)

                            _ActiveDocument.ShapeOpen = False
                            TempPoly = New GCadPoligon
                            ActiveDocument.DrawAll()

                        End If
                    End If

                ' ESelectionText has no statements of its own, so a click in that mode does
                ' nothing.
                Case DirectCAD.EnumTool.ESelectionText
                Case DirectCAD.EnumTool.ESelection

                    ' Se mouse spostato su un  vertice imposta la freccia
                    Dim g As GripResult = ActiveDocument.MouseOnGrip(pw.X, pw.Y)
                    If g.Valid Then
                        SelectedObjectIdx = g.ObjIdx
                        SelectedObjectVertex = g.VertIdx

                        SelectedObject = ActiveDocument.GetEntityByIndex(SelectedObjectIdx)
                        If SelectedObject.Type = ClassEnum.EnumObjectType.ECircle AndAlso SelectedObjectVertex = 1 Then
                            Tool = DirectCAD.EnumTool.EResizeCircle
                            CommandDescrition()

                        Else
                            ActiveDocument.ShapeOpen = True
                            Tool = DirectCAD.EnumTool.EMoveVert
                            CommandDescrition()
                        End If
                    Else
                        ' Without CTRL the previous selection is cleared first; holding CTRL adds
                        ' the picked entity to it.
                        If (Not (Control.ModifierKeys = Keys.Control)) Then
                            ActiveDocument.ObjectsDeselect()
                        End If
                        SelectedObject = ActiveDocument.GetEntityFromPoint(pw.X, pw.Y, ClassEnum.EnumObjectType.EArc)

                        If Not SelectedObject Is Nothing Then
                            SelectedObject.ShowGrips = True

                        End If


                        ActiveDocument.DrawAll()
                    End If

                ' The first click clears the selection and stores one corner. The second click
                ' selects by the rectangle spanned by the two world vertices.
                Case DirectCAD.EnumTool.ESelectionRect

                    If Not _ActiveDocument.ShapeOpen Then
                        tmpSx = pw.X
                        tmpSy = pw.Y

                        TempPoly.AddVertex(eReal)
                        ActiveDocument.ObjectsDeselect()
                        _ActiveDocument.ShapeOpen = True
                    Else
                        TempPoly.AddVertex(eReal)

                        ActiveDocument.ObjectsSelectByRect(TempPoly.Rectangle)
                        _ActiveDocument.ShapeOpen = False
                        TempPoly = New GCadPoligon
                        ActiveDocument.DrawAll()
                    End If

                ' The vertex was already moved on every mouse move, so this click only closes the
                ' drag and goes back to selection.
                Case DirectCAD.EnumTool.EMoveVert

                    ToolSelect()
                    ActiveDocument.DrawAll()

                    ActiveDocument.ShapeOpen = False

                ' Three clicks: the pivot, a second point, and a third point that commits the
                ' rotation through RotateSelection(True).
                Case DirectCAD.EnumTool.ERotate

                    If Not _ActiveDocument.ShapeOpen Then
                        tmpSx = pw.X
                        tmpSy = pw.Y
                        TempPoly.AddVertex(eReal)
                        _ActiveDocument.ShapeOpen = True
                    Else
                        If TempPoly.Vertici.Length = 1 Then
                            tmpSx = pw.X
                            tmpSy = pw.Y
                            TempPoly.AddVertex(eReal)

                        Else
                            RotateSelection(True, eReal)
                            _ActiveDocument.ShapeOpen = False
                            TempPoly = New GCadPoligon
                            ActiveDocument.DrawAll()

                        End If
                    End If

                ' Nothing happens when no entity lies under the pointer.
                Case DirectCAD.EnumTool.EDelete

                    SelectedObject = ActiveDocument.GetEntityFromPoint(pw.X, pw.Y, ClassEnum.EnumObjectType.EArc)

                    If Not SelectedObject Is Nothing Then
                        SelectedObject.ShowGrips = True

                        ActiveDocument.RemoveSelectedObjects()


                        ActiveDocument.DrawAll()
                    End If
                ' Two clicks: the world distance between them is shown in a message box, then the
                ' tool is ready for a new measurement.
                Case DirectCAD.EnumTool.EMeasureDist
                    If Not _ActiveDocument.ShapeOpen Then

                        tmpSx = pw.X
                        tmpSy = pw.Y
                        TempPoly.AddVertex(eReal)
                        _ActiveDocument.ShapeOpen = True
                    Else
                        TempPoly.AddVertex(eReal)

                        Dim distance As Double = ActiveDocument.GCadMath.Distance2D(TempPoly.Vertex(0), TempPoly.Vertex(1))

                        MsgBox("Distanza Misurata: " & distance)

                        _ActiveDocument.ShapeOpen = False
                        TempPoly = New GCadPoligon
                        ActiveDocument.DrawAll()

                    End If
                ' Three clicks: the first creates TempDim with all three points at the click
                ' position, the second sets P1 and the third sets P2 and adds the dimension. A new
                ' GCadDim is created on each first click, so the dimension already added is never
                ' changed afterwards.
                Case DirectCAD.EnumTool.EDim
                    If Not _ActiveDocument.ShapeOpen Then

                        tmpSx = pw.X
                        tmpSy = pw.Y
                        TempPoly.AddVertex(eReal)
                        TempDim = New GCadDim
                        TempDim.AddDim(eReal.x, eReal.y, eReal.x, eReal.y, eReal.x, eReal.y, ActiveDocument.DefaultDimType, 0, 1, 0, ForeColor, ActiveDocument.DrawWidth)


                        With TempDim
                            .SymbolType = EnumQuoteSymbol.EArrow
                            .DimSymbolPos = EnumSymbolPos.EBoth
                            If _ActiveDocument.FontDefaultSizeF = 0 Then
                                ' With a default size of 0, the font's pixel size is turned into a
                                ' world length; for example, 12 px at 0.5 world units per pixel
                                ' gives a height of 6.
                                .Height = Math.Abs(_ActiveDocument.xPixToPt(_ActiveDocument.FontDefault.Size) - _ActiveDocument.xPixToPt(0))
                            Else
                                .Height = _ActiveDocument.FontDefaultSizeF
                            End If
                            .Text = "$AUTODIM"
                            .Name = "Temp"

                        End With

                        _ActiveDocument.ShapeOpen = True

                    Else
                        If TempPoly.Vertici.Length = 1 Then 'seconod point
                            tmpSx = pw.X
                            tmpSy = pw.Y
                            TempPoly.AddVertex(eReal)
                            TempDim.P1.x = eReal.x
                            TempDim.P1.y = eReal.y

                        Else
                            TempPoly.AddVertex(eReal)
                            TempDim.P2.x = eReal.x
                            TempDim.P2.y = eReal.y
                            ' Only the EPoint dimension type asks for its text; the other types
                            ' keep "$AUTODIM".
                            If ActiveDocument.DefaultDimType = EnumQuoteType.EPoint Then

                                TempDim.Text = InputBox("Testo quota:")

                            End If
                            ' TempDim itself, not a clone, is handed to the document.
                            ActiveDocument.AddObject(TempDim)


                            _ActiveDocument.ShapeOpen = False
                            TempPoly = New GCadPoligon
                            ActiveDocument.DrawAll()

                        End If

                    End If
                ' No click handling for EDimAlign; HandleMouseMove previews it only while a shape
                ' is open.
                Case DirectCAD.EnumTool.EDimAlign

                ' The radius was written live during mouse moves, so this click only closes the
                ' edit and goes back to selection.
                Case DirectCAD.EnumTool.EResizeCircle
                    _ActiveDocument.ShapeOpen = False
                    ToolSelect()
                    TempPoly = New GCadPoligon
                    ActiveDocument.DrawAll()

            End Select
        End If
    End Sub


    ''' <summary>
    ''' Runs on every move: snaps the point while a shape is open, updates the status bar and guide
    ''' lines, returns if no tool is active, pulls the cursor onto a nearby grip, and then draws the
    ''' preview for the current Tool. Previews are drawn on a clone of the document image, so each
    ''' move replaces the previous preview.
    ''' </summary>
    Public Sub HandleMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim pw As PointF
        pw.X = e.X
        pw.Y = e.Y


        Dim CTRL As Boolean
        ' CTRL is read only while a shape is open; otherwise it stays False and the point is only
        ' converted, not squared.
        If ActiveDocument.ShapeOpen Then CTRL = Control.ModifierKeys = Keys.Control

        If _ActiveDocument.ShapeOpen Then


            Dim LastPoint As GCadPoint
            If Tool = DirectCAD.EnumTool.EMoveVert Then
                LastPoint = SelectedObject.Vertex(SelectedObjectVertex)

            Else
                If Not TempPoly Is Nothing Then LastPoint = TempPoly.GetLastVertex()
            End If
            Dim pw1 As PointF

            VerifyRightLines(CTRL, LastPoint, pw1, pw) 'verifica linee squadrate


        End If


        Dim eReal As GCadPoint
        eReal = ActiveDocument.PointFPixToGCadPoint(pw)
        If GCadStatus IsNot Nothing Then GCadStatus.ShowPosition(eReal.x, eReal.y, ActiveDocument.MaxExtendRect)


        If _GuideLines Then _ActiveDocument.DrawGuideLines(pw.X, pw.Y)

        ' Position reporting and guide lines above run even without a command; everything below
        ' needs one.
        If Tool = DirectCAD.EnumTool.ENone Then Exit Sub 'esce se non ha nessun comando attivo

        '***********************************************
        '***********GRIP SELECTION

        Dim objidx As Integer = -1
        ' Grip magnet: if the pointer is on a grip, the cursor can be moved onto that vertex
        ' exactly.
        Dim g As GripResult = ActiveDocument.MouseOnGrip(pw.X, pw.Y)
        If g.Valid Then


            objidx = g.ObjIdx
            Dim vertidx As Integer = g.VertIdx

            ' The grip of the vertex being dragged in EMoveVert is excluded; that vertex follows
            ' the pointer, so moving the cursor onto it again would fight the drag.
            If objidx <> SelectedObjectIdx OrElse Not (Tool = DirectCAD.EnumTool.EMoveVert AndAlso ActiveDocument.ShapeOpen) OrElse vertidx <> SelectedObjectVertex Then

                Dim a As GCadObjBase = ActiveDocument.GetEntityByIndex(objidx)

                'Se la distanza del mouse dall'oggetto piu vicino è diversa da 0, allora il mouse deve spostarsi sul vertice
                Dim v As GCadPoint = a.GetVertex(vertidx)
                ' When g.Dist is 0, no marker is drawn and the cursor is not moved.
                If g.Dist <> 0 Then SetMousePos(v.xPix, v.yPix)
            End If
        End If
        Select Case Tool
            Case DirectCAD.EnumTool.EPolygon, DirectCAD.EnumTool.EPolyLine, DirectCAD.EnumTool.EDynamicPolygon, DirectCAD.EnumTool.ELine, DirectCAD.EnumTool.EGuideLine, DirectCAD.EnumTool.EMove, DirectCAD.EnumTool.EMeasureDist
                If _ActiveDocument.ShapeOpen Then
                    Try

                        'SPOSTAMENTO A MOUSE DOWN  -  SELEZIONE RETTANGOLO
                        If Tool = DirectCAD.EnumTool.EMove Then


                            ' Live move: the selection extents are taken, everything is translated
                            ' by minus the lower-left corner and then by the pointer's world
                            ' position, so the corner lands on the pointer. For example, corner
                            ' (2,3) and pointer (10,10) give a net shift of (8,7).
                            If ActiveDocument.ObjectsCount(True) > 0 Then 'traslazione oggetto
                                'Trasla l'insieme delle entità (le traslo a 0,0 e ce le sposto altrv)
                                Dim box As New Dormeto.xDirectCad.DormeToCad.Box

                                ActiveDocument.GetBufferExtents(box.Min.x, box.Max.x, box.Min.y, box.Max.y, True)

                                Dim curr As Dormeto.xDirectCad.DormeToCad.Coord = ActiveDocument.GCadPointToCoord(eReal)
                                ActiveDocument.Traslate(-box.Min.x, -box.Min.y)

                                ActiveDocument.Traslate(curr.x, curr.y)
                                ActiveDocument.DrawAll()
                                Exit Sub 'non disegna più nulla
                            End If

                        End If


                        ' Nothing to draw until a first vertex exists.
                        If TempPoly.Vertici Is Nothing Then Exit Sub
                        'FASE DI SPOSTAMENTO - FASE DI MOUSE DOWN
                        Dim last As GCadPoint = TempPoly.GetLastVertex()

                        ' The rubber-band line is drawn on a clone of the current render, so the
                        ' document image itself is never changed by the preview.
                        Dim bmp As Bitmap = CType(_ActiveDocument.getImage.Clone(), Bitmap)
                        Dim gr As Graphics = Graphics.FromImage(bmp)
                        Dim BrushColor As Color = Color.FromArgb(50, Color.DodgerBlue)
                        Dim FillBrush As New SolidBrush(BrushColor)

                        Dim P As New Pen(Color.Blue)
                        P.Width = 1
                        Dim x = pw.X
                        Dim width = tmpSx - pw.X
                        If pw.X > tmpSx Then
                            x = tmpSx
                            width = pw.X - tmpSx
                        End If
                        Dim y = pw.Y
                        Dim height = tmpSy - pw.Y
                        If pw.Y > tmpSy Then
                            y = tmpSy
                            height = pw.Y - tmpSy
                        End If

                        gr.SmoothingMode = DrawSmoothingMode

                        ' Guide lines are previewed as infinite lines through the last vertex and
                        ' the pointer; the other tools use a plain segment.
                        If Tool <> DirectCAD.EnumTool.EGuideLine Then
                            _ActiveDocument.DrawLine(gr, Pens.Black, New PointF(last.xPix, last.yPix), pw)
                        Else
                            _ActiveDocument.DrawLineInfinite(gr, Pens.Black, last.xPix, last.yPix, pw.X, pw.Y)
                        End If

                        ' Drawn straight to the window handle, bypassing OnPaint; the next repaint
                        ' from _Image wipes the preview.
                        Dim myG As Graphics = Graphics.FromHwnd(Me.Handle)

                        myG.DrawImage(bmp, New Point(0, 0))
                        gr.Dispose()
                        myG.Dispose()
                        bmp.Dispose()
                        P.Dispose()
                        FillBrush.Dispose()
                    Catch ex As Exception


                    End Try


                End If
            ' Dashed rectangle from the anchor to the pointer, normalised so the width and height
            ' stay positive: anchor (100,50) and pointer (40,80) give x 40, width 60, y 50, height
            ' 30.
            Case DirectCAD.EnumTool.EZoomWindow, DirectCAD.EnumTool.ESelectionRect, DirectCAD.EnumTool.ERectangle
                If ActiveDocument.ShapeOpen Then
                    GraphicOpen()
                    ' Disegna il rettangolo 
                    Dim x As Single
                    Dim width As Single
                    x = pw.X
                    width = tmpSx - pw.X

                    If pw.X > tmpSx Then
                        x = tmpSx
                        width = pw.X - tmpSx
                    End If
                    Dim y As Single
                    Dim height As Single
                    y = pw.Y
                    height = tmpSy - pw.Y
                    If pw.Y > tmpSy Then
                        y = tmpSy
                        height = pw.Y - tmpSy
                    End If
                    ' GraphicOpen has already made a plain black pen, so it is disposed and
                    ' replaced with a dashed one 1.2 wide.
                    If Not myPen Is Nothing Then myPen.Dispose()
                    myPen = New Pen(Color.Black)
                    myPen.Width = 1.2F
                    myPen.DashStyle = Drawing2D.DashStyle.Dash
                    myGr.DrawRectangle(myPen, x, y, width, height)

                    GraphicApply()

                End If
            Case DirectCAD.EnumTool.EPan
                If e.Button = Windows.Forms.MouseButtons.Left OrElse e.Button = Windows.Forms.MouseButtons.Middle Then
                    ' Pans by the movement since the previous event, then moves the anchor to the
                    ' current point, so the deltas never add up twice.
                    _ActiveDocument.DinamicPAN(tmpBx, tmpBy, pw.X, pw.Y)
                    _ActiveDocument.DrawAll()
                    tmpBx = pw.X
                    tmpBy = pw.Y
                End If

            Case DirectCAD.EnumTool.EDynamicZoom
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Same incremental rule: zoom from the previous Y to the current Y, then store
                    ' the current Y.
                    _ActiveDocument.DinamicZoom(tmpSy, pw.Y)
                    ActiveDocument.DrawAll()
                    tmpSy = pw.Y

                End If

            Case DirectCAD.EnumTool.EMeasure 'Measure Distance

                If (e.Button = Windows.Forms.MouseButtons.Left) Then

                    ' Pointer and anchor are passed in pixels; the distance and angle come back
                    ' ByRef into the fields the AngleDistance getter reads.
                    _ActiveDocument.DrawLineDistance(pw.X, pw.Y, tmpSx, tmpSy, _distance, _Angle)

                End If

            Case DirectCAD.EnumTool.ECircle
                If _ActiveDocument.ShapeOpen Then
                    ' Both points are built from pixel coordinates, so this radius is in pixels
                    ' and matches the pixel center given to AnimateCircle.
                    Dim circleRadius As Single = _ActiveDocument.GCadMath.Distance2D(New GCadPoint(New PointF(tmpSx, tmpSy), 0), New GCadPoint(New PointF(pw.X, pw.Y), 0))
                    AnimateCircle(tmpSx, tmpSy, circleRadius)
                End If

            Case DirectCAD.EnumTool.EArc
                If _ActiveDocument.ShapeOpen Then

                    If (TempPoly.VertexCount = 1) Then

                        ' With one vertex, a rubber line is drawn. With two, a real arc is added,
                        ' the document is redrawn and the arc is removed again, so the preview
                        ' uses the normal arc rendering.
                        AnimateLine(TempPoly.Vertex(0).xPix, TempPoly.Vertex(0).yPix, pw.X, pw.Y)
                    Else
                        Dim p1 As New GCadPoint(TempPoly.Vertex(0))
                        Dim p2 As New GCadPoint(TempPoly.Vertex(1))
                        _ActiveDocument.AddArc3P(p1.x, p1.y, p2.x, p2.y, eReal.x, eReal.y, ForeColor)
                        ActiveDocument.DrawAll()
                        _ActiveDocument.RemoveLastObject()
                    End If
                End If

            ' A cross cursor shows that a press here would grab a grip.
            Case DirectCAD.EnumTool.ESelection
                If objidx > -1 Then
                    Me.Cursor = Cursors.Cross
                Else
                    Me.Cursor = Cursors.Default
                End If

            Case DirectCAD.EnumTool.EMoveVert
                ' Each move sets the grabbed vertex of the selected entity to the pointer's world
                ' position and redraws; lines also write diagnostic output to the console.
                Dim target As Coord = ActiveDocument.GCadPointToCoord(eReal)
                Dim entity As GCadObjBase = ActiveDocument.GetEntityByIndex(SelectedObjectIdx)
                If entity.Type = ClassEnum.EnumObjectType.ELine Then
                    Dim ln As GCadLine = entity
                    Dim p0 As GCadPoint = ln.P0
                    Dim p1 As GCadPoint = ln.P1
                    If p1.y - p0.y = 0 Then
                        Console.WriteLine("y uguali")
                    End If
                    Console.WriteLine("vertex: " & SelectedObjectVertex & ", p1 " & p0.x & "," & p0.y & " eReal " & target.x & "," & target.y)
                End If
                ActiveDocument.TraslateVert(target.x, target.y, entity.ID, SelectedObjectVertex)
                ActiveDocument.DrawAll()

            Case DirectCAD.EnumTool.ERotate
                If _ActiveDocument.ShapeOpen Then
                    ' Before the second point exists, the pointer is added as a temporary vertex
                    ' just to draw the line from the pivot, then removed again.
                    If TempPoly.Vertici.Length < 2 Then
                        TempPoly.AddVertex(eReal)
                        AnimateLine(TempPoly.Vertici(0).xPix, TempPoly.Vertici(0).yPix, pw.X, pw.Y)
                        TempPoly.RemoveLastVertex()
                    Else
                        ' Once two vertices exist, every move previews the rotation without
                        ' keeping it.
                        RotateSelection(False, eReal)
                    End If
                End If

            Case DirectCAD.EnumTool.ESPLine
                If _ActiveDocument.ShapeOpen Then
                    ' The pointer is appended as a temporary last control point so the Bezier
                    ' preview follows it, and it is removed after drawing.
                    TempPoly.AddVertex(eReal)
                    GraphicOpen()
                    TempPoly.DrawBezier(myGr)
                    GraphicApply()
                    TempPoly.RemoveLastVertex()
                End If

            Case DirectCAD.EnumTool.EDim, DirectCAD.EnumTool.EDimAlign
                If Not _ActiveDocument.ShapeOpen Then Exit Sub
                GraphicOpen()

                ' With one vertex, P1 follows the pointer and a line from P0 is drawn. Afterwards
                ' P2 follows the pointer and the dimension animates itself.
                If TempPoly.Vertex.Length = 1 Then 'draw the only one vertex
                    TempDim.P1.x = eReal.x
                    TempDim.P1.y = eReal.y

                    _ActiveDocument.DrawLine(myGr, myPen, New PointF(TempDim.P0.xPix, TempDim.P0.yPix), pw)
                    GraphicApply()

                Else

                    TempDim.P2 = New GCadPoint()
                    TempDim.P2.x = eReal.x
                    TempDim.P2.y = eReal.y
                    TempDim.Animate(myGr)
                    GraphicApply()

                End If

            Case DirectCAD.EnumTool.EResizeCircle
                ' The world radius is written into the circle at once. For the preview it is
                ' turned into pixels as the difference between xToPix(radius) and xToPix(0), which
                ' removes the screen offset.
                Dim radius As Double = SelectedObject.Center.Distance(eReal)
                Dim pixRadius = ActiveDocument.xToPix(radius)
                Dim Zero = ActiveDocument.xToPix(0)
                Dim Raggio As Single = Math.Abs(pixRadius - Zero)
                SelectedObject.radius = radius
                AnimateCircle(SelectedObject.Center.xPix, SelectedObject.Center.yPix, Raggio)

        End Select
    End Sub
    ''' <summary>
    ''' Rotates about TempPoly vertex 0: translate the pivot to the origin, rotate by the angle of
    ''' the line from the pivot to eReal, translate back. With MouseDown False the document is
    ''' redrawn and the three steps are undone in reverse order, so a preview leaves the geometry as
    ''' it was.
    ''' </summary>
    Public Sub RotateSelection(ByVal MouseDown As Boolean, ByVal eReal As GCadPoint)
        Dim P0 As GCadPoint = TempPoly.Vertici(0)
        Dim P1 As GCadPoint = eReal
        _ActiveDocument.Traslate(-P0.x, -P0.y)
        Dim l As New GCadLine
        l.P0 = TempPoly.Vertici(0)
        l.P1 = P1
        Dim a As Single = _ActiveDocument.GCadMath.GetAngle(l)
        _ActiveDocument.Rotate(a)
        _ActiveDocument.Traslate(P0.x, P0.y)
        If Not MouseDown Then
            _ActiveDocument.DrawAll()
            _ActiveDocument.Traslate(-P0.x, -P0.y)
            _ActiveDocument.Rotate(-a)
            _ActiveDocument.Traslate(P0.x, P0.y)
        End If
    End Sub

    ''' <summary>
    ''' Scratch objects shared by GraphicOpen and GraphicApply. Each GraphicOpen must be followed by
    ''' GraphicApply, which disposes them.
    ''' </summary>
    Dim BTemp As Bitmap
    Dim myGr As Graphics
    Dim myPen As Pen
    Dim myBrush As Brush

    ''' <summary>
    ''' World vertices of the shape under construction. A new instance replaces it after each
    ''' completed or cancelled shape.
    ''' </summary>
    Private TempPoly As GCadPoligon
    Private BitMapFreeze As Bitmap
    ''' <summary>
    ''' Current command. ENone means no command, and HandleMouseMove and HandleMouseUp return early
    ''' in that case.
    ''' </summary>
    Private Tool As DirectCAD.EnumTool
    ''' <summary>
    ''' Dimension being built by the EDim clicks; it is replaced on each new first click.
    ''' </summary>
    Private TempDim As GCadDim = New GCadDim

    ''' <summary>
    ''' The Integer parameters round the pixel center given by the caller.
    ''' </summary>
    Private Sub AnimateCircle(ByVal x1 As Integer, ByVal y1 As Integer, ByVal Raggio As Single)

        GraphicOpen()
        _ActiveDocument.DrawCircle(myGr, myPen, x1, y1, Raggio)
        GraphicApply()
    End Sub


    ''' <summary>
    ''' Starts every preview from a fresh copy of the document's render, so a preview never builds
    ''' up over previous ones.
    ''' </summary>
    Private Sub GraphicOpen()

        BTemp = CType(_ActiveDocument.getImage.Clone(), Bitmap)
        myGr = Graphics.FromImage(BTemp)
        myGr.SmoothingMode = DrawSmoothingMode
        myPen = New Pen(Color.Black)
    End Sub
    ''' <summary>
    ''' Copies the preview to the window and disposes all the scratch objects, including any brush
    ''' made by SetMousePos.
    ''' </summary>
    Private Sub GraphicApply()
        Dim myG As Graphics = Graphics.FromHwnd(Me.Handle)
        myG.DrawImage(BTemp, New Point(0, 0))

        myGr.Dispose()
        myG.Dispose()
        BTemp.Dispose()
        If Not myPen Is Nothing Then myPen.Dispose()
        If Not myBrush Is Nothing Then myBrush.Dispose()

    End Sub
    Private Sub AnimateLine(ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        GraphicOpen()
        _ActiveDocument.DrawLine(myGr, myPen, x1, y1, x2, y2)
        GraphicApply()

    End Sub
    ' handle squared lines
    Public Sub VerifyRightLines(ByVal CTRL As Boolean, ByVal P0 As GCadPoint, ByRef pw1 As PointF, ByRef pw2 As PointF)


        ' With CTRL, the axis with the smaller world difference is collapsed onto the anchor, so
        ' the segment becomes horizontal or vertical. For example, anchor (0,0) and pointer (5,2)
        ' give dx 5 and dy 2, so the point becomes (5,0); a tie gives a horizontal line. In both
        ' cases the points go through world coordinates and back, so pw2 always returns as a
        ' converted pixel point.
        Dim C0 As Coord
        Dim C1 As Coord

        If CTRL Then
            Dim ZeroC As Coord
            Dim CurrentC As Coord
            ZeroC = ActiveDocument.GCadPointToCoord(P0)
            CurrentC = ActiveDocument.XYPixToRealCoord(pw2.X, pw2.Y)

            Dim DifC As Coord
            DifC.x = Math.Abs(CurrentC.x - ZeroC.x)
            DifC.y = Math.Abs(CurrentC.y - ZeroC.y)
            If DifC.x < DifC.y Then
                CurrentC.x = ZeroC.x
            Else
                CurrentC.y = ZeroC.y
            End If
            C0 = ZeroC
            C1 = CurrentC
        Else
            C0 = ActiveDocument.GCadPointToCoord(P0)
            C1 = ActiveDocument.XYPixToRealCoord(pw2.X, pw2.Y)

        End If

        pw1 = ActiveDocument.CoordRealToPixPointF(C0)
        pw2 = ActiveDocument.CoordRealToPixPointF(C1)

    End Sub
    ''' <summary>
    ''' Records the view in the zoom history when a pan or dynamic-zoom drag ends. Releasing the
    ''' middle button also ends the temporary pan that the middle press started.
    ''' </summary>
    Public Sub HandleMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If Tool = DirectCAD.EnumTool.ENone Then Exit Sub

        Select Case Tool

            Case DirectCAD.EnumTool.EPan
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    _ActiveDocument.ManageZoom.ADD(ActiveDocument.RectWorldSpace)


                ElseIf e.Button = Windows.Forms.MouseButtons.Middle Then
                    _ActiveDocument.ManageZoom.ADD(ActiveDocument.RectWorldSpace)
                    Pan(False)
                End If
            Case DirectCAD.EnumTool.EDynamicZoom
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    _ActiveDocument.ManageZoom.ADD(ActiveDocument.RectWorldSpace)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' MouseDown reaches this handler only when OnMouseDown passes the event to the base class,
    ''' which it does not do for clicks on the rulers.
    ''' </summary>
    Private Sub Canvas_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If Not AllowMouseFunct Then Exit Sub
        HandleMouseDown(sender, e)
    End Sub

    Private Sub Canvas_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If Not AllowMouseFunct Then Exit Sub
        HandleMouseMove(sender, e)

    End Sub

    Private Sub Canvas_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If Not AllowMouseFunct Then Exit Sub
        HandleMouseUp(sender, e)


    End Sub
    Private Sub Canvas_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

    End Sub
    Public Sub Canvas_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

        If Not AllowMouseFunct Then Exit Sub

        ' Zooms by the wheel delta around the pointer position, then redraws.
        _ActiveDocument.WhellZoom(e.Delta, e.X, e.Y)
        _ActiveDocument.DrawAll()


    End Sub
    ''' <summary>
    ''' Returns the document's current view through the four ByRef values.
    ''' </summary>
    Public Sub GetClientView(ByRef x1 As Double, ByRef y1 As Double, ByRef x2 As Double, ByRef y2 As Double)
        ActiveDocument.GetCurrentView(x1, y1, x2, y2)

    End Sub


    ''' <summary>
    ''' PaintComplete handler: stores the finished bitmap, counts the delivery for Canvas_Disposed,
    ''' and copies it to the window at once.
    ''' </summary>
    Private Sub AssociateImage(ByVal sender As Object, ByVal bmp As Image)
        _cntHandler += 1
        _Image = bmp
        AttachImage()

    End Sub
    ''' <summary>
    ''' Draws _Image straight to the window handle. Errors, for example while the handle is not
    ''' available, are ignored so a failed blit does not interrupt the caller.
    ''' </summary>
    Private Sub AttachImage()

        Try
            PubFun.FreeMemory()
            Using myG As Graphics = Graphics.FromHwnd(Me.Handle)
                myG.DrawImage(_Image, 0, 0)
            End Using

        Catch e As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Repaints from the stored render only. Errors while drawing are ignored.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        If _Image Is Nothing Then Exit Sub


        Try
            e.Graphics.DrawImage(_Image, 0, 0)

        Catch ex As Exception

        End Try

    End Sub

    Public Function DXFImport() As Boolean
        Return _ActiveDocument.DXFImport
    End Function

    Public Function DXFExport() As String
        Return _ActiveDocument.DXFExportGUI("")
    End Function

    ''' <summary>
    ''' Draws a half-transparent cyan 20×20 disc centred on the grip (offset by half the size, 10
    ''' px) and moves the system cursor onto the grip's screen position.
    ''' </summary>
    Private Sub SetMousePos(ByVal x As Single, ByVal y As Single)
        GraphicOpen()
        myPen.Dispose()
        myPen = New Pen(Color.Cyan)

        myBrush = New System.Drawing.SolidBrush(Color.FromArgb(127, Color.Cyan))
        Dim s As New Size(20, 20)

        myGr.FillEllipse(myBrush, New Rectangle(New Point(x - s.Width * 0.5, y - s.Height * 0.5), s))

        GraphicApply()
        Windows.Forms.Cursor.Position = Me.PointToScreen(New Point(x, y))
    End Sub

    Private previousCursor As Cursor

    ''' <summary>
    ''' Return a new, cropped to actual canvas view, bitmap. Note that returned bitmap is non-transparent
    ''' </summary>
    Public Function GetBitmapCurrentView(ByVal w As Integer, ByVal h As Integer) As Bitmap

        ' Negative sizes are rejected here; a size of zero is left to the Bitmap constructor.
        If w < 0 OrElse h < 0 Then
            Throw New ArgumentException(String.Format("Cannot create a {0} x {1} bitmap", w, h))
        End If


        'save values
        Dim bmp = _ActiveDocument.BMP
        ' The document's target bitmap, its size, its scale and its world view are saved so the
        ' document can be returned to its on-screen state after rendering off-screen.
        Dim wbmp = _ActiveDocument.WBitmap
        Dim hbmp = _ActiveDocument.HBitmap
        Dim pscale = _ActiveDocument.PScale
        Dim rectWorldSpace = _ActiveDocument.RectWorldSpace

        'change values
        _ActiveDocument.CopyMode = True
        ' The document is pointed at a new w×h bitmap, and ZoomAll then renders the drawing
        ' extents into it.
        _ActiveDocument.BMP = New Bitmap(w, h)
        _ActiveDocument.WBitmap = w
        _ActiveDocument.HBitmap = h
        _ActiveDocument.PScale = New RectangleF(0, 0, w, h)
        ZoomAll()

        Dim r = _ActiveDocument.BMP

        'restore values
        _ActiveDocument.WBitmap = wbmp
        _ActiveDocument.HBitmap = hbmp
        _ActiveDocument.PScale = pscale
        _ActiveDocument.RectWorldSpace = rectWorldSpace
        _ActiveDocument.BMP = bmp

        _ActiveDocument.CopyMode = False

        Return r 'it must be cropped
    End Function

    ''' <summary>
    ''' Draws the given lines as a one-off dashed preview over the current render; the next redraw
    ''' removes them.
    ''' </summary>
    Public Sub dwTempLines(ByVal l As List(Of GCadLine))

        GraphicOpen()
        myPen.Dispose()
        myPen = New Pen(Color.Black) With {.Width = 1, .DashStyle = Drawing2D.DashStyle.Dash}

        For Each line In l
            myGr.DrawLine(myPen, line.P0.xPix, line.P0.yPix, line.P1.xPix, line.P1.yPix)
        Next

        GraphicApply()
    End Sub
    ''' <summary>
    ''' Single object: opens and applies its own preview graphics.
    ''' </summary>
    Public Sub dwTempObject(ByVal o As GCadObjBase)

        dwTempObject(o, True)
    End Sub
    ''' <summary>
    ''' List version: opens the preview graphics once, draws every object on them and copies the
    ''' result to the window once.
    ''' </summary>
    Public Sub dwTempObject(ByVal l As List(Of GCadObjBase))

        GraphicOpen()

        For Each obj As GCadObjBase In l
            dwTempObject(obj, False)
        Next

        GraphicApply()
    End Sub

    ''' <summary>
    ''' Draws one object as a thin black dashed outline on myGr. When manageGraphic is False, the
    ''' caller must already have called GraphicOpen. Types not listed here draw nothing.
    ''' </summary>
    Private Sub dwTempObject(ByVal o As GCadObjBase, ByVal manageGraphic As Boolean)
        If manageGraphic Then
            GraphicOpen()
        End If
        'otherwise reuse previous used graphic objects

        If myPen Is Nothing Then myPen = New Pen(Color.Black)
        ' The pen is reset on every call because callers such as SetMousePos and dwTempLines leave
        ' it with another color or style.
        If myPen.Color <> Color.Black Then myPen.Color = Color.Black
        If myPen.Width <> 1 Then myPen.Width = 1
        If myPen.DashStyle <> Drawing2D.DashStyle.Dash Then myPen.DashStyle = Drawing2D.DashStyle.Dash

        Select Case o.GetType
            Case GetType(GCadLine)
                Dim l As GCadLine = o
                myGr.DrawLine(myPen, l.P0.xPix, l.P0.yPix, l.P1.xPix, l.P1.yPix)

            Case GetType(GCadCircle)
                Dim c As GCadCircle = o
                ' The world radius is turned into pixels as the difference from xToPix(0), which
                ' removes the screen offset and keeps only the scale.
                Dim pixRadius = ActiveDocument.xToPix(c.Radius)
                Dim Zero = ActiveDocument.xToPix(0)
                Dim radius As Single = Math.Abs(pixRadius - Zero)
                myGr.DrawEllipse(myPen, c.Center.xPix - radius, c.Center.yPix - radius, radius * 2, radius * 2)

            Case GetType(GCadDim)
                Dim [dim] As GCadDim = o
                myGr.DrawLine(myPen, [dim].P0.xPix, [dim].P0.yPix, [dim].P1.xPix, [dim].P1.yPix)
                Dim mid As GCadPoint = MathModule.MidLine([dim].P0, [dim].P1)
                Using foreBrush As Brush = New System.Drawing.SolidBrush(Color.Black)
                    myGr.DrawString([dim].Text, [dim].Font, foreBrush, mid.xPix, mid.yPix)
                End Using

            Case GetType(GCadPoligon)
                Dim poly As GCadPoligon = o

                ' A shape needs at least two perimeter points to draw. Polylines are drawn as open
                ' segments; all other shapes are closed with DrawPolygon.
                If poly.PerimeterPoits.Length > 1 Then
                    Dim ap(0 To poly.PerimeterPoits.Length - 1) As System.Drawing.Point
                    For i1 As Integer = 0 To poly.PerimeterPoits.Length - 1
                        ap(i1) = New System.Drawing.Point(poly.PerimeterPoits(i1).xPix, poly.PerimeterPoits(i1).yPix)
                    Next

                    If poly.IsPolyLine Then
                        For i1 As Integer = 0 To ap.Length - 2
                            myGr.DrawLine(myPen, ap(i1), ap(i1 + 1))
                        Next
                    Else
                        myGr.DrawPolygon(myPen, ap)
                    End If
                End If

            Case GetType(GCadArc)
                Dim a As GCadArc = o

                Dim pixRadius = ActiveDocument.xToPix(a.Radius)
                Dim Zero = ActiveDocument.xToPix(0)
                Dim radius As Single = Math.Abs(pixRadius - Zero)

                ' The angles are negated because GDI+ DrawArc measures them clockwise.
                myGr.DrawArc(myPen, a.Center.xPix - radius, a.Center.yPix - radius, 2 * radius, 2 * radius, -a.StartAngle, -a.SweepAngle)

        End Select

        If manageGraphic Then
            GraphicApply()
        End If

    End Sub
    ''' <summary>
    ''' When the rulers are shown, a click inside them does not reach the base class, so the Click
    ''' event is not raised.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        If ActiveDocument.ShowRulers Then

            If ActiveDocument.Rulers.Contains(DirectCast(e, System.Windows.Forms.MouseEventArgs).Location) Then Exit Sub


        End If

        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        If ActiveDocument.ShowRulers Then
            If ActiveDocument.Rulers.Contains(e.Location) Then Exit Sub
        End If

        MyBase.OnMouseClick(e)
    End Sub

    ''' <summary>
    ''' A press inside the rulers goes to the rulers and skips the base class. As a result MouseDown
    ''' is never raised, and Canvas_MouseDown with its tool logic does not run for that press.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If ActiveDocument.ShowRulers Then
            If ActiveDocument.Rulers.Contains(e.Location) Then
                ActiveDocument.Rulers.HandleMouseDown(Me, e)
                Exit Sub
            End If
        End If
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>
    ''' Releases inside the rulers are swallowed the same way, so HandleMouseUp does not see them.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        If ActiveDocument.ShowRulers Then
            If ActiveDocument.Rulers.Contains(e.Location) Then Exit Sub
        End If
        MyBase.OnMouseUp(e)


    End Sub

End Class
