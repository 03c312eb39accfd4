' Declares three integer enumerations, each tagged with a fixed Guid so its identity stays stable
' when exposed through COM interop. The first two reserve 0 for their not-valid member.
Imports Liquiter
Imports System.Runtime.InteropServices

Namespace Global.LiquiterCore

    <Guid("8B97915F-DDD4-41AA-AD84-4B2C35DC6F6A")>
    Public Enum ValiditaTokimatsu_Yoshimi
        Non_Valido = 0
        Sabbie_Pulite = 1
        Sabbie_Limose = 2
    End Enum

    <Guid("0219F065-EE86-4A00-836D-6CD600090338")>
    Public Enum ValiditaMetodoSeedIdriss
        Non_Valido1 = 0
        Valido_per_sabbie_pulite = 1
        Valido_per_sabbie_limose_limi = 2
    End Enum

    <Guid("F2EDA100-1E6B-4C30-A6BC-3FF0661A74BE")>
    Public Enum MSFMETODI
        MSF_IDRISS1990 = 1
        MSF_IDRISS1995 = 2
        MSF_YOULD2001 = 3
        MSF_ANDRUSS1997 = 4
        MSF_BOULANGER = 5
        MSF_AMBRASEYS = 6
    End Enum

End Namespace
