''' <summary>
''' A form that shows liquefaction check results, seven numeric columns per row, in the grid fg2. It
''' checks each row against fixed ranges and can export the rows as a semicolon-separated CSV file.
''' CaricaDati fills the grid from a two-dimensional string array, runs the same validation as the
''' validation button, then shows the form modally. Validation and export both stop at the first row
''' whose column 2 reads as zero, and treat only the rows above it as data. Validation writes "Ok"
''' or the list of out-of-range fields into column 8.
''' </summary>
Friend Class FRM_SISMICA
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both dimensions of v are read from index 1. n is the upper bound of the first dimension, so
    ''' rows 1..n and columns 1-7 are copied into matching grid cells. For example, UBound 5 gives a
    ''' grid of 6 rows, with row 0 left for headers.
    ''' </summary>
    Public Sub CaricaDati(ByRef v(,) As String)
        Dim i As Short, n As Short

        'utilizzato per caricare i dati del vettore in input
        '******************************************************
        n = UBound(v, 1)

        With fg2
            .Rows.Count = n + 1
            For i = 1 To n

                .Item(i, 1) = v(i, 1)
                .Item(i, 2) = v(i, 2)
                .Item(i, 3) = v(i, 3)
                .Item(i, 4) = v(i, 4)
                .Item(i, 5) = v(i, 5)
                .Item(i, 6) = v(i, 6)
                .Item(i, 7) = v(i, 7)

            Next i

        End With
        ' Validating before the dialog opens means column 8 already shows each row's result when
        ' the user first sees the grid.
        PusValidazione_Click(PusValidazione, New System.EventArgs())
        Application.DoEvents()

        ' ShowDialog blocks, so CaricaDati returns only after the user closes the form.
        ShowDialog()
    End Sub

    Private Sub Pus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pus.Click

        Dim s As String
        s = "http://sismica2.regione.calabria.it/helponline/f1_geo_liq/?tab=1&ref=REF_ID_PLACEHOLDER"

        System.Diagnostics.Process.Start(s)

    End Sub

    Private Sub PusChiudi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PusChiudi.Click

        Close()

    End Sub

    Private Sub PusCreaFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PusCreaFile.Click

        Dim i As Integer
        ' If a step fails, the file is closed and the user is told.
        On Error GoTo ErrCreaFile


        CommonDialog1Save.FileName = "LIQUEFAZIONE (F1_GEO_LIQ)"
        CommonDialog1Save.Filter = "file csv (*.csv)|*.csv"
        If CommonDialog1Save.ShowDialog() <> DialogResult.OK Then Exit Sub
        fg2.ClipSeparators = ";" & vbCr


        ' Exits without writing if the dialog returned OK with an empty file name.
        If Len(CommonDialog1Save.FileName) = 0 Then
            Exit Sub
        End If

        ' File number 1 is fixed, and the error handler closes that same number.
        FileOpen(1, CommonDialog1Save.FileName, OpenMode.Output)

        PrintLine(1, "z;SIG_V;SIG_V1;TAU_M;CSR;CRR;FL;")
        PrintLine(1, "[m];[kPa];[kPa];[kPa];;;;")


        ' ns starts at the last grid row and is cut at the first zero in column 2. If rows 1-3 are
        ' non-zero and row 4 is zero, ns becomes 3.
        Dim ns As Short = fg2.Rows.Count - 1
        For i = 1 To (fg2.Rows.Count - 1)
            If ValR(fg2.Item(i, 2)) = 0 Then
                ns = i - 1
                Exit For
            End If
        Next

        For j = 1 To ns
            PrintLine(1, fg2.Item(j, 1) & ";" & fg2.Item(j, 2) & ";" & fg2.Item(j, 3) & ";" & fg2.Item(j, 4) & ";" & fg2.Item(j, 5) & ";" & fg2.Item(j, 6) & ";" & fg2.Item(j, 7))
        Next

        FileClose(1)
        Exit Sub

ErrCreaFile:
        MsgBox("Impossibile scrivere il file: " & Err.Description, MsgBoxStyle.Exclamation)
        FileClose(1)

    End Sub
    ''' <summary>
    ''' Column 8 is cleared first so an earlier result never survives. Each field is checked on its
    ''' own and its message is appended, so one row can report several failures. For example, rt5 =
    ''' 1.2 and rt7 = -1 yield "Errore in: " followed by two lines.
    ''' </summary>
    Sub Validazione(ByRef r As Integer)

        Dim rt1, rt2, rt3, rt4, rt5, rt6, rt7 As Single
        Dim kk As String

        fg2.Item(r, 8) = ""

        rt1 = ValR(fg2.Item(r, 1))
        rt2 = ValR(fg2.Item(r, 2))

        rt3 = ValR(fg2.Item(r, 3))
        rt4 = ValR(fg2.Item(r, 4))

        rt5 = ValR(fg2.Item(r, 5))
        rt6 = ValR(fg2.Item(r, 6))
        rt7 = ValR(fg2.Item(r, 7))

        kk = ""
        ' Assigning instead of appending is harmless because kk is still empty here.
        If rt1 < 0 Or rt1 > 10 Then kk = "Profondità del punto sulla verticale di indagine a partire dal piano campagna" & vbCrLf
        If rt2 < 0 Or rt2 > 10000 Then kk = kk & "Tensione verticale totale campo (0-10000 kPa)" & vbCrLf
        If rt3 < 0 Or rt3 > 10000 Then kk = kk & "Tensione verticale efficace totale campo (0-10000 kPa)" & vbCrLf
        If rt4 < 0 Or rt4 > 10000 Then kk = kk & "Tensione tangenziale media(0-10000 kPa)" & vbCrLf

        If rt5 < 0 Or rt5 > 1 Then kk = kk & "Sollecitazione adimensionalizzata di liquefazione(0-1)" & vbCrLf
        If rt6 < 0 Or rt6 > 10.1 Then kk = kk & "Resistenza adimensionalizzata alla liquefazione(0-10)" & vbCrLf
        If rt7 < 0 Or rt7 > 10 Then kk = kk & "Fattore di sicurezza alla liquefazione(0-10)" & vbCrLf

        If Len(kk) = 0 Then
            fg2.Item(r, 8) = "Ok"
            Exit Sub
        Else
            fg2.Item(r, 8) = "Errore in: " & kk
            Exit Sub
        End If

    End Sub
    Private Sub PusValidazione_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PusValidazione.Click
        ' i and n are Object, which is why i is passed through CInt when indexing the grid.
        Dim i As Object, n As Object

        n = fg2.Rows.Count - 1
        For i = 1 To fg2.Rows.Count - 1
            If ValR(fg2.Item(CInt(i), 2)) = 0 Then
                n = i - 1
                Exit For
            End If
        Next
        For i = 1 To n
            Call Validazione(i)
        Next i

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub FRM_SISMICA_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
