Imports System.Reflection
Imports System.Xml
Imports System.Xml.Serialization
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
                If Not f.IsLiteral AndAlso Not f.IsInitOnly AndAlso Not f.FieldType.Namespace = "LiquiterCore" AndAlso f.FieldType IsNot GetType(Object) Then Yield f
            Next
        Next
    End Function

    Public Sub SalvaProgetto(ByVal FileName As String)
        My.Forms.MDIFORM1.SalvaPaginaAttiva()
        Using w = XmlWriter.Create(FileName, New XmlWriterSettings With {.Indent = True})
            w.WriteStartElement("Liquiter")
            For Each f In Campi()
                Dim v = f.GetValue(Nothing)
                If v Is Nothing Then Continue For
                w.WriteStartElement("Campo")
                w.WriteAttributeString("Nome", f.DeclaringType.Name & "." & f.Name)
                Call New XmlSerializer(f.FieldType).Serialize(w, v)
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
        NomeProgetto = FileName
        RecentDocument.recentDocuments?.Update(FileName)
    End Sub

    Public Sub ApriProgetto(ByVal FileName As String, ByVal mainfolder As Boolean)
        Dim doc As New XmlDocument
        doc.Load(FileName)
        Dim nodi As New Dictionary(Of String, XmlNode)
        For Each n As XmlNode In doc.DocumentElement.ChildNodes
            If n.Attributes IsNot Nothing Then nodi(n.Attributes("Nome").Value) = n
        Next
        For Each f In Campi()
            Dim n As XmlNode = Nothing
            If nodi.TryGetValue(f.DeclaringType.Name & "." & f.Name, n) Then
                Using r As New XmlNodeReader(n.FirstChild)
                    f.SetValue(Nothing, New XmlSerializer(f.FieldType).Deserialize(r))
                End Using
            End If
        Next
        NomeProgetto = FileName
        RecentDocument.recentDocuments?.Update(FileName)
        My.Forms.MDIFORM1.CaricaPaginaAttiva()
    End Sub

    ''' <summary>Empties the data pages through their own Nuovo and stores the empty data.</summary>
    Public Sub NuovoProgetto()
        With My.Forms.MDIFORM1
            For Each p As Control In {.FRM_DATIGENERALI, .FRM_STRATIGRAFIA, .Pagina_(Of FRM_OPZIONI_ANALISI)(), .Pagina_(Of FRM_GRANULOMETRICA)()}
                CallByName(p, "Nuovo", CallType.Method)
                CallByName(p, "SalvaDati", CallType.Method)
            Next
            .CaricaPaginaAttiva()
        End With
        NomeProgetto = ""
    End Sub
End Module
