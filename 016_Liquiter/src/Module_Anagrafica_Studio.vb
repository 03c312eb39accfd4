''' <summary>
''' Holds the studio's registry details as public module-level strings: name, title, address,
''' contacts, VAT number, register numbers, notes, website and logo. Any code in the project can
''' read or set them, and each starts as Nothing until assigned. AnaGraficaStampa takes no arguments
''' and has an empty body.
''' </summary>
Module Module_Anagrafica_Studio

	Public AnaGraficaStudio_Note As String
	Public AnaGraficaStudio_Skpe As String
	Public AnaGraficaStudio_AlboCertNr As String
	Public AnaGraficaStudio_AlboNr As String
	Public AnaGraficaStudio_FAX As String
	Public AnaGraficaStudio_TEL As String
	Public AnaGraficaStudio_CAP As String
	Public AnaGraficaStudio_Indirizzo As String
	Public AnaGraficaStudio_Titolo As String
	Public AnaGraficaStudio_CognomeRagioneSociale As String
	Public AnaGraficaStudio_Nome As String
	Public AnaGraficaStudio_PIVA As String
	Public AnaGraficaStudio_Citta As String
	Public AnaGraficaStudio_PROV As String
	Public AnaGraficaStudio_CELL As String
	Public AnaGraficaStudio_Albo As String
	Public AnaGraficaStudio_AlboCert As String
	Public AnaGraficaStudio_Email As String
	Public AnaGraficaStudio_Sito As String
	Public AnaGraficaStudio_Logo As String

	Sub AnaGraficaStampa()

    End Sub

End Module
