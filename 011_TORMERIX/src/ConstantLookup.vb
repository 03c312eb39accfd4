Module ConstantLookup

    ''' <summary>
    ''' Value type, so assignment copies every field; Dim members here are public, and Label starts
    ''' as Nothing.
    ''' </summary>
    Public Structure SampleRecord

        Dim Code As Short
        Dim Label As String           'Descrizioni degli inputs
        'Input;Cu;Su;Mon;Mom;Ws;Fs;Ampl
        Dim Minimum As Double        'Cu 
        Dim Maximum As Double        'Su 
        Dim Mean As Double        'MonteMicro 
        Dim Spread As Double        'MomentoMicro 
        Dim Offset As Double        'Ws 
        Dim Adesione As Double       'Fs 
        Dim Scale As Double        'Ampl 

    End Structure

End Module
