' Declares integer-backed enumerations nested in the MDI form class, each numbered consecutively
' from zero in declaration order, so a stored or cast integer maps to a member by position;
' EStatoLimite and ETipoSpettroProgetto are public, the rest visible only inside MDI.
Partial Public Class MDI
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Enum ECategoriaSuolo As Integer
        A = 0
        B = 1
        C = 2
        D = 3
        E = 4
        S1 = 5
        S2 = 6
    End Enum

    Private Enum ECategoriaTopografrica As Integer
        T1 = 0
        T2 = 1
        T3 = 2
        T4 = 3
    End Enum

    Public Enum EStatoLimite As Integer
        SLO = 0
        SLD = 1
        SLV = 2
        SLC = 3
    End Enum

    Private Enum ETipoRicerca As Integer
        Via = 0
        LatLng = 1
    End Enum

    Public Enum ETipoSpettroProgetto As Integer
        Orizzontale = 0
        Verticale = 1
    End Enum

    Private Enum EVistaStoriaSismica As Integer
        None = 0
        Sismogenetiche = 1
        Sito = 2
        ISPRA = 3
    End Enum

End Class
