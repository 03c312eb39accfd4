''' <summary>
''' Lists seven EOpera choices, valued 0 to 6 in declared order, so inserting a member renumbers
''' every later one.
''' </summary>
Public Enum EOpera
    MuriSostegno
    MuriSostegnoNoSpostamenti
    PAratie
    StabilitaPendiiFondazioni
    MuriSostegno2018
    FrontiScavoRilevati
    PAratie2018
End Enum
