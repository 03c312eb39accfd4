' Gathers general helpers used across the application: tree-node searches, random colours, tray
' notifications and tooltips, locale-tolerant number parsing, string shortening and formatting,
' and ribbon wiring. Most members stand alone. NotifyTryArea keeps one NotifyIcon in the public
' field _nIcon and reuses it on later calls, and RandomColor draws from one module-level Random.
' The two ShellExecuteEntryGPA_WP overloads turn a menu choice, given either as a UTILITY value or
' as a command string, into opening a web page or showing a registration or about window.
' NotifyTryArea and ToolTip share the same rule for wrapping text longer than 50 characters.
Imports System.Drawing

Module Module_Utility
    ''' <summary>
    ''' Walks the top level and the level below it without recording or changing anything.
    ''' </summary>
    Private Sub GetAllNodes(ByVal aTreeView As TreeView)
        Dim aNode As TreeNode

        For Each aNode In aTreeView.Nodes

            For Each bNode As TreeNode In aNode.Nodes
            Next

        Next
    End Sub


    ''' <summary>
    ''' Depth-first search: each node is compared before its children and the first match in that
    ''' order wins, so when two nodes share a Text the one met earlier is returned. Nothing means no
    ''' match anywhere below nodes.
    ''' </summary>
    Private Function FindNodeByValue(ByVal value As String, ByVal nodes As TreeNodeCollection) As TreeNode
        For Each n As TreeNode In nodes
            If n.Text = value Then Return n
            Dim f As TreeNode = FindNodeByValue(value, n.Nodes)
            If Not f Is Nothing Then Return f
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The result is fixed at compile time: with the DEBUG constant defined the first Return is
    ''' kept; otherwise only Return False remains.
    ''' </summary>
    Public Function IsDebug() As Boolean
#If DEBUG Then
        Return True
