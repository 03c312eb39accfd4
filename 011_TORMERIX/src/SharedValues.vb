''' <summary>
''' Holds four public Single values that any code in the project can read or write.
''' </summary>
Module SharedValues
	Public FirstValue As Single, SecondValue As Single, ThirdValue As Single, FourthValue As Single

	Public Function ReturnEmptyText(ByRef e As String) As String

	End Function
End Module
