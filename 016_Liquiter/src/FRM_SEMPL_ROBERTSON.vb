''' <summary>
''' The Robertson and Wride (1998) CPT page: the EC8 CPT page with the site's peak acceleration,
''' the method on qc and the sleeve friction fs, and its own theory file and title (report, chart
''' header and exported file name, the last two from Label1).
''' </summary>
Friend Class FRM_SEMPL_ROBERTSON
    Inherits FRM_SEMPL_EC8CPT

    Public Sub New()
        Label1.Text = Titolo()
    End Sub

    Protected Overrides Function Accelerazione() As Single
        Return Accelerazionemax
    End Function

    Protected Overrides Sub Metodo(ByVal Cfn As Short, ByVal sv As Single, ByVal sve As Single, ByVal z As Single, ByVal amax As Single, ByVal TipoSuolo As String,
                                   ByRef rd As Single, ByRef MSF As Single, ByRef Esito As String, ByRef CRR As Single, ByRef CSR As Single,
                                   ByRef FS As Single, ByRef Ic As Single, ByRef qc1Ncs As Single, ByRef qc1N As Single)
        GSMethodCPT.Robertson_Wride(FattoreSicurezzaNormativa, sv, sve, Strato7(Cfn).Frazionelimosa, Strato7(Cfn).Frazioneargillosa, Strato(Cfn).ResistenzaQc, Strato(Cfn).AttritoLaterale, _
             z, amax, Strato7(Cfn).IP, Magnitudo1, TipoSuolo, rd, MSF, Esito, CRR, CSR, FS, Ic, qc1Ncs, qc1N)
    End Sub

    Protected Overrides Function DatiRichiesti() As String
        Return "Qc, fs"
    End Function

    Protected Overrides Function FileTeoria() As String
        Return "Robertson-Wride_"
    End Function

    Protected Overrides Function Titolo() As String
        Return "Robertson e Wride (1998)"
    End Function
End Class
