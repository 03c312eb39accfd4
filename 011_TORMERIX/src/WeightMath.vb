Module WeightMath

    Public SharedContext As BarrierCalculator
    Public WeightBuffer As WeightBlock

    Sub ComputeWeights(e!, i!, l!, ByRef t!(), ByRef [as] As Single())
        Dim ln As Short
        Dim psi!, interp_angcoeff!, sumx2!
        Dim j As Short
        Dim sumx!, xm!

        psi = 0
        ln = CShort(UBound(t))
        ' The output is reallocated to t's bounds, replacing any passed array; index 0 is never
        ' written and stays 0.
        ReDim [as](ln)
        If ln = 0 Then Exit Sub

        'Calcolo le variabili Sumx2 e sumx eseguendo una sommatoria da 1 a la calcolo della media delle x
        sumx = 0
        For j = 1 To ln
            sumx = sumx + t(j)
        Next j
        ' The mean skips t(0), yet sumx2 also adds t(0)'s deviation. Example: t = {0,1,2,3} gives
        ' xm = 2 and sumx2 = 4+1+0+1 = 6.
        xm = sumx / ln

        'Sommatoria da 0 a L-1 solo per la somma al numeratore; viene fuori nella retta di regressione infatti
        For j = 0 To ln - 1
            psi = psi + t(j + 1) - t(j)
            sumx2 = sumx2 + (t(j) - xm) * (t(j) - xm)
        Next
        sumx2 = sumx2 + (t(ln) - xm) * (t(ln) - xm)

        'Calcolo il parametro b interpolatore della retta nota l'ampiezza totale da moltiplicare
        If e <> 0 Then interp_angcoeff = i / e + (l - xm)

        ' Deviations from xm over 1..ln sum to zero, so these weights total e.
        For j = 1 To ln
            'sommatoria da 1 a L
            [as](j) = e / ln + e * interp_angcoeff * (t(j) - xm) / sumx2
        Next

    End Sub

    Public Structure WeightBlock
        Dim Alpha!
        Dim Beta!
        Dim Gamma!
        Dim Delta!
        Dim Epsilon!
        Dim Zeta!
        Dim Eta!
        Dim Theta!
        Dim Iota!
        Dim Kappa!
        Dim Lambda!
        Dim Mu!
        Dim Nu!
        Dim Xi!
        Dim Omicron!
        Dim StartIndex As Short
        Dim EndIndex As Short
        Dim StepIndex As Short
        Dim CountIndex As Short
        Dim LimitIndex As Short
    End Structure
End Module
