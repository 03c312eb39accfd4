Namespace Global.LiquiterCore
    ''' <summary>Magnitude scaling factor: an assigned value, the method the analysis options name or the method's own default.</summary>
    Public Class cMSF
        ''' <summary>
        ''' An M of 0 or less yields 1, which means no scaling. At M 7.5 the Idriss form
        ''' 10^2.24/M^2.56 gives about 1.00, as does the Youd form; at M 6 the Youd form gives about
        ''' 1.77.
        ''' </summary>
        Public Function MSF(ByVal M As Single, ByVal Metodo As MSFMETODI) As Single
            If M <= 0 Then Return 1
            Select Case Metodo
                Case MSFMETODI.MSF_IDRISS1990, MSFMETODI.MSF_IDRISS1995
                    Return CSng(10 ^ 2.24 / M ^ 2.56)
                Case MSFMETODI.MSF_YOULD2001
                    Return CSng((M / 7.5) ^ -2.56)
                Case MSFMETODI.MSF_ANDRUSS1997
                    Return CSng((M / 7.5) ^ -3.3)
                Case MSFMETODI.MSF_BOULANGER
                    ' Capped at 1.8: M 6 gives 6.9·e^-1.5 - 0.058 ≈ 1.48, while M 5 would give
                    ' about 1.92 and is cut to 1.8.
                    Return CSng(Math.Min(1.8, 6.9 * Math.Exp(-M / 4) - 0.058))
                Case MSFMETODI.MSF_AMBRASEYS
                    Return CSng((M / 7.5) ^ -2.24)
            End Select
            ' Any method without a case above gives 1.
            Return 1
        End Function

        ''' <summary>
        ''' Precedence: a positive assigned value wins. Next, any non-zero SelezioneAutomatica uses
        ''' the default method. Otherwise the first true flag wins, in the order Idriss, Boulanger,
        ''' Andrus; with no flag set, the default method is used again.
        ''' </summary>
        Public Function MSFCalcolo(ByVal M As Single, ByVal Assegnato As Boolean, ByVal ValoreAssegnato As Single, ByVal SelezioneAutomatica As Integer,
                                   ByVal Idriss As Boolean, ByVal Boulanger As Boolean, ByVal Andrus As Boolean, ByVal MetodoDefault As MSFMETODI) As Single
            If Assegnato And ValoreAssegnato > 0 Then Return ValoreAssegnato
            If SelezioneAutomatica <> 0 Then Return MSF(M, MetodoDefault)
            If Idriss Then Return MSF(M, MSFMETODI.MSF_IDRISS1990)
            If Boulanger Then Return MSF(M, MSFMETODI.MSF_BOULANGER)
            If Andrus Then Return MSF(M, MSFMETODI.MSF_ANDRUSS1997)
            Return MSF(M, MetodoDefault)
        End Function
    End Class
End Namespace