#End If
        Return False
    End Function
    Public _nIcon As NotifyIcon

    ''' <summary>
    ''' A single shared Random; new instances created in quick succession can produce the same
    ''' sequence.
    ''' </summary>
    Private m_Rnd As New Random
    Public Function RandomColor() As Color
        ' Alpha is always 255; the upper bound of Next is exclusive, so each channel falls in 0 to
        ' 254.
        Return Color.FromArgb(255, m_Rnd.Next(0, 255), m_Rnd.Next(0, 255), m_Rnd.Next(0, 255))
    End Function


    ''' <summary>
    ''' An empty argument takes the path from the Path setting under ClassPub.KEY_REG. Only the
    ''' error handler assigns a return value, so the normal paths, including a missing file, return
    ''' Nothing.
    ''' </summary>
    Public Function AgeExe(Optional ByVal NomeFileEXE As String = "") As String
        Dim DataFromFile As Date
        Dim Age As Long
        Dim ExpMin As Single
        On Error GoTo err_AgeExe

        If Len(NomeFileEXE) = 0 Then NomeFileEXE = GetSetting(ClassPub.KEY_REG, "Settings", "Path", "")
        If IO.File.Exists(NomeFileEXE) = False Then Exit Function

        DataFromFile = FileDateTime(NomeFileEXE)
        ' Whole days from the file's timestamp to now.
        Age = DateDiff(DateInterval.Day, DataFromFile, Now)
        If Age > 405 Then ExpMin = Single.PositiveInfinity

        Dim dir As String
        dir = Environ("USERPROFILE")
        If IO.File.Exists(dir & "\gsforce.txt") Then ExpMin = Single.PositiveInfinity


        Exit Function
' Any runtime error above lands here: a fixed message is shown and the update-prompt text is
' returned.
err_AgeExe:
        MessageBox.Show("Error -2147024894 (80070002) Automation Error" & vbNewLine & _
               "HRESULT = 0x800706F7" & vbNewLine & "RPC_X_BAD_STUB_DATA - The stub received" & _
               " bad data")
        Return "- CHECK FOR UPDATES..."

    End Function

    ''' <summary>
    ''' Menu choices handled by the first ShellExecuteEntryGPA_WP overload; ABOUT has no case there,
    ''' so passing it does nothing.
    ''' </summary>
    Public Enum UTILITY
        REGISTRAZIONE = 0
        INFORMAZIONI = 1
        CONTATTACI = 2
        GEOAPP = 3
        FAQ = 4
        ABOUT = 5
        TICKET = 6
        RSS = 7
    End Enum


    ''' <summary>
    ''' Wraps a in the chosen bracket pair, so Bracket("kPa", "[") gives "[kPa]"; an empty a, or any
    ''' tipo other than "(", "[" or "{", gives an empty string.
    ''' </summary>
    Public Function Bracket(ByVal a As String, Optional ByVal tipo As String = "(") As String
        Bracket = ""
        If Len(a) > 0 Then
            Select Case tipo
                Case "("
                    Bracket = "(" & a & ")"
                Case "["
                    Bracket = "[" & a & "]"
                Case "{"
                    Bracket = "{" & a & "}"
            End Select
        Else
            Bracket = ""
        End If
        Bracket = Bracket
    End Function
    ''' <summary>
    ''' Process.Start with a URL hands it to the default browser through the shell. RSS swaps in the
    ''' updates page before opening it, and REGISTRAZIONE opens the activation window in the current
    ''' translation language.
    ''' </summary>
    Sub ShellExecuteEntryGPA_WP(ByRef b As UTILITY)

        Dim UrlDormeto = "http:\\www.dormeto.eu"
        Select Case b
            Case UTILITY.REGISTRAZIONE
                Call ClassRegistrazione.MostraFinestraAttivazioneGPA_WP(Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage)
            Case UTILITY.TICKET
                System.Diagnostics.Process.Start(UrlDormeto)
            Case UTILITY.INFORMAZIONI
                ClassRegistrazione.MostraAbout()
            Case UTILITY.CONTATTACI
                System.Diagnostics.Process.Start(UrlDormeto)
            Case UTILITY.GEOAPP
                System.Diagnostics.Process.Start(UrlDormeto)
            Case UTILITY.FAQ
                System.Diagnostics.Process.Start(UrlDormeto)
            Case UTILITY.RSS
                UrlDormeto = "https://www.dormeto.eu/updates/"
                System.Diagnostics.Process.Start(UrlDormeto)
        End Select
    End Sub

    ''' <summary>
    ''' String form of the same dispatch; ToUpper makes matching case-insensitive, several command
    ''' names share a branch, and a string that matches no case does nothing.
    ''' </summary>
    Sub ShellExecuteEntryGPA_WP(ByRef A As Object, ByRef b As String)
        Dim UrlDormeto = "http:\\www.dormeto.eu"
        Select Case b.ToUpper

            Case "REGISTRAZIONE", "ID_HELP_REGISTRAZIONE"
                Call ClassRegistrazione.MostraFinestraAttivazioneGPA_WP(Dormeto.Translation.ClassTranslate.Translate().CurrentLanguage)
            Case "TICKET"
                System.Diagnostics.Process.Start(UrlDormeto)
            Case "ID_HELP_INFORMAZIONI"
                ClassRegistrazione.MostraAbout()
            Case "ID_HELP_CONTATTACI"
                System.Diagnostics.Process.Start(UrlDormeto)
            Case "ID_HELP_GEOAPP", "ONLINE"
                System.Diagnostics.Process.Start(UrlDormeto)
            Case "ID_HELP_FAQ"
                System.Diagnostics.Process.Start(UrlDormeto)
        End Select
    End Sub

    ''' <summary>
    ''' Creates the tray icon on first use and keeps it visible for later calls; an empty Str
    ''' returns the icon without a balloon, and timeout is passed to ShowBalloonTip in milliseconds.
    ''' </summary>
    Public Function NotifyTryArea(ByVal Str As String, Optional ByVal timeout As Integer = 2000) As NotifyIcon
        If _nIcon Is Nothing Then
            _nIcon = New NotifyIcon()
            _nIcon.BalloonTipIcon = ToolTipIcon.Info

            _nIcon.Icon = SystemIcons.Application
            _nIcon.BalloonTipTitle = Application.ProductName
            _nIcon.Visible = True

        End If
        If Str.Length = 0 Then Return _nIcon
        If Str.Length > 50 Then
            ' http://msdn.microsoft.com/en-us/library/ms228765(v=VS.90).aspx
            Try
                ' Breaks at the first space at or after index 50. For a 70-character text whose
                ' first such space is at 56, the first 56 characters form line one and the rest,
                ' starting with that space, form line two; with no space the result is -1 and the
                ' text is left as is.
                Dim Posspazio As Integer = Str.IndexOf(" ", 50)
                If Posspazio > 0 AndAlso Posspazio < Str.Length Then
                    Dim STR2 As String = Str.Substring(Posspazio, Str.Length - Posspazio)
                    Dim Str1 As String = Str.Substring(0, Posspazio)
                    Str = Str1 & Environment.NewLine & STR2
                End If
            Catch ex As Exception

            End Try
        End If
        _nIcon.BalloonTipText = Str
        _nIcon.ShowBalloonTip(timeout)
        Return _nIcon

    End Function
    ''' <summary>
    ''' IsNumeric checks the text first. Val reads only a dot as the decimal separator, so "3,5"
    ''' becomes "3.5" and gives 3.5; non-numeric input gives 0, and On Error Resume Next stops
    ''' conversion errors from propagating.
    ''' </summary>
    Function ValR(ByVal Number As String) As Single
        On Error Resume Next
        If Not IsNumeric(Number) Then
            ValR = 0
        Else
            ValR = Val(Replace(Number, ",", "."))
        End If
    End Function
    ''' <summary>
    ''' Double version of ValR, with the same rules.
    ''' </summary>
    Function ValRD(ByVal Number As String) As Double
        On Error Resume Next
        If Not IsNumeric(Number) Then
            ValRD = 0
        Else
            ValRD = Val(Replace(Number, ",", "."))
        End If
    End Function
    ''' <summary>
    ''' Creates a new ToolTip on each call and disposes it when the control is disposed; long text
    ''' wraps as in NotifyTryArea.
    ''' </summary>
    Sub ToolTip(ByVal c As Control, ByVal str As String)
        Dim ToolTip1 As New ToolTip

        ToolTip1.AutoPopDelay = 5000
        ToolTip1.InitialDelay = 1000
        ToolTip1.ReshowDelay = 500
        ToolTip1.IsBalloon = True
        ToolTip1.ToolTipIcon = ToolTipIcon.Info
        ToolTip1.UseFading = True
        ToolTip1.ShowAlways = True

        If str.Length > 50 Then
            Dim Posspazio As Integer = str.IndexOf(" ", 50)

            If Posspazio > 0 Then
                Dim STR2 As String = str.Substring(Posspazio, str.Length - Posspazio)
                Dim Str1 As String = str.Substring(0, Posspazio)
                str = Str1 & Environment.NewLine & STR2
            End If
        End If
        ToolTip1.SetToolTip(c, str)
        AddHandler c.Disposed, Sub(s As Object, e As EventArgs) ToolTip1.Dispose()
    End Sub
    ''' <summary>
    ''' colore is a packed 32-bit ARGB value, so its top byte becomes alpha.
    ''' </summary>
    Function ColorIntegerToColor(ByVal colore As Integer) As Color
        Return Color.FromArgb(colore)
    End Function
    Function VB6_Format(ByVal f1 As Object, Optional ByVal f2 As String = "", Optional ByVal f3 As String = "") As String
        Return Format(f1, f2)
    End Function
    ''' <summary>
    ''' Strings over 30 characters keep the first and last 15 around "...", so a 40-character path
    ''' shrinks to 33 characters.
    ''' </summary>
    Function ZipName(ByRef v As String) As String
        If Len(v) > 30 Then
            ZipName = Left(v, 15) & "..." & Right(v, 15)
        Else
            ZipName = v
        End If
    End Function

    Function FormatValue0(ByRef v As Single, ByRef Formato As String) As String
        ' Zero is shown as "--" instead of a formatted number.
        If v = 0 Then FormatValue0 = "--" Else FormatValue0 = VB6_Format(v, Formato)
    End Function
    Function ExtractFileFromString(ByRef Fn As String) As String
        'Inviando numeri successivamente crescenti è possibile trovare le successive occorrenze della 
        'sottostringa nella stringa. Poiché l'ultima occorrenza è quella che ci interessa salviamo di volta 
        'in volta l'ultimo risultato positivo.
        Dim i, j As Integer
        ' For "C:\a\b.txt", i finds 3, then 5, then 0, so j ends at 5, the last backslash, and the
        ' result is "b.txt"; with no backslash j stays 0 and Fn comes back unchanged.
        i = 0
        Do
            j = i
            i = InStr(i + 1, Fn, "\")
        Loop Until i <= 0
        If j > 0 Then ExtractFileFromString = Mid(Fn, j + 1, Len(Fn)) Else ExtractFileFromString = Fn
    End Function

    ''' <summary>
    ''' ' technique to forward all events of the ribbon.
    ''' </summary>
    Sub AddRibbonHandler(ByRef ribbon As C1.Win.C1Ribbon.C1Ribbon, ByVal ExecuteRibbon As System.EventHandler)

        ' Every item in every tab group, plus the left, right and bottom panes of the application
        ' menu, goes to AddItemHandler with the same handler.
        For Each tab As C1.Win.C1Ribbon.RibbonTab In ribbon.Tabs
            For Each grp As C1.Win.C1Ribbon.RibbonGroup In tab.Groups
                AddItemHandler(grp.Items, ExecuteRibbon)
            Next
        Next
        AddItemHandler(ribbon.ApplicationMenu.LeftPaneItems, ExecuteRibbon)
        AddItemHandler(ribbon.ApplicationMenu.RightPaneItems, ExecuteRibbon)
        AddItemHandler(ribbon.ApplicationMenu.BottomPaneItems, ExecuteRibbon)
    End Sub

    ''' <summary>
    ''' ReDim itemReturn(0) leaves index 0 of the result empty, and matches are appended from index
    ''' 1 in the order of tagS, so an item matching two tags appears twice. Only group items are
    ''' searched, not the application menu.
    ''' </summary>
    Function Findcontrol(ByVal ribbon As C1.Win.C1Ribbon.C1Ribbon, ByVal tagS() As Integer) As C1.Win.C1Ribbon.RibbonItem()
        Dim itemReturn As C1.Win.C1Ribbon.RibbonItem() = Nothing
        Dim x As Integer = 0
        ReDim itemReturn(0)
        For Each tag As Integer In tagS
            For Each tab As C1.Win.C1Ribbon.RibbonTab In ribbon.Tabs
                For Each grp As C1.Win.C1Ribbon.RibbonGroup In tab.Groups
                    For Each b As C1.Win.C1Ribbon.RibbonItem In grp.Items
                        ' Tag is an Object, so its comparison with the integer is late-bound.
                        If CType(b, C1.Win.C1Ribbon.RibbonItem).Tag = tag Then
                            x = itemReturn.GetUpperBound(0) + 1
                            ReDim Preserve itemReturn(x)
                            itemReturn(x) = b
                        End If
                    Next
                Next
            Next
        Next
        Return itemReturn
    End Function


    ''' <summary>
    ''' Gets all the children of node
    ''' </summary>
    ''' <param name="parentNode">Node who will have all its children returned</param>
    ''' <returns>List of children under specified node</returns>
    Function GetChildren(parentNode As TreeNode) As List(Of String)
        ' The function's own return variable is filled in place by GetAllChildren.
        GetChildren = New List(Of String)

        GetAllChildren(parentNode, GetChildren)
    End Function

    ''' <summary>
    ''' Recursively appends all the children of a specifed parentNode
    ''' </summary>
    ''' <param name="parentNode">Node whose children are collected</param>
    ''' <param name="nodes">List of children</param>
    Sub GetAllChildren(ByVal parentNode As TreeNode, ByVal nodes As List(Of String))
        ' Pre-order: each node's text is added before its descendants, and parentNode's own text
        ' is not included.
        For Each node As TreeNode In parentNode.Nodes
            nodes.Add(node.Text)
            GetAllChildren(node, nodes)
        Next
    End Sub
End Module
