' Keeps one trial record per program in a random-access file and reports how many trial days a
' program has left. CercaGiorniRimasti is the entry point: it loads every record into
' programmiTrial through CaricaProgrammi, looks the program up by name, then either appends a
' record through AggiungiProgramma or refreshes the found one through AggiornaProgramma, and both
' write the array back through SalvaProgrammi. SetPath and SetFileName must be called first,
' because the file path is built from percorsoFile and nomeFile. UpdateDates restarts an existing
' record's countdown. Slot 0 of the array is an empty placeholder, so every search runs from index
' 1.
Imports ESD
Namespace Global.RenbeRel
    Partial Friend Class ClassTrial

        ''' <summary>
        ''' One fixed record per program, read whole with FileGet; RemainingDays is clamped at 0,
        ''' Threshold is cut by one each time the clock is found behind LastCheck, and Limit holds
        ''' the largest NumUtenti that restarted the trial.
        ''' </summary>
        Private Structure TipoProgrammaTrial
            Dim ProgramName As String ' programma
            Dim StartDate As DateTime ' Data inizio trial
            Dim LastCheck As DateTime ' Data ultimo utilizzo
            Dim RemainingDays As Short ' Giorni rimasti
            Dim Threshold As Short
            Dim Limit As Short
            Dim ProgramCode As Short
        End Structure

        ' Variabili Private
        Private percorsoFile As String ' percorso del file
        Private nomeFile As String ' Nomefile

        Private programmiTrial() As TipoProgrammaTrial

        Public Sub SetPath(ByVal nuovo As String)
            ' Se inserito il separatore finale lo elimino
            If Right$(nuovo, 1) = StringResources.GetString(11440) Then
                nuovo = Left$(nuovo, Len(nuovo) - 1)
            End If
            percorsoFile = nuovo
        End Sub

        Public Sub SetFileName(ByVal nuovo As String)
            nomeFile = nuovo
        End Sub

        Public Function AggiornaProgramma(ByVal codice As String, ByVal Litri As Short, ByVal NumUtenti As Short, ByVal UtentiResidui As Short, ByVal Posizione As Short) As Boolean

            Dim ndr As Short
            Dim giorni As Short
            Dim minuti As Integer
            Dim ds As Date = Now
            ' A NumUtenti above the stored Limit restarts the trial from now with Litri days and
            ' raises Limit; Threshold is not changed in this branch.
            If NumUtenti > programmiTrial(Posizione).Limit Then
                programmiTrial(Posizione).StartDate = ds
                programmiTrial(Posizione).LastCheck = ds
                programmiTrial(Posizione).RemainingDays = Litri
                programmiTrial(Posizione).Limit = NumUtenti
                programmiTrial(Posizione).ProgramCode = UtentiResidui
            Else
                ' DateDiff by day counts midnights crossed, so a start at 23:00 and a check at
                ' 01:00 the next day already give 1.
                giorni = DateDiff(Microsoft.VisualBasic.DateInterval.Day, programmiTrial(Posizione).StartDate, ds)
                ' Controllo la data
                minuti = DateDiff(Microsoft.VisualBasic.DateInterval.Second, programmiTrial(Posizione).LastCheck, ds)
                ' A negative gap means the current time is earlier than the last saved check;
                ' LastCheck and RemainingDays are then left as they are and only Threshold drops
                ' by one.
                If minuti < 0 Then
                    ' MODIFICATA LA DATA DEL COMPUTER
                    programmiTrial(Posizione).Threshold = programmiTrial(Posizione).Threshold - 1
                Else
                    ' CShort rounds halves to even: Litri 30 gives 15, 31 gives 16, 29 gives 14.
                    ' With Litri 30 and a start ten days ago, RemainingDays becomes 20 and
                    ' Threshold 15.
                    programmiTrial(Posizione).Threshold = CShort(Litri / 2)
                    programmiTrial(Posizione).LastCheck = ds ' aggiorna ultimo controllo
                    programmiTrial(Posizione).RemainingDays = Litri - giorni
                    Dim bl As Boolean = (programmiTrial(Posizione).RemainingDays) <= 0 ' aggiorna giorni rimasti
                    ' With both counters forced to 0, CercaGiorniRimasti treats the trial as
                    ' expired on every later call.
                    If bl Then
                        programmiTrial(Posizione).RemainingDays = 0
                        programmiTrial(Posizione).Threshold = 0
                    End If
                End If
            End If
            ' scrive sul file la data trial
            SalvaProgrammi(ndr)
        End Function

        Public Function AggiungiProgramma(ByVal codice As String, ByVal Litri As Short, ByVal NumUtenti As Short, ByVal UtentiResidui As Short) As Boolean

            Dim ndr As Short
            Dim isustitu As Short
            Dim finost As Boolean
            Dim limit As Short
            Dim ub As Short

            ' Cerco se il programma esiste
            finost = False
            ' Only a name not yet present gets a new record; the array is saved in both cases.
            limit = UBound(programmiTrial)
            For isustitu = 1 To limit
                If programmiTrial(isustitu).ProgramName = codice Then
                    finost = True
                    Exit For
                End If
            Next

            ' Se non esiste lo aggiungo
            If finost = False Then
                ub = UBound(programmiTrial)
                ub = ub + 1
                ' ReDim Preserve grows the array by one slot and keeps the earlier records.
                ReDim Preserve programmiTrial(ub)
                programmiTrial(ub).ProgramName = codice
                programmiTrial(ub).Limit = NumUtenti
                programmiTrial(ub).ProgramCode = UtentiResidui
                programmiTrial(ub).StartDate = Now
                programmiTrial(ub).LastCheck = Now
                programmiTrial(ub).RemainingDays = Litri
                programmiTrial(ub).Threshold = CShort(Litri / 2)
            End If
            ' Scrivi Sul File.
            SalvaProgrammi(ndr)
        End Function

        ' Aggiorna date e contatori del programma
        Public Sub UpdateDates(ByVal programma As String, ByVal limit As Integer)
            Dim pos As Integer
            Dim rst As Short
            Dim j As Integer
            Dim tovs As Integer
            pos = 0
            tovs = UBound(programmiTrial)
            ' If no name matches, pos stays 0 and the placeholder slot is the one written.
            For j = 1 To tovs
                ' si incrementa il cursore per analizzare il prossimo programma
                If programmiTrial(j).ProgramName = programma Then
                    pos = j
                    Exit For
                End If
            Next
            Try
                ' CShort throws above 32767; the empty Catch then swallows it after StartDate and
                ' LastCheck are already changed in memory, and SalvaProgrammi is skipped.
                programmiTrial(pos).StartDate = Now ' aggiorna data inizio
                programmiTrial(pos).LastCheck = Now ' aggiorna ultimo controllo
                programmiTrial(pos).RemainingDays = CShort(limit)
                programmiTrial(pos).Threshold = CShort(limit / 2)
                SalvaProgrammi(rst)
            Catch
            End Try
        End Sub

        ' Controlla il numero di giorni rimasti della DEMO
        Public Function CercaGiorniRimasti(codice As String, Litri As Short, NumUtenti As Short, UtentiResidui As Short) As Short

            Dim ndr As Short
            Dim esiste As Boolean
            Dim posizione As Short
            Dim pos As Short
            Dim ub As Short

            ' se il file non si legge non avvio la DEMO
            CaricaProgrammi(ndr)
            ' Code 2 means reading failed; code 1, a newly created empty file, goes on with
            ' whatever programmiTrial already holds.
            If ndr = 2 Then
                Return 0
            End If

            ' Cerco se il programma esiste.
            esiste = False
            ub = UBound(programmiTrial)
            For pos = 1 To ub
                If programmiTrial(pos).ProgramName = codice Then
                    posizione = pos
                    esiste = True
                    Exit For
                End If
            Next

            If esiste = False Then
                ' Se non esiste lo aggiungo
                AggiungiProgramma(codice, Litri, NumUtenti, UtentiResidui)
                ' A new program reports its full Litri allowance.
                CercaGiorniRimasti = Litri
            Else
                ' Controlla che il contatore non sia già a zero.
                If programmiTrial(posizione).Threshold <= 0 Or programmiTrial(posizione).RemainingDays <= 0 Then
                    CercaGiorniRimasti = 0
                Else
                    AggiornaProgramma(codice, Litri, NumUtenti, UtentiResidui, posizione)
                    ' The value is read after AggiornaProgramma, so it reflects the check just
                    ' made.
                    CercaGiorniRimasti = programmiTrial(posizione).RemainingDays
                End If
            End If
        End Function

        ' Carica i programmi dal file
        Private Function CaricaProgrammi(ByRef argn As Short) As Boolean
            ' argn reports 0 for a normal read, 1 when the file did not exist and 2 when any step
            ' threw.
            argn = 0
            Dim ndr As Short = 0
            Dim rst As Integer = FreeFile()
            Dim pf As String = percorsoFile & StringResources.GetString(10498) & nomeFile
            Try
                If FileExists(pf) = 0 Then
                    argn = 1
                    ' Opening in Random mode creates the missing file empty, so the next call
                    ' takes the reading path.
                    FileOpen(rst, pf, OpenMode.Random)
                    FileClose(rst)
                    Exit Function
                End If

                ndr = 0 ' Azzero Per Ridimensionarlo E Leggere Il File.
                ' The array is reset to just the placeholder slot, and records read from the file
                ' fill indices 1 upward.
                ReDim programmiTrial(ndr)
                FileOpen(rst, pf, OpenMode.Random)
                Do While Not EOF(rst)
                    ndr = ndr + 1
                    ReDim Preserve programmiTrial(ndr)
                    FileGet(rst, programmiTrial(ndr))
                Loop
                FileClose(rst)
                Return True

            Catch ex As Exception
                argn = 2
                Return False
            End Try
        End Function 'CaricaProgrammi

        ''' <summary>
        ''' Every instance runs Class_Initialize_Renamed before any other member can be called.
        ''' </summary>
        Sub New()
            Class_Initialize_Renamed()
        End Sub

    End Class
End Namespace
