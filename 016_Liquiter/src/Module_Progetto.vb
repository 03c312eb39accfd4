Imports System.Reflection
Imports System.Xml
Imports System.Globalization
''' <summary>
''' Project file (.liq): the public data of the data modules (general data, stratigraphy,
''' method data, options, post-seismic data, grain sizes), one XML element per field.
''' </summary>
Module Module_Progetto
    Public NomeProgetto As String = ""
    Private ReadOnly ModuliDati() As Type = {GetType(Module_DATIGENERALI), GetType(Module_STRATIGRAFIA), GetType(Module_Variabili), GetType(Module_GRANULOMETRIE)}

    Private Iterator Function Campi() As IEnumerable(Of FieldInfo)
        For Each m In ModuliDati
            For Each f In m.GetFields(BindingFlags.Public Or BindingFlags.Static)
                If Not f.IsLiteral AndAlso Not f.IsInitOnly AndAlso Not f.FieldType.Namespace = "LiquiterCore" Then Yield f
            Next
        Next
    End Function

    ''' <summary>A value as XML: text for numbers, strings and enums; V elements for array items (with their bounds) and structure fields.</summary>
    Private Sub Scrivi(ByVal w As XmlWriter, ByVal v As Object)
        If v Is Nothing Then Exit Sub
        Dim t = v.GetType()
        If t.IsArray Then
            Dim a = CType(v, Array)
            w.WriteAttributeString("Dim", String.Join(",", Enumerable.Range(0, a.Rank).Select(Function(k) a.GetLength(k))))
            For Each e In a
                w.WriteStartElement("V") : Scrivi(w, e) : w.WriteEndElement()
            Next
        ElseIf t.IsPrimitive OrElse t Is GetType(String) OrElse t.IsEnum OrElse t Is GetType(Decimal) Then
            w.WriteString(Convert.ToString(v, CultureInfo.InvariantCulture))
        Else
            For Each f In t.GetFields(BindingFlags.Public Or BindingFlags.Instance)
                w.WriteStartElement(f.Name) : Scrivi(w, f.GetValue(v)) : w.WriteEndElement()
            Next
        End If
    End Sub

    Private Function Leggi(ByVal n As XmlNode, ByVal t As Type) As Object
        If t.IsArray Then
            Dim lun = n.Attributes("Dim").Value.Split(","c).Select(Function(x) CInt(x)).ToArray()
            Dim a = Array.CreateInstance(t.GetElementType(), lun)
            Dim i As Integer = 0
            For Each e As XmlNode In n.SelectNodes("V")
                Dim idx(lun.Length - 1) As Integer, r As Integer = i
                For k = lun.Length - 1 To 0 Step -1
                    idx(k) = r Mod lun(k) : r \= lun(k)
                Next
                a.SetValue(Leggi(e, t.GetElementType()), idx)
                i += 1
            Next
            Return a
        ElseIf t.IsEnum Then
            Return [Enum].Parse(t, n.InnerText)
        ElseIf t.IsPrimitive OrElse t Is GetType(String) OrElse t Is GetType(Decimal) Then
            Return Convert.ChangeType(n.InnerText, t, CultureInfo.InvariantCulture)
        End If
        Dim o As ValueType = CType(Activator.CreateInstance(t), ValueType)
        For Each f In t.GetFields(BindingFlags.Public Or BindingFlags.Instance)
            Dim c = n.SelectSingleNode(f.Name)
            ' An empty element is an empty string; an array written as Nothing has no Dim and stays Nothing.
            If c IsNot Nothing AndAlso (c.HasChildNodes OrElse c.Attributes.Count > 0 OrElse f.FieldType Is GetType(String)) Then f.SetValue(o, Leggi(c, f.FieldType))
        Next
        Return o
    End Function

    Public Sub SalvaProgetto(ByVal FileName As String)
        My.Forms.MDIFORM1.SalvaPaginaAttiva()
        Using w = XmlWriter.Create(FileName, New XmlWriterSettings With {.Indent = True})
            ScriviCampi(w)
        End Using
        NomeProgetto = FileName
        RecentDocument.recentDocuments?.Update(FileName)
    End Sub

    Private Sub ScriviCampi(ByVal w As XmlWriter)
        w.WriteStartElement("Liquiter")
        For Each f In Campi()
            Dim v = f.GetValue(Nothing)
            If v Is Nothing Then Continue For
            w.WriteStartElement("Campo")
            w.WriteAttributeString("Nome", f.DeclaringType.Name & "." & f.Name)
            If f.FieldType Is GetType(Object) Then w.WriteAttributeString("Tipo", v.GetType().FullName)
            Scrivi(w, v)
            w.WriteEndElement()
        Next
        w.WriteEndElement()
    End Sub

    ''' <summary>Sets every field from doc; a field that doc doesn't hold (saved as Nothing) is emptied.</summary>
    Private Sub LeggiCampi(ByVal doc As XmlDocument)
        Dim nodi As New Dictionary(Of String, XmlNode)
        For Each n As XmlNode In doc.DocumentElement.ChildNodes
            If n.Attributes IsNot Nothing Then nodi(n.Attributes("Nome").Value) = n
        Next
        For Each f In Campi()
            Dim n As XmlNode = Nothing
            If nodi.TryGetValue(f.DeclaringType.Name & "." & f.Name, n) Then
                Dim tipo = If(f.FieldType Is GetType(Object) AndAlso n.Attributes("Tipo") IsNot Nothing, Type.GetType(n.Attributes("Tipo").Value), f.FieldType)
                f.SetValue(Nothing, Leggi(n, tipo))
            Else
                f.SetValue(Nothing, If(f.FieldType.IsValueType, Activator.CreateInstance(f.FieldType), Nothing))
            End If
        Next
    End Sub

    Public Sub ApriProgetto(ByVal FileName As String, ByVal mainfolder As Boolean)
        Dim doc As New XmlDocument
        doc.Load(FileName)
        LeggiCampi(doc)
        NomeProgetto = FileName
        RecentDocument.recentDocuments?.Update(FileName)
        My.Forms.MDIFORM1.RinnovaPagine()
    End Sub

    ''' <summary>The data as the program starts, kept by the first NuovoProgetto.</summary>
    Private Iniziale As XmlDocument

    ''' <summary>
    ''' Brings back the data as the program starts and starts the pages afresh, as at the start;
    ''' then empties the data pages through their own Nuovo and stores the empty data.
    ''' </summary>
    Public Sub NuovoProgetto()
        If Iniziale Is Nothing Then
            Iniziale = New XmlDocument
            Using w = Iniziale.CreateNavigator().AppendChild()
                ScriviCampi(w)
            End Using
        Else
            LeggiCampi(Iniziale)
        End If
        With My.Forms.MDIFORM1
            .Pagina_(Of FRM_OPZIONI)().Init()
            .Pagina_(Of FRM_GRANULOMETRICA)().Init()
            .RinnovaPagine()
            For Each p As Control In {.FRM_DATIGENERALI, .FRM_STRATIGRAFIA, .Pagina_(Of FRM_OPZIONI_ANALISI)(), .Pagina_(Of FRM_GRANULOMETRICA)()}
                MDIFORM1.Esegui(p, "Nuovo")
                MDIFORM1.Esegui(p, "SalvaDati")
            Next
            .CaricaPaginaAttiva()
        End With
        NomeProgetto = ""
    End Sub
End Module
