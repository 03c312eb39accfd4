Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports Liquiter
Imports Xunit

''' <summary>The simplified methods' pages: their results grid, report and export, on one sand layer.</summary>
<Collection("Liquiter")>
Public Class MetodiSemplificatiTests

    <Fact>
    Public Sub Iwasaki_IlReportRiportaLMsf()
        Dim mdi = LiquiterTests.Programma()
        mdi.Comando("IWASAKI")
        Dim f = mdi.FRM_SEMPL_IWASAKI
        f.PushButtonVerifica.PerformClick()
        f.PushButtonReport.PerformClick()
        Assert.Contains("(MSF)" & vbTab & CStr(ValR(f.LabelMSFa.Text)), f.TXTextControl1.Text)
    End Sub

    <Fact>
    Public Sub Ntc2008_LaVerificaLasciaLIntestazioneDellaPrimaColonna()
        ' The first column's title, as the program's start (Resource_LoadRecurrent) sets it.
        VERIFICA_RES = "Nr."
        Dim mdi = LiquiterTests.Programma()
        mdi.Comando("NTC2008")
        Dim f = mdi.FRM_SEMPL_NTC2008
        f.PushButtonVerifica.PerformClick()
        Assert.Equal("Nr.", CStr(f.gr19(0, 0)))
    End Sub

    <Fact>
    Public Sub SeedIdriss_EsportazioneAnnullata_NonScriveLaGriglia()
        Dim mdi = LiquiterTests.Programma()
        mdi.Comando("SEED")
        Dim f = mdi.FRM_SEMPL_SEED
        f.PushButtonVerifica.PerformClick()
        ' The dialog offers the page's title as the file name; Cancel must leave no such file.
        Dim nome = Path.GetFullPath(f.Label1.Text)
        File.Delete(nome)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim d = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal)
                               If d Is Nothing Then Return
                               t.Stop()
                               CType(d.CancelButton, Button).PerformClick()
                           End Sub
        t.Start()
        f.Esporta()
        t.Dispose()
        Dim scritto = File.Exists(nome)
        File.Delete(nome)
        Assert.False(scritto)
    End Sub
End Class
