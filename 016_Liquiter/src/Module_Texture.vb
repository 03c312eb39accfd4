' Fills a ListView with texture thumbnails from folders whose locations come from user settings,
' falling back to a Textures folder beside the application directory. Both loaders clear the list
' and the shared 64×64 image list, then pass each image file to AddImg. AddImg copies the picture,
' registers it under its file name and adds a list item keyed to that name. LoadRetini also reads
' a per-language description file into a numbered array and stores the bitmap list in the module
' field File1. GoSub_GetDex reads File1 by index, so it must run after LoadRetini has set it. The
' ListView handed to a loader is kept in Lv for the AddImg calls that follow.
Imports System.IO

Module Module_Texture
    Public Structure Descrizioni
        Dim descrizione As String
        Dim nomefilepat As String ''file di immagine hatch 
        Dim nomefileimmagine As String ''file immagine del retino

    End Structure
    ''' <summary>
    ''' Bitmap paths found by LoadRetini; GoSub_GetDex indexes this array with the same loop
    ''' counter, so the two must stay in step.
    ''' </summary>
    Private File1() As String
    Private Lv As ListView
    ''' <summary>
    ''' One image list reused by every load; each load empties it before adding thumbnails.
    ''' </summary>
    Private IMG As New ImageList
    ''' <summary>
    ''' Scratch control whose Image property carries each copied bitmap from AddImg's load step into
    ''' the image list.
    ''' </summary>
    Private Image1 As New PictureBox
    Sub LoadRetiniHatch(ByVal m_Lv As ListView, ByVal Language As String, Optional KEY_REG As String = "DORMETO TEXTURES")
        Dim dirTex As String, i As Integer, StrF As String, Dex As String
        Dim File() As String

        Lv = m_Lv
        ' The default folder is the parent of the startup directory plus \Textures\Hatch; a stored
        ' setting under KEY_REG overrides it.
        dirTex = Directory.GetParent(System.Windows.Forms.Application.StartupPath).FullName
        dirTex = GetSetting(KEY_REG, "Settings", "Hatch", dirTex & "\Textures\Hatch")

        With m_Lv
            .Items.Clear()
            IMG.Images.Clear()
            ' Width and height are set in two steps, ending at 64×64 pixels.
            IMG.ImageSize = New System.Drawing.Size(64, IMG.ImageSize.Height)
            IMG.ImageSize = New System.Drawing.Size(IMG.ImageSize.Width, 64)
            If IO.Directory.Exists(dirTex) = False Then Exit Sub
            ' Subfolders are searched too; an empty result gives a UBound of -1, so the loop below
            ' runs zero times.
            File = IO.Directory.GetFiles(dirTex & "\", "*.gif", IO.SearchOption.AllDirectories)
            For i = 0 To UBound(File, 1)
                StrF = Path.GetFileNameWithoutExtension(File(i))
                Dex = StrF
                AddImg(File(i), Dex)
            Next
        End With
    End Sub
    ''' <summary>
    ''' Key picks which settings entry and default subfolder supply the texture folder; True is
    ''' returned only when that folder exists and holds at least one .bmp.
    ''' </summary>
    Function LoadRetini(ByRef Key As String, ByVal m_Lv As ListView, ByVal Language As String, Optional KEY_REG As String = "DORMETO TEXTURES") As Boolean
        Dim dirTex As String, i As Integer, j As Integer, StrF As String, Dex As String, filetex As String
        Dim NumMassimo As Integer, badd As String, num As Double, ar() As String
        Dim NumImmagini As Integer, NomeFile As String, err_desc As String
        Dim pwd As String
        ' For Language "en" this yields BMP_EN.FIL, the description file read below.
        Dim FileTex_Language As String = "BMP_" & UCase(Trim(Language)) & ".FIL"
        dirTex = ""
        badd = ""
        NumImmagini = 0
        NomeFile = ""
        Lv = m_Lv
        Lv.LargeImageList = Nothing
        Dim DirApp As String = Directory.GetParent(System.Windows.Forms.Application.StartupPath).FullName

        Select Case Key
            Case "incoerenti"
                dirTex = GetSetting(KEY_REG, "Settings", "Terreni Incoerenti", DirApp & "\Textures\Cohesionless")
                filetex = dirTex & "\BMP_IT.FIL"
            Case "coesivi"
                dirTex = GetSetting(KEY_REG, "Settings", "Terreni Coesivi", DirApp & "\Textures\Cohesive")
                filetex = dirTex & "\BMP_IT.FIL"
            Case "rocce"
                dirTex = GetSetting(KEY_REG, "Settings", "Rocce", DirApp & "\Textures\Rocks")
                filetex = dirTex & "\BMP_IT.FIL"
            Case "altri"
                dirTex = GetSetting(KEY_REG, "Settings", "Altri Retini", DirApp & "\Textures\Others")
                filetex = dirTex & "\BMP_IT.FIL"
        End Select
        ' The language-specific name replaces whatever filetex the Select chose, so only
        ' FileTex_Language decides which file is read.
        filetex = dirTex & "\" & FileTex_Language
        Dim messaggio_Err As String
        If File.Exists(filetex) = False Then
            messaggio_Err = "Textures not found in:" & dirTex & " Download them from dormeto"
        End If

        If File.Exists(filetex) Then
            Dim FIn As Integer = FreeFile()
            FileOpen(FIn, filetex, OpenMode.Input)
            Do While Not EOF(FIn)
                StrF = LineInput(FIn)
                ' Each line is read as text, a tab, then a number; "Sand<tab>3" gives badd "Sand"
                ' and num 3. A line without a tab gets num 0.
                i = InStr(StrF, vbTab)
                If i > 0 Then
                    badd = badd & Mid(StrF, 1, i - 1)
                    num = Val(Mid(StrF, i + 1, 1000))
                Else
                    badd = StrF
                    num = 0
                End If
                ' Zero, missing or non-numeric numbers skip storage; after a tab line the text
                ' stays in badd and is prefixed to the next entry's text.
                If num = 0 Then GoTo sss
                ' An entry is stored only when its number exceeds every earlier one, so numbers
                ' must rise through the file; ar grows to that number, and slots skipped in
                ' between stay Nothing.
                If num > NumMassimo Then
                    NumMassimo = CInt(num)
                    ReDim Preserve ar(0 To NumMassimo)
                    ar(NumMassimo) = badd
                    badd = ""
                End If
sss:
            Loop
            FileClose(FIn)
        End If

        On Error Resume Next
        pwd = CurDir()
        ChDir(pwd)
        On Error GoTo 0
        With Lv
            .Items.Clear()
            IMG.Images.Clear()
            IMG.ImageSize = New System.Drawing.Size(64, IMG.ImageSize.Height)
            IMG.ImageSize = New System.Drawing.Size(IMG.ImageSize.Width, 64)
            ' This check comes after clearing, so a missing folder leaves an empty list and
            ' returns False.
            If System.IO.Directory.Exists(dirTex) = False Then
                Return False
            End If
            ' Unlike the hatch loader, this search covers only the top folder.
            File1 = System.IO.Directory.GetFiles(dirTex & "\", "*.bmp")
            NumImmagini = UBound(File1) + 1
            If NumImmagini = 0 Then Return False
            For i = 0 To UBound(File1, 1)
                ' Looks up a description for bitmap i; when none is found Dex is empty and AddImg
                ' falls back to the file name.
                Call GoSub_GetDex(Dex, NumMassimo, ar, i)
                AddImg(File1(i), Dex)
            Next
        End With

        Return UBound(File1) >= 0
    End Function
    ''' <summary>
    ''' Derives the description from the leading number in the name of File1(i), so File1 must
    ''' already hold LoadRetini's results.
    ''' </summary>
    Sub GoSub_GetDex(ByRef dex As String, ByVal nar As Integer, ByVal ar() As String, ByVal i As Integer)
        Dim numero As Double
        dex = ""
        Dim NomeFile As String
        NomeFile = Path.GetFileName(File1(i))

        ' Val reads digits until the first character it cannot parse: "12.bmp" gives 12, so dex
        ' becomes ar(12) when nar is at least 12, while "Clay.bmp" gives 0 and dex stays empty.
        numero = Val(NomeFile)
        If numero = 0 Then Exit Sub
        If numero <= nar Then
            dex = ar(CInt(numero))
        End If
    End Sub

    ''' <summary>
    ''' The loaded picture is copied into a new Bitmap so the Using block can dispose the original
    ''' and release the file. The copy goes into IMG keyed by file name, and the new item uses that
    ''' key as its image and keeps the full path in Tag.
    ''' </summary>
    Sub AddImg(ByRef File As String, ByRef Dex As String)
        Dim NomeFile As String
        Dim Item As ListViewItem
        If File Is Nothing Then Exit Sub
        Using img As Image = Image.FromFile(File)
            Image1.Image = New Bitmap(img)
        End Using
        NomeFile = Path.GetFileName(File)
        IMG.Images.Add(NomeFile, Image1.Image)
        Lv.LargeImageList = IMG
        ' Dex is ByRef, so the fallback name is also written back to the caller's variable.
        If Len(Dex) = 0 Then Dex = NomeFile
        Item = Lv.Items.Add(Dex, NomeFile)
        Item.Tag = File
        Item.ToolTipText = NomeFile
    End Sub

    ''' <summary>
    ''' Works like the two-argument form, but Tag joins the image path and filepat with "*", such as
    ''' "C:\T\a.gif*a.pat", so a reader can split on that character.
    ''' </summary>
    Sub AddImg(ByRef File As String, ByVal filepat As String, ByRef Dex As String)
        Dim NomeFile As String
        Dim Item As ListViewItem
        If File Is Nothing Then Exit Sub
        Using img As Image = Image.FromFile(File)
            Image1.Image = New Bitmap(img)
        End Using
        NomeFile = Path.GetFileName(File)
        IMG.Images.Add(NomeFile, Image1.Image)
        Lv.LargeImageList = IMG
        If Len(Dex) = 0 Then Dex = NomeFile
        Item = Lv.Items.Add(Dex, NomeFile)
        Item.Tag = File & "*" & filepat
        Item.ToolTipText = NomeFile & " " & filepat
    End Sub
End Module
