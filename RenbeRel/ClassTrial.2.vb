Namespace Global.RenbeRel

    ' The rest of the trial-days class (003): the empty list, the file's presence and the save.
    Partial Friend Class ClassTrial

        Private Sub Class_Initialize_Renamed()
            ReDim programmiTrial(0)
        End Sub

        Private Function FileExists(ByVal percorso As String) As Integer
            Return If(System.IO.File.Exists(percorso), 1, 0)
        End Function

        ' Scrive i programmi sul file, un record per programma dall'indice 1; argn 2 se non si scrive.
        Private Function SalvaProgrammi(ByRef argn As Short) As Boolean
            argn = 0
            Dim rst As Integer = FreeFile()
            Dim pf As String = percorsoFile & StringResources.GetString(10498) & nomeFile
            Try
                FileOpen(rst, pf, OpenMode.Random)
                For pos As Integer = 1 To UBound(programmiTrial)
                    FilePut(rst, programmiTrial(pos), pos)
                Next
                FileClose(rst)
                Return True
            Catch ex As Exception
                FileClose(rst)
                argn = 2
                Return False
            End Try
        End Function

    End Class

End Namespace
