' Shows the drawing's objects in a tree grouped by kind and, when one is picked, builds an
' editable property sheet for it in pnlProperties. Load fills TV1 from Objects and stores each
' object's list index in its node Tag. AfterSelect reads that index back, clears the sheet and
' calls LoadProperties. LoadProperties recreates a pool of hidden Panel, Label, Button, TextBox,
' ComboBox and CheckBox controls indexed by slot. The Set* helpers, AddPropVert and
' AddFillProperty then fill slots in rising order, each returning the last slot it used so the
' caller can continue from there, and only panels made visible are finally added to pnlProperties.
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports System.Math
Imports Dormeto.xDirectCad.DormeToCad.Objects.ClassEnum
Imports Dormeto.xDirectCad.DormeToCad.Common
Imports Dormeto.xDirectCad.DormeToCad.Objects

Public Class ObjectsInfo

    ''' <summary>
    ''' Control pools indexed by slot. The controls of slot k normally go into panels(k), giving one
    ''' row per panel. Load replaces the size 20 with BufferSize.
    ''' </summary>
    Dim panels(20) As Panel
    Dim labels(20) As Label
    Dim buttons(20) As Button
    Dim Texts(20) As TextBox
    Dim DD(20) As ComboBox
    Dim CheckBoxes(20) As CheckBox
    ''' <summary>
    ''' Highest slot index in every pool, so the arrays hold BufferSize + 1 entries. It starts at
    ''' 250, grows in LoadProperties for large polygons and is never lowered here. Apply and Cancel
    ''' always use the top two slots.
    ''' </summary>
    Dim BufferSize As Integer = 250

    Public canvas As Canvas
    ''' <summary>
    ''' Must be assigned before the form loads. Node Tags store positions in this list, so
    ''' reordering it afterwards would make them point at the wrong objects.
    ''' </summary>
    Public Objects As List(Of GCadObjBase)


    Private Sub ObjectsInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Sized here so LoadProperties can fill every slot from 0 to BufferSize.
        ReDim panels(BufferSize), labels(BufferSize), buttons(BufferSize), Texts(BufferSize), DD(BufferSize), CheckBoxes(BufferSize)


        ' Category nodes get no Tag, which is how TV1_AfterSelect tells them apart from object
        ' nodes.
        Dim ts As TreeNode = TV1.Nodes.Add("Settings")
        Dim tp As TreeNode = TV1.Nodes.Add("Punti")
        Dim tc As TreeNode = TV1.Nodes.Add("Cerchi")
        Dim ta As TreeNode = TV1.Nodes.Add("Archi")
        Dim tl As TreeNode = TV1.Nodes.Add("Linee")
        Dim tpl As TreeNode = TV1.Nodes.Add("Polylinee")
        Dim tspl As TreeNode = TV1.Nodes.Add("SPLines")
        Dim tpg As TreeNode = TV1.Nodes.Add("Poligoni")
        Dim trect As TreeNode = TV1.Nodes.Add("Rettangoli")
        Dim timage As TreeNode = TV1.Nodes.Add("Immagine")
        Dim tdimlin As TreeNode = TV1.Nodes.Add("Dim Lineari")
        Dim tdimall As TreeNode = TV1.Nodes.Add("Dim Allineate")
        Dim ttext As TreeNode = TV1.Nodes.Add("Testi")
        Dim tobj As TreeNode


        ' Each object node stores its position i in Objects as its Tag. Types without a case, such
        ' as EArrow, get no node.
        For i = 0 To Objects.Count - 1
            Dim gcobj As GCadObjBase = Objects(i)

            Select Case gcobj.Type
                Case EnumObjectType.EArc
                    tobj = ta.Nodes.Add(gcobj.ID)
                    tobj.Tag = i
                Case EnumObjectType.EArrow
                Case EnumObjectType.ECircle
                    tobj = tc.Nodes.Add(gcobj.ID)
                    tobj.Tag = i
                Case EnumObjectType.EDim
                    Dim gcd As GCadDim = gcobj
                    ' Aligned dimensions go under one node, and every other QuoteType is listed as
                    ' linear. The node text adds the dimension's text to its ID.
                    If gcd.QuoteType = EnumQuoteType.EAligned Then
                        tobj = tdimall.Nodes.Add(gcobj.ID & " - " & gcd.Text)
                        tobj.Tag = i
                    Else
                        tobj = tdimlin.Nodes.Add(gcobj.ID & " - " & gcd.Text)
                        tobj.Tag = i
                    End If

                Case EnumObjectType.EImage
                    tobj = timage.Nodes.Add(gcobj.ID)
                    tobj.Tag = i
                Case EnumObjectType.ELine
                    tobj = tl.Nodes.Add(gcobj.ID)
                    tobj.Tag = i
                Case EnumObjectType.EPoint
                    tobj = tp.Nodes.Add(gcobj.ID)
                    tobj.Tag = i
                Case EnumObjectType.EPolygon
                    Dim gcd As GCadPoligon = gcobj
                    ' These checks aren't exclusive. A polygon flagged as both polyline and Bezier
                    ' appears under both nodes with the same index, and one with neither flag is
                    ' listed as a plain polygon.
                    If gcd.IsPolyLine Then
                        tobj = tpl.Nodes.Add(gcobj.ID)
                        tobj.Tag = i
                    End If

                    If gcd.IsBezier Then
                        tobj = tspl.Nodes.Add(gcobj.ID)
                        tobj.Tag = i
                    End If

                    If gcd.IsPolyLine = False AndAlso gcd.IsBezier = False Then
                        tobj = tpg.Nodes.Add(gcobj.ID)
                        tobj.Tag = i
                    End If
                Case EnumObjectType.ERectangle
                    tobj = trect.Nodes.Add(gcobj.ID)
                    tobj.Tag = i
                Case EnumObjectType.EText
                    tobj = ttext.Nodes.Add(gcobj.ID & " - " & CType(gcobj, GCadText).Text)
                    tobj.Tag = i
            End Select

        Next
    End Sub

    ''' <summary>
    ''' Builds the sheet for obj, whose position in Objects is idx. TV1_AfterSelect runs
    ''' ClearProperties first. Every pooled control is recreated, so controls from an earlier call
    ''' are no longer referenced by the arrays.
    ''' </summary>
    Public Sub LoadProperties(obj As GCadObjBase, idx As Integer)

        Dim i As Integer

        ' A polygon's vertices take two slots each, so the slots grow past 250 to hold them all
        ' with room for the rows that follow.
        If obj.Type = EnumObjectType.EPolygon AndAlso 2 * obj.Vertex.Length + 50 > BufferSize Then
            BufferSize = 2 * obj.Vertex.Length + 50
            ReDim panels(BufferSize), labels(BufferSize), buttons(BufferSize), Texts(BufferSize), DD(BufferSize), CheckBoxes(BufferSize)
        End If

        ' Fresh hidden controls are made for every slot from 0 to BufferSize. Only those that a
        ' helper marks visible reach the screen.
        For i = 0 To BufferSize
            panels(i) = New Panel
            panels(i).Visible = False
            panels(i).Left = 0
            panels(i).Width = pnlProperties.Width
            panels(i).Height = 20


            DD(i) = New ComboBox()
            DD(i).Visible = False

            labels(i) = New Label
            labels(i).Visible = False

            buttons(i) = New Button
            buttons(i).Visible = False

            Texts(i) = New TextBox()
            Texts(i).Visible = False

            CheckBoxes(i) = New CheckBox
            CheckBoxes(i).Visible = False
        Next

        ' Common rows use the fixed slots 0 to 5. ID and ordinal index are read-only because
        ' enabled is False.
        SetText(0, "ID", obj.ID, False)
        SetText(1, "Idx ordinale:", idx, False)
        ' SetCheckBox puts this box in panels(1), next to the index text. Left 250 moves it to the
        ' right on that row.
        SetCheckBox(1, "Selected", obj.ShowGrips)

        CheckBoxes(1).Left = 250
        SetText(2, "Name", obj.Name)
        Texts(2).Width = 150
        SetText(3, "Tag", obj.Tag)
        SetText(4, "Layer", obj.LayerName)
        SetCheckBox(4, "Color By Layer", obj.ColorByLayer)
        CheckBoxes(4).Left = 250
        Dim rc As RectangleF = obj.Rectangle
        ' SetLabel returns 5, so idx1 becomes 6, the first free slot for type-specific rows.
        Dim idx1 As Integer = SetLabel(5, "Rectangle: " & "X " & rc.X & ", Y " &
                                                                     rc.Y & ", Width " & rc.Width & ", Height " &
                                                                     rc.Height) + 1
        'Aggiunge proprietà dello specifico Oggetto
        Select Case obj.Type

            Case EnumObjectType.EArc

            ' AddPropVert(i) writes to slots i+1 and i+2 and returns i+2. With the extra + 1, slot
            ' i stays empty. Starting from 6, Center uses panel 7 (X in 7, Y in 8) and Radius
            ' lands at 9.
            Case EnumObjectType.ECircle
                Dim c As GCadCircle = obj
                idx1 = AddPropVert(idx1, c.Center, "Center ") + 1
                idx1 = SetText(idx1, "Radius", c.Radius) + 1
                idx1 = AddFillProperty(c, idx1) + 1

            ' Traced from 6, P0, P1 and P2 take panels 7, 10 and 13. Text is slot 15, and
            ' Texts(idx1 - 1) widens that same box.
            Case EnumObjectType.EDim
                Dim d As GCadDim = obj

                idx1 = AddPropVert(idx1, d.P0, "P0 ") + 1
                idx1 = AddPropVert(idx1, d.P1, "P1 ") + 1
                idx1 = AddPropVert(idx1, d.P2, "P2 ") + 1

                idx1 = SetText(idx1, "Text", d.Text) + 1
                Texts(idx1 - 1).Width = 150


                Dim col As New Collection
                col.Add(EnumQuoteType.EAligned.ToString)
                col.Add(EnumQuoteType.ELinear.ToString)
                col.Add(EnumQuoteType.EPoint.ToString)
                col.Add(EnumQuoteType.EArc.ToString)
                col.Add(EnumQuoteType.EDiameter.ToString)
                col.Add(EnumQuoteType.EAngle.ToString)

                ' Only the six QuoteType names shown are offered. A value not among them leaves
                ' the combo with no selection.
                idx1 = SetDropDown(idx1, "Quote Type", col, d.QuoteType.ToString) + 1

                idx1 = SetText(idx1, "Width", d.Width) + 1

                idx1 = SetButtonColor(idx1, idx1, "Color", d.Color) + 1

                ' i0 is the panel shared by Size of Symbol and the Vectorial Font checkbox. The
                ' checkbox is then moved to Left 250 on that row.
                Dim i0 As Integer = idx1
                idx1 = SetText2(i0, idx1, "Size of Symbol", d.d) + 1
                idx1 = SetCheckBox2(i0, idx1, "Vectorial Font", d.VectorFont) + 1
                CheckBoxes(idx1 - 1).Left = 250


                col = New Collection()

                col.Add(EnumQuoteSymbol.ENone.ToString, , , )
                col.Add(EnumQuoteSymbol.EArrow.ToString)
                col.Add(EnumQuoteSymbol.ECircle.ToString)
                col.Add(EnumQuoteSymbol.ELine.ToString)

                idx1 = SetDropDown(idx1, "Symbol Type", col, d.SymbolType.ToString) + 1

                col = New Collection()

                col.Add(EnumSymbolPos.ENone.ToString)
                col.Add(EnumSymbolPos.EP0.ToString)
                col.Add(EnumSymbolPos.EP1.ToString)
                col.Add(EnumSymbolPos.EBoth.ToString)

                idx1 = SetDropDown(idx1, "Applied to verticies", col, d.DimSymbolPos.ToString) + 1

                idx1 = SetCheckBox(idx1, "Hide Text", d.HideText) + 1
                idx1 = SetText(idx1, "HeightLinesPix", d.HeightLinesPix) + 1
            Case EnumObjectType.EImage

            Case EnumObjectType.ELine
                Dim t As GCadLine = obj

                Dim col As New Collection()

                ' Items are LineCap enum names, so the current StartCap and EndCap ToString can be
                ' matched. Both combos copy their entries from the same col.
                col.Add(System.Drawing.Drawing2D.LineCap.AnchorMask.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.ArrowAnchor.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.Custom.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.DiamondAnchor.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.Flat.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.NoAnchor.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.Round.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.RoundAnchor.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.Square.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.SquareAnchor.ToString())
                col.Add(System.Drawing.Drawing2D.LineCap.Triangle.ToString())

                idx1 = SetText(idx1, "BorderWidth", t.LineWidth) + 1

                ' DashStyle is shown as its enum name in a plain text box, not in a list.
                idx1 = SetText(idx1, "DashStyle", t.DashStyle.ToString) + 1

                idx1 = SetDropDown(idx1, "StartCap", col, t.StartCap.ToString) + 1
                idx1 = SetDropDown(idx1, "EndCap", col, t.EndCap.ToString) + 1

                idx1 = SetText(idx1, "Line Angle", t.LineAngle) + 1

                idx1 = AddPropVert(idx1, t.P0, "P0 ") + 1
                idx1 = AddPropVert(idx1, t.P1, "P1 ") + 1

                idx1 = SetButtonColor(idx1, idx1, "Color", t.Colore) + 1

            Case EnumObjectType.EPoint

                Dim t As GCadPoint = obj

                Dim col As New Collection()

                col.Add(GCadPoint.ShapeAspect.Circle.ToString())
                col.Add(GCadPoint.ShapeAspect.Cross.ToString())
                col.Add(GCadPoint.ShapeAspect.None.ToString())
                col.Add(GCadPoint.ShapeAspect.Square.ToString())

                ' Aspect is matched by name against the four ShapeAspect entries.
                idx1 = SetDropDown(idx1, "Aspect", col, t.Aspect.ToString) + 1
                idx1 = SetCheckBox(idx1, "IsWidthPixtel", t.IsWidthPixel) + 1
                idx1 = SetButtonColor(idx1, idx1, "Color", t.Color) + 1
            Case EnumObjectType.EPolygon
                Dim t As GCadPoligon = obj

                Dim vts() As GCadPoint = t.Vertex

                Dim j As Integer
                For j = 0 To vts.Length - 1
                    ' No "+ 1" here. The next vertex starts at the returned Y slot + 1, so
                    ' vertices take consecutive pairs of slots: from 6 they use 7/8, 9/10, and so
                    ' on. LoadProperties has grown BufferSize to hold them.
                    idx1 = AddPropVert(idx1, vts(j), "Vert " & j)
                Next


                pnlProperties.Height = 700 + vts.Length * 40

                ' After the loop, idx1 is the last Y slot, whose panel is otherwise unused. i0
                ' reuses that panel as the row for the IsPolyLine (Left 120) and IsBezier (Left
                ' 250) checkboxes.
                Dim i0 = idx1
                idx1 = SetCheckBox2(i0, idx1, "IsPolyLine", t.IsPolyLine) + 1
                CheckBoxes(idx1 - 1).Left = 120
                idx1 = SetCheckBox2(i0, idx1, "IsBezier", t.IsBezier) + 1
                CheckBoxes(idx1 - 1).Left = 250


                idx1 = AddFillProperty(t, idx1) + 1

                If DirectCast(obj, GCadPoligon).IsPolyLine Then

                End If

                If DirectCast(obj, GCadPoligon).IsBezier Then

                End If

                If DirectCast(obj, GCadPoligon).IsPolyLine = False AndAlso DirectCast(obj, GCadPoligon).IsBezier = False Then

                End If

            Case EnumObjectType.ERectangle

            Case EnumObjectType.EText

                Dim t As GCadText = obj

                ' The text box is widened to 300 for the content.
                idx1 = SetText(idx1, "Text", t.Text, , 300) + 1
                idx1 = SetText(idx1, "Angle", t.Angle) + 1

                Dim vts() As GCadPoint = t.Vertex

                Dim j As Integer
                ' As in the polygon case, there is no + 1 between vertices. The InsertPoint row
                ' that follows keeps its + 1 and so skips a slot.
                For j = 0 To vts.Length - 1
                    idx1 = AddPropVert(idx1, vts(j), "Vert " & j)
                Next

                idx1 = AddPropVert(idx1, t.InsertPoint, "InsertPoint ") + 1

                idx1 = SetButtonColor(idx1, idx1, "Color", t.Color) + 1

            Case Else

        End Select


        'Inserimento button apply e Cancel
        i = BufferSize - 1

        ' Apply uses slot BufferSize - 1 and Cancel uses slot BufferSize, both in panel BufferSize
        ' - 1, so they share the last row at Left 50 and 250. This is why the arrays reach index
        ' BufferSize.
        idx1 = SetButton(i, i, "Apply", 50) + 1
        idx1 = SetButton(i, idx1, "Cancel", 250) + 1

        panels(i).Height = 25

        ' Visible panels are added in slot order. Skipped slots add nothing.
        For i = 0 To BufferSize
            If panels(i).Visible Then
                pnlProperties.Controls.Add(panels(i))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds the fill rows for a circle or polygon from slot i and returns the last slot used. t is
    ''' Object, so FillMode, BorderColor and the other members are resolved late at run time and
    ''' must exist on the object passed.
    ''' </summary>
    Public Function AddFillProperty(t As Object, i As Integer) As Integer
        Dim idx As Integer
        idx = i

        Dim col As New Collection()
        col.Clear()
        Dim fillmode As String
        col.Add("Nessuno")
        col.Add("Riempimento uniforme")
        col.Add("Riempimento Gradient Verticale")
        col.Add("Riempimento Gradient Orizzontale")
        ' Texture choices come from the file names in a fixed folder.
        Dim dir As New DirectoryInfo("C:\\0\\DormeTo\\Retini\\")
        ' If this folder is absent, no "Retino: " entries are listed. Each file becomes a
        ' "Retino: " entry in the list.
        If dir.Exists Then
            Dim får() As FileInfo = dir.GetFiles()

            For Each fileinfo In får
                col.Add("Retino: " & fileinfo.Name)
            Next
        End If

        ' The fill mode's enum name is mapped to its list entry so SetDropDown can preselect it. A
        ' name not handled below stays as it is and matches no entry.
        fillmode = t.FillMode.ToString

        Dim GradientMode As String

        Select Case fillmode

            Case "Color"
                fillmode = "Riempimento uniforme"

            Case "None"
                fillmode = "Nessuno"

            Case "Bitmap"
                ' A bitmap fill is preselected only when the text of FillTexture equals one of the
                ' listed file names.
                fillmode = "Retino: " & t.FillTexture.ToString
            Case "Gradient"
                ' GradientMode is set only in this case. For other fills it stays Nothing, and the
                ' GradientMode combo gets no selection.
                If t.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal Then
                    fillmode = "Riempimento Gradient Orizzontale"
                    GradientMode = t.GradientMode.ToString
                End If

                If t.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.Vertical Then
                    fillmode = "Riempimento Gradient Verticale"
                    GradientMode = t.GradientMode.ToString
                End If


        End Select

        idx = SetDropDown(idx, "FillMode", col, fillmode, True) + 1
        ' BorderColor and BorderWidth go into panel i0. The Left offsets below
        ' place them side by side on that row; FillColor takes its own row.
        Dim i0 = idx
        idx = SetButtonColor(i0, idx, "BorderColor", t.BorderColor) + 1
        buttons(idx - 1).Left = 120
        idx = SetText2(i0, idx, "BorderWidth", t.BorderWidth) + 1
        labels(idx - 1).Left = 150
        Texts(idx - 1).Left = 250
        idx = SetButtonColor(idx, idx, "FillColor", t.FillColor) + 1
        idx = SetText(idx, "FillTexture", t.FillTexture, False) + 1

        ' Clearing col doesn't affect the FillMode combo, because SetDropDown has already copied
        ' its entries into DD.
        col.Clear()
        col.Add(System.Drawing.Drawing2D.LinearGradientMode.Horizontal.ToString)
        col.Add(System.Drawing.Drawing2D.LinearGradientMode.Vertical.ToString)

        idx = SetDropDown(idx, "GradientMode", col, GradientMode) + 1
        ' GradientColor1 keeps the default Left positions, and GradientColor2 is shifted to 250
        ' and 350 on the same panel i0.
        i0 = idx
        idx = SetButtonColor(i0, idx, "GradientColor1", t.GradientColor1) + 1
        idx = SetButtonColor(i0, idx, "GradientColor2", t.GradientColor2) + 1
        labels(idx - 1).Left = 250
        buttons(idx - 1).Left = 350
        idx = SetText(idx, "Transparency", t.Transparency) + 1

        Return idx

    End Function

    ''' <summary>
    ''' Adds a vertex row. The label and X go in slot i+1, and Y uses TextBox i+2 but is placed in
    ''' panel i+1. Returns i+2, the Y slot, so panel i+2 stays empty unless the caller reuses it.
    ''' For example, i = 6 fills panel 7 and returns 8.
    ''' </summary>
    Public Function AddPropVert(i As Integer, p As GCadPoint, text As String) As Integer

        Dim idx As Integer = i + 1
        labels(idx).Text = text
        labels(idx).Left = 0
        labels(idx).Visible = True

        Texts(idx).Text = p.x
        Texts(idx).Left = 120
        Texts(idx).Visible = True

        Texts(idx + 1).Text = p.y
        Texts(idx + 1).Left = 250
        Texts(idx + 1).Visible = True


        panels(idx).Controls.Add(labels(idx))
        panels(idx).Controls.Add(Texts(idx))
        panels(idx).Controls.Add(Texts(idx + 1))
        panels(idx).Visible = True

        Return idx + 1
    End Function


    ''' <summary>
    ''' The label shows the colour name, and a 21x21 button with that BackColor serves as the
    ''' swatch. The slot idx controls go into panel panidx, so two colours can share a row. Returns
    ''' idx.
    ''' </summary>
    Public Function SetButtonColor(panidx As Integer, idx As Integer, Text As String, col As Color) As Integer
        labels(idx).Text = Text & "(" & col.Name & ")"
        labels(idx).Left = 0
        labels(idx).Visible = True


        buttons(idx).Name = "Button" & idx
        buttons(idx).Text = ""
        buttons(idx).Left = 180
        buttons(idx).Margin = New System.Windows.Forms.Padding(3)
        buttons(idx).Width = 21
        buttons(idx).Height = 21
        buttons(idx).BackColor = col
        buttons(idx).Visible = True


        panels(panidx).Controls.Add(labels(idx))
        panels(panidx).Controls.Add(buttons(idx))
        panels(panidx).Visible = True

        Return idx
    End Function

    ''' <summary>
    ''' Returns idx unchanged. panidx lets Apply and Cancel sit in one panel.
    ''' </summary>
    Public Function SetButton(panidx As Integer, idx As Integer, Text As String, _left As Integer) As Integer
        buttons(idx).Name = "Button" & idx
        buttons(idx).Text = Text
        buttons(idx).Left = _left
        buttons(idx).Visible = True

        panels(panidx).Controls.Add(buttons(idx))
        panels(panidx).Visible = True

        Return idx
    End Function

    ''' <summary>
    ''' Puts the box in panels(idx), the same panel SetText uses for that slot, so the two can share
    ''' a row.
    ''' </summary>
    Public Function SetCheckBox(idx As Integer, label As String, value As Boolean) As Integer
        CheckBoxes(idx).Text = label
        CheckBoxes(idx).Left = 0
        CheckBoxes(idx).Visible = True
        CheckBoxes(idx).Checked = value

        panels(idx).Controls.Add(CheckBoxes(idx))
        panels(idx).Visible = True

        Return idx
    End Function

    ''' <summary>
    ''' Same as SetCheckBox, but the box goes into panels(ipnl), so the caller chooses the row.
    ''' </summary>
    Public Function SetCheckBox2(ipnl As Integer, idx As Integer, label As String, value As Boolean) As Integer
        CheckBoxes(idx).Text = label
        CheckBoxes(idx).Left = 0
        CheckBoxes(idx).Visible = True
        CheckBoxes(idx).Checked = value

        panels(ipnl).Controls.Add(CheckBoxes(idx))
        panels(ipnl).Visible = True

        Return idx
    End Function

    ''' <summary>
    ''' The label spans the whole sheet width, which suits long read-only text.
    ''' </summary>
    Public Function SetLabel(idx As Integer, Text As String) As Integer
        labels(idx).Text = Text
        labels(idx).Left = 0
        labels(idx).Width = pnlProperties.Width
        labels(idx).Visible = True

        panels(idx).Controls.Add(labels(idx))
        panels(idx).Visible = True
        Return idx
    End Function

    ''' <summary>
    ''' Fills DD(idx) from a 1-based VB Collection and preselects the entry equal to value, with the
    ''' last match winning. The label shows the name followed by the current value. For example,
    ''' "ELinear" is item 2 of the quote list, so SelectedIndex becomes 1.
    ''' </summary>
    Public Function SetDropDown(idx As Integer,
        label As String, coll As Microsoft.VisualBasic.Collection,
        value As String, Optional enabled As Boolean = True,
        Optional width As Integer = 0) As Integer
        labels(idx).Text = label & " " & value
        labels(idx).Left = 0
        labels(idx).Visible = True

        Dim idx1 As Integer = -1
        For i As Integer = 1 To coll.Count
            DD(idx).Items.Add(coll(i))
            If coll(i) = value Then idx1 = i
        Next

        If idx1 > -1 Then
            ' Collection positions start at 1 and ComboBox indices start at 0, hence the - 1. idx1
            ' stays -1 when nothing matches.
            DD(idx).SelectedIndex = idx1 - 1
        End If

        DD(idx).Left = 120
        If width > 0 Then DD(idx).Width = width
        DD(idx).Visible = True
        DD(idx).Enabled = enabled

        panels(idx).Controls.Add(labels(idx))
        panels(idx).Controls.Add(DD(idx))
        panels(idx).Visible = True

        Return idx
    End Function

    ''' <summary>
    ''' Puts the label at 0 and the text box at 120 in panels(idx). Passing enabled False makes the
    ''' row read-only. Returns idx.
    ''' </summary>
    Public Function SetText(idx As Integer, label As String, value As String, Optional enabled As Boolean = True, Optional width As Integer = 0) As Integer
        labels(idx).Text = label
        labels(idx).Left = 0
        labels(idx).Visible = True

        Texts(idx).Text = value
        Texts(idx).Left = 120
        If width > 0 Then Texts(idx).Width = width
        Texts(idx).Visible = True
        Texts(idx).Enabled = enabled

        panels(idx).Controls.Add(labels(idx))
        panels(idx).Controls.Add(Texts(idx))
        panels(idx).Visible = True

        Return idx
    End Function

    ''' <summary>
    ''' Same as SetText, but with a separate panel index, so the box can join another slot's row.
    ''' </summary>
    Public Function SetText2(ipnl As Integer, idx As Integer, label As String, value As String, Optional enabled As Boolean = True, Optional width As Integer = 0) As Integer
        labels(idx).Text = label
        labels(idx).Left = 0
        labels(idx).Visible = True

        Texts(idx).Text = value
        Texts(idx).Left = 120
        If width > 0 Then Texts(idx).Width = width
        Texts(idx).Visible = True
        Texts(idx).Enabled = enabled

        panels(ipnl).Controls.Add(labels(idx))
        panels(ipnl).Controls.Add(Texts(idx))
        panels(ipnl).Visible = True

        Return idx
    End Function

    Private Sub TV1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TV1.AfterSelect
        ' Category nodes have no Tag and only clear the sheet.
        If String.IsNullOrWhiteSpace(e.Node.Tag) Then
            ClearProperties()
            Exit Sub
        End If

        ' Tag holds the position in Objects set in Load, and Val turns it back into an index.
        Dim idx As Integer = Val(e.Node.Tag)

        ClearProperties()
        LoadProperties(Objects(idx), idx)
    End Sub

    Private Sub ClearProperties()
        Dim k As Integer
        ' Iterates backwards because disposing a control removes it from its parent's Controls
        ' collection, which shifts later indices. Disposing a panel also disposes the controls it
        ' holds.
        For k = pnlProperties.Controls.Count - 1 To 0 Step -1
            pnlProperties.Controls(k).Dispose()
        Next
        pnlProperties.Controls.Clear()
    End Sub
End Class
