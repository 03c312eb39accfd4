''' <summary>
''' Holds the grain-size data that the form shares: input apertures and weights, the percentage
''' arrays, the computed soil table mat, and the four envelope tables built by CaricaFusi. These are
''' module-level, so every instance of the form reads and writes the same arrays.
''' CalcolaCurvaTerreno replaces mat and the percentage arrays, and Calcola draws either the fuso_1
''' or the fuso_2 pair beside mat.
''' </summary>
Module Module_GRANULOMETRIE
    Public mat(,) As Single, fuso_1_inf(,) As Single, fuso_1_sup(,) As Single, TxG(,) As String
    Public fuso_2_inf(,) As Single, fuso_2_sup(,) As Single, index_sotto_fuso As Integer
    Public IndiceCorrezioneCantieri As Single
    ''' <summary>
    ''' Sample weight taken from the form; a positive value replaces the summed weights as the 100%
    ''' basis.
    ''' </summary>
    Public GranulometriePesoTotaleCampione As Single
    ''' <summary>
    ''' Aperture and Pesi are filled in the same row order and must have the same upper bound for a
    ''' computation to run.
    ''' </summary>
    Public Aperture() As Single    'apertura setacci
    Public Pesi() As Single
    Public TrattenutoParziale() As Single
    Public TrattenutoCumulativo() As Single
    Public PassanteCumulativo() As Single

    ''' <summary>
    ''' Rebuilds all four tables from scratch, since ReDim drops their earlier contents. Each row
    ''' has three Single columns, and columns 0 and 1 are what AddSeries2 plots. The trailing rows
    ''' set only columns 0 and 1, so their column 2 stays 0: one such row in three tables, three in
    ''' fuso_1_sup.
    ''' </summary>
    Public Sub CaricaFusi()
        Dim riga As Integer, Colonna As Integer, riga2 As Integer, Colonna2 As Integer
        '*Fuso_1
        'Definisce i fusi2
        ReDim fuso_2_inf(0 To 11, 0 To 2)
        ' fuso_2_inf has 12 rows and fuso_2_sup has 11.
        fuso_2_inf(0, 0) = 1 : fuso_2_inf(0, 1) = 0.1000001 : fuso_2_inf(0, 2) = 10
        fuso_2_inf(1, 0) = 2 : fuso_2_inf(1, 1) = 0.125 : fuso_2_inf(1, 2) = 2
        fuso_2_inf(2, 0) = 3 : fuso_2_inf(2, 1) = 0.499 : fuso_2_inf(2, 2) = 2
        fuso_2_inf(3, 0) = 4 : fuso_2_inf(3, 1) = 0.999 : fuso_2_inf(3, 2) = 2
        fuso_2_inf(4, 0) = 5 : fuso_2_inf(4, 1) = 1.999 : fuso_2_inf(4, 2) = 2
        fuso_2_inf(5, 0) = 6 : fuso_2_inf(5, 1) = 2.999 : fuso_2_inf(5, 2) = 13
        fuso_2_inf(6, 0) = 7 : fuso_2_inf(6, 1) = 4 : fuso_2_inf(6, 2) = 25
        fuso_2_inf(7, 0) = 8 : fuso_2_inf(7, 1) = 7 : fuso_2_inf(7, 2) = 35
        fuso_2_inf(8, 0) = 9 : fuso_2_inf(8, 1) = 15 : fuso_2_inf(8, 2) = 57
        fuso_2_inf(9, 0) = 10 : fuso_2_inf(9, 1) = 21.09 : fuso_2_inf(9, 2) = 67
        fuso_2_inf(10, 0) = 11 : fuso_2_inf(10, 1) = 75 : fuso_2_inf(10, 2) = 95
        fuso_2_inf(11, 0) = 11 : fuso_2_inf(11, 1) = 16

        ReDim fuso_2_sup(0 To 10, 0 To 2)
        fuso_2_sup(0, 0) = 1 : fuso_2_sup(0, 1) = 0.1000001 : fuso_2_sup(0, 2) = 6
        fuso_2_sup(1, 0) = 2 : fuso_2_sup(1, 1) = 1 : fuso_2_sup(1, 2) = 18
        fuso_2_sup(2, 0) = 3 : fuso_2_sup(2, 1) = 2 : fuso_2_sup(2, 2) = 26
        fuso_2_sup(3, 0) = 4 : fuso_2_sup(3, 1) = 4 : fuso_2_sup(3, 2) = 49
        fuso_2_sup(4, 0) = 5 : fuso_2_sup(4, 1) = 7 : fuso_2_sup(4, 2) = 58
        fuso_2_sup(5, 0) = 6 : fuso_2_sup(5, 1) = 10 : fuso_2_sup(5, 2) = 68
        fuso_2_sup(6, 0) = 7 : fuso_2_sup(6, 1) = 16.5 : fuso_2_sup(6, 2) = 83
        fuso_2_sup(7, 0) = 8 : fuso_2_sup(7, 1) = 30 : fuso_2_sup(7, 2) = 90
        fuso_2_sup(8, 0) = 9 : fuso_2_sup(8, 1) = 57 : fuso_2_sup(8, 2) = 94.5
        fuso_2_sup(9, 0) = 10 : fuso_2_sup(9, 1) = 75 : fuso_2_sup(9, 2) = 97
        fuso_2_sup(10, 0) = 10 : fuso_2_sup(10, 1) = 16
        '*Fuso_1

        'Definisce i fusi1
        ReDim fuso_1_inf(0 To 7, 0 To 2)
        ' fuso_1_inf has 8 rows and fuso_1_sup has 10.
        fuso_1_inf(0, 0) = 1 : fuso_1_inf(0, 1) = 0.1000001 : fuso_1_inf(0, 2) = 5
        fuso_1_inf(1, 0) = 2 : fuso_1_inf(1, 1) = 2 : fuso_1_inf(1, 2) = 22
        fuso_1_inf(2, 0) = 3 : fuso_1_inf(2, 1) = 2.38 : fuso_1_inf(2, 2) = 30
        fuso_1_inf(3, 0) = 4 : fuso_1_inf(3, 1) = 4.76 : fuso_1_inf(3, 2) = 44
        fuso_1_inf(4, 0) = 5 : fuso_1_inf(4, 1) = 19.1 : fuso_1_inf(4, 2) = 72
        fuso_1_inf(5, 0) = 6 : fuso_1_inf(5, 1) = 30 : fuso_1_inf(5, 2) = 83
        fuso_1_inf(6, 0) = 7 : fuso_1_inf(6, 1) = 63.49 : fuso_1_inf(6, 2) = 97
        fuso_1_inf(7, 0) = 7 : fuso_1_inf(7, 1) = 100.1

        ReDim fuso_1_sup(0 To 9, 0 To 2)
        fuso_1_sup(0, 0) = 1 : fuso_1_sup(0, 1) = 0.1000001 : fuso_1_sup(0, 2) = 10
        fuso_1_sup(1, 0) = 2 : fuso_1_sup(1, 1) = 2 : fuso_1_sup(1, 2) = 40
        fuso_1_sup(2, 0) = 3 : fuso_1_sup(2, 1) = 2.38 : fuso_1_sup(2, 2) = 52
        fuso_1_sup(3, 0) = 4 : fuso_1_sup(3, 1) = 4.76 : fuso_1_sup(3, 2) = 76
        fuso_1_sup(4, 0) = 5 : fuso_1_sup(4, 1) = 6.35 : fuso_1_sup(4, 2) = 88
        fuso_1_sup(5, 0) = 6 : fuso_1_sup(5, 1) = 19.1 : fuso_1_sup(5, 2) = 98
        fuso_1_sup(6, 0) = 7 : fuso_1_sup(6, 1) = 76.2 : fuso_1_sup(6, 2) = 100
        fuso_1_sup(7, 0) = 9 : fuso_1_sup(7, 1) = 12.7
        fuso_1_sup(8, 0) = 10 : fuso_1_sup(8, 1) = 25.4
        fuso_1_sup(9, 0) = 7 : fuso_1_sup(9, 1) = 100.1
        '*Fuso_1
    End Sub
End Module
