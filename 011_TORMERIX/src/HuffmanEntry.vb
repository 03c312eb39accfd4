''' <summary>
''' Simbolo e lunghezza del codice di una tabella di Huffman
''' </summary>
Friend Structure HuffmanEntry
    Public Symbol As Integer
    ''' <summary>
    ''' Code length in bits. ReadCodeLengths produces values from 0 to 15.
    ''' </summary>
    Public Length As Integer
End Structure
