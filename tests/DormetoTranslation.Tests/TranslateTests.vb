Imports System.IO
Imports System.Windows.Forms
Imports Dormeto.Translation
Imports Xunit

''' <summary>
''' xUnit runs the tests of one collection one after another, so these tests never change the
''' translator's language or its loaded files at the same time.
''' </summary>
<Collection("Translate")>
Public Class TranslateTests

    ''' <summary>
    ''' One temporary folder and one product number serve every test of the class. Random.Next
    ''' excludes its upper bound, so the number runs from 1000 to 9998 and the files are named like
    ''' 1234_IT.txt.
    ''' </summary>
    Private Shared ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private Shared ReadOnly Prodotto As Integer = New Random().Next(1000, 9999)

    ''' <summary>Writes the test's language files and loads them in Italian.</summary>
    Private Shared Function Avvia() As ITranslate
        Directory.CreateDirectory(Cartella)
        ' Each line holds an id, the separator and the text. The literal \n in the text of id 11
        ' is expected back as a CRLF line break.
        File.WriteAllLines(Path.Combine(Cartella, Prodotto & "_IT.txt"), {"10;Apri", "11;Riga uno\nRiga due", "12;Chiudi"})
        File.WriteAllLines(Path.Combine(Cartella, Prodotto & "_EN.txt"), {"10;Open", "12;Close"})
        Dim t = ClassTranslate.Translate()
        t.CurrentLanguage = "IT"
        ' The separator passed here matches the written lines. The languages found afterwards are
        ' EN and IT, one for each file written for this product.
        t.Init(Prodotto, Cartella, ";", True)
        Return t
    End Function

    <Fact>
    Public Sub Init_LoadsTheProductsLanguageFile()
        Dim t = Avvia()
        Assert.Equal("Apri", t.Lr(10, "x"))
        Assert.Equal("Riga uno" & vbCrLf & "Riga due", t.Lr(11))
        ' The languages are sorted before comparing, so the test does not depend on the order
        ' getLanguages returns them in.
        Assert.Equal({"EN", "IT"}, t.getLanguages.OrderBy(Function(s) s).ToArray())
    End Sub

    <Fact>
    Public Sub Lr_GivesTheDefaultForAMissingIdOrFile()
        Dim t = Avvia()
        Assert.Equal("Predefinito", t.Lr(99, "Predefinito"))
        ' No file exists for the next product number, so after this Init every id falls back to
        ' the default given to Lr.
        t.Init(Prodotto + 1, Cartella)
        Assert.Equal("Predefinito", t.Lr(10, "Predefinito"))
    End Sub

    <Fact>
    Public Sub TranslateForm_UsesTheIdsInTagsOfControlsAndMenus()
        Dim t = Avvia()
        Using f As New Form With {.Tag = "12"}
            Dim b As New Button With {.Tag = "10", .Text = "?"}
            Dim p As New Panel
            Dim l As New Label With {.Text = "fisso"}
            ' A browser refuses any Text set: the controls left as they are aren't touched.
            p.Controls.Add(b) : p.Controls.Add(l) : p.Controls.Add(New WebBrowser) : f.Controls.Add(p)
            Dim menu As New ContextMenuStrip
            menu.Items.Add(New ToolStripMenuItem("?") With {.Tag = "12"})
            t.translateForm(f)
            t.translateContextMenu(menu)
            Assert.Equal("Chiudi", f.Text)
            Assert.Equal("Apri", b.Text)
            Assert.Equal("fisso", l.Text)
            Assert.Equal("Chiudi", menu.Items(0).Text)
        End Using
    End Sub

    ''' <summary>
    ''' The choice made in FormLng must raise changed with the new language, reload the texts in
    ''' English and still hold after a later Init.
    ''' </summary>
    <Fact>
    Public Sub FormLng_ChoiceIsKeptReloadsAndRaisesChanged()
        Dim t = Avvia()
        Dim scelta As String = Nothing
        Dim handler As ITranslate.changedEventHandler = Sub(s, e) scelta = e.Language
        AddHandler t.changed, handler
        Using f As New FormLng
            f.Show()
            f.C1Combo1.SelectedIndex = Array.IndexOf(t.getLanguages, "EN")
            f.C1Button1.PerformClick()
        End Using
        ' The handler is removed before asserting, so later language changes cannot overwrite the
        ' captured choice.
        RemoveHandler t.changed, handler
        Assert.Equal("EN", scelta)
        Assert.Equal("Open", t.Lr(10))
        t.Init(Prodotto, Cartella)
        Assert.Equal("EN", t.CurrentLanguage)
    End Sub
End Class
