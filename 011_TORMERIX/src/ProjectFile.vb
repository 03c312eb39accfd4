Imports System.Reflection

''' <summary>
''' The project file: every value of the project's records (project data, slope and channel data,
''' labels, options, colours, the model, the weights), one line a value, "path=value", arrays
''' with their upper bound first. Reading builds the records back from the same paths; a value a
''' file lacks keeps its start value.
''' </summary>
Module ProjectFile

    ''' <summary>
    ''' Maps each root of the saved paths to a public shared field found by reflection. A name with
    ''' no such field maps to Nothing, and Save and Load then pass over it.
    ''' </summary>
    Private Function Records() As Dictionary(Of String, FieldInfo)
        Dim result As New Dictionary(Of String, FieldInfo)
        For Each name As String In New String() {"ProjectInfo", "SlopeData", "Labels", "Options", "Summary", "AppSettings"}
            result(name) = GetType(ReportUtilities).GetField(name)
        Next
        result("Model") = GetType(FrameSolver).GetField("Model")
        result("WeightBuffer") = GetType(WeightMath).GetField("WeightBuffer")
        Return result
    End Function

    Public Sub Save(ByVal fileName As String)
        Dim lines As New List(Of String)
        For Each record As KeyValuePair(Of String, FieldInfo) In Records()
            If record.Value IsNot Nothing Then Write(lines, record.Key, record.Value.GetValue(Nothing))
        Next
        ' Each value takes one line. Write has already dropped carriage returns from strings and
        ' turned line feeds into spaces, so a stored text never spans more than one line.
        IO.File.WriteAllLines(fileName, lines)
    End Sub

    Public Sub Load(ByVal fileName As String)
        Dim values As New Dictionary(Of String, String)
        For Each line As String In IO.File.ReadAllLines(fileName)
            ' Splitting at the first "=" keeps any "=" inside the value. A line with no "=" or
            ' starting with one is dropped, and a path that appears twice keeps its last value.
            Dim cut As Integer = line.IndexOf("="c)
            If cut > 0 Then values(line.Substring(0, cut)) = line.Substring(cut + 1)
        Next
        ' The records are reset before anything is assigned, so the reset values are the start
        ' values that stand for every path the file lacks.
        ReportUtilities.InitializeProject(True)
        For Each record As KeyValuePair(Of String, FieldInfo) In Records()
            ' The field's value after the reset is passed in as the start, so a path missing from
            ' the file leaves that value in place.
            If record.Value IsNot Nothing Then record.Value.SetValue(Nothing, Read(values, record.Key, record.Value.FieldType, record.Value.GetValue(Nothing)))
        Next
    End Sub

    Private Sub Write(ByVal lines As List(Of String), ByVal path As String, ByVal value As Object)
        If value Is Nothing Then Exit Sub
        Dim type As Type = value.GetType()
        If type.IsArray Then
            Dim items As Array = CType(value, Array)
            ' Arrays of more than one dimension are not written, so on loading they keep their
            ' start value.
            If items.Rank <> 1 Then Exit Sub
            ' The upper bound heads the items, not the length. Three items give "path=2", and an
            ' empty array gives "path=-1", which Read turns back into an array of length 0.
            lines.Add(path & "=" & CStr(items.Length - 1))
            For i As Integer = 0 To items.Length - 1
                Write(lines, path & "(" & i & ")", items.GetValue(i))
            Next
        ElseIf type.IsPrimitive OrElse type.IsEnum OrElse type Is GetType(String) OrElse type Is GetType(Date) OrElse type Is GetType(Decimal) Then
            ' Enums are written as their number. The invariant culture gives one decimal separator
            ' and one date format whatever the user's locale, and Read parses with the same
            ' culture.
            lines.Add(path & "=" & Convert.ToString(If(type.IsEnum, Convert.ToInt64(value), value), Globalization.CultureInfo.InvariantCulture).Replace(vbCr, "").Replace(vbLf, " "))
        Else
            ' Any other type is treated as a record. Each public instance field becomes
            ' "path.Field", recursively, so nested records and arrays of records flatten to one
            ' line per leaf value.
            For Each field As FieldInfo In type.GetFields(BindingFlags.Public Or BindingFlags.Instance)
                Write(lines, path & "." & field.Name, field.GetValue(value))
            Next
        End If
    End Sub

    Private Function Read(ByVal values As Dictionary(Of String, String), ByVal path As String, ByVal type As Type, ByVal start As Object) As Object
        If type.IsArray Then
            If Not values.ContainsKey(path) Then Return start
            ' Elements are read with no start value. An element whose path is missing gets its
            ' type's default: Nothing for a string, zero for a number, a fresh record from
            ' Activator.CreateInstance for a structure.
            Dim items As Array = Array.CreateInstance(type.GetElementType(), CInt(values(path)) + 1)
            For i As Integer = 0 To items.Length - 1
                items.SetValue(Read(values, path & "(" & i & ")", type.GetElementType(), Nothing), i)
            Next
            Return items
        ElseIf type.IsPrimitive OrElse type.IsEnum OrElse type Is GetType(String) OrElse type Is GetType(Date) OrElse type Is GetType(Decimal) Then
            If Not values.ContainsKey(path) Then Return start
            ' The number is parsed first and then turned into the enum, so a number with no named
            ' member still loads.
            If type.IsEnum Then Return [Enum].ToObject(type, Convert.ToInt64(values(path), Globalization.CultureInfo.InvariantCulture))
            Return Convert.ChangeType(values(path), type, Globalization.CultureInfo.InvariantCulture)
        End If
        ' Held as ValueType: an Object variable would get a copy of the record at each assignment.
        Dim result As ValueType = CType(If(start, Activator.CreateInstance(type)), ValueType)
        ' Each field is read with its current value as the start, so the fields the file lacks
        ' keep what the record already held.
        For Each field As FieldInfo In type.GetFields(BindingFlags.Public Or BindingFlags.Instance)
            field.SetValue(result, Read(values, path & "." & field.Name, field.FieldType, field.GetValue(result)))
        Next
        Return result
    End Function

End Module
