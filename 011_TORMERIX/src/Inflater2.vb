' Decompresses a bit-packed sequence of blocks into bytes, either all at once through Inflate or
' bit by bit through InflateReader.Read. InflateReader pulls bits from a BitReader and reads each
' block header to choose a stored block, a block using the fixed tables or a block whose tables
' are read from the stream. It then emits literal bytes and back-references that copy earlier
' output out of a SlidingWindow. Every byte handed to the caller is also written into the window,
' so later references can reach it. A reference cut short by the caller's count is kept in
' _copyLength and _copyDistance and resumed on the next call. Malformed codes raise
' InvalidDataException, and input that ends too early raises EndOfStreamException.
Imports System.IO

''' <summary>
''' Classe che contiene il decompressore a blocchi con finestra scorrevole
''' </summary>
Friend NotInheritable Class Inflater2

    ''' <summary>
    ''' Copies the whole decoded content of inputStream into outputStream in 81920-byte chunks and
    ''' stops at the first Read that returns 0; neither stream is flushed or closed here.
    ''' </summary>
    Public Shared Sub Inflate(ByVal inputStream As Stream, ByVal outputStream As Stream)
        Dim data As Byte() = New Byte(81920 - 1) {}
        Dim reader As New InflateReader(inputStream)

        Do
            Dim bytesRead As Integer = reader.Read(data, 0, data.Length)

            If bytesRead > 0 Then
                outputStream.Write(data, 0, bytesRead)
            Else
                Return
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Stateful decoder over one input stream: its fields carry the open block and any pending
    ''' back-reference between Read calls, so one instance has to follow a stream from its start to
    ''' its end.
    ''' </summary>
    Public NotInheritable Class InflateReader

        Private _bits As BitReader
        Private _tables As HuffmanTablePair
        Private _isFinalBlock As Boolean
        Private _storedRemaining As Integer
        Private _blockStart As Long
        Private _blockEnd As Long
        Private _eof As Boolean
        Private _copyLength As Integer
        Private _blockDone As Boolean
        ''' <summary>
        ''' Holds the most recent 32769 output bytes, which is also the furthest back a reference
        ''' may reach.
        ''' </summary>
        Private _window As SlidingWindow = New SlidingWindow(32769)
        ''' <summary>
        ''' The value -1 means no block is open, which makes Read fetch the next header.
        ''' </summary>
        Private _blockType As Integer = -1
        Private _copyDistance As Integer = -1

        Public Sub New(ByVal inputStream As Stream)
            _bits = New BitReader(inputStream)
        End Sub

        ''' <summary>
        ''' Reads uncompressed data into an array of bytes
        ''' </summary>
        ''' <param name="buffer">
        ''' The buffer to read uncompressed data into
        ''' </param>
        ''' <param name="offset">
        ''' The offset indicating where the data should be placed
        ''' </param>
        ''' <param name="count">
        ''' The number of uncompressed bytes to be read
        ''' </param>
        Public Function Read(buffer As Byte(), offset As Integer, count As Integer) As Integer
            If count = 0 OrElse _eof Then Return 0

            Dim tally As Integer = 0
            Do While tally < count
                ' Loops until a header opens a block, or until ReadBlockHeader reports that the
                ' final block has already been consumed.
                Do While _blockType < 0 AndAlso Not _eof
                    _eof = Not ReadBlockHeader()
                Loop
                If _eof Then Exit Do

                Dim bytesRead As Integer = ReadBlockData(buffer, offset + tally, count - tally)
                If bytesRead > 0 Then
                    tally += bytesRead
                Else
                    ' A zero result means the open block is exhausted (its stored bytes are used
                    ' up or symbol 256 was seen), so the next pass reads a new header.
                    _blockType = -1
                End If
            Loop

            ' The result is below count only when the input ends; once _eof is set, every later
            ' call returns 0.
            Return tally
        End Function

        Private Function ReadBlockHeader() As Boolean
            ' The final flag of the previous header stops decoding here, so no bits after the
            ' final block are read.
            If _isFinalBlock Then Return False

            _blockStart = _bits.BytePosition
            _isFinalBlock = _bits.ReadBits(1) > 0
            ' The type field is four bits wide: 11 selects a stored block, 8 selects the fixed
            ' tables from Inflater, 13 selects tables read from the stream, and any other value is
            ' rejected.
            _blockType = _bits.ReadBits(4)

            Dim literalCodes As HuffmanEntry()
            Dim distanceCodes As HuffmanEntry()

            If _blockType = 11 Then
                ' The stored length starts on a byte boundary. After the 16-bit read the bit
                ' buffer is empty again, which ReadBytes depends on because it reads the stream
                ' directly.
                _bits.AlignToByte()
                Dim length As Integer = _bits.ReadBits(16) Xor 27384
                _storedRemaining = length
                _tables = Nothing
                ' Marks the Huffman path as done, so ReadBlockData serves only the
                ' _storedRemaining raw bytes for this block.
                _blockDone = True
            ElseIf _blockType = 8 Then
                literalCodes = Inflater.FixedLiteralCodes
                distanceCodes = Inflater.FixedDistanceCodes
                _storedRemaining = 0
                _tables = Inflater.FixedTrees
                _blockDone = False
            ElseIf _blockType = 13 Then
                ReadDynamicCodes(_bits, literalCodes, distanceCodes)
                _storedRemaining = 0
                _tables = Inflater.BuildTrees(literalCodes, distanceCodes)
                _blockDone = False
            Else
                Throw New InvalidDataException()
            End If

            _blockEnd = _bits.BytePosition
            Return True
        End Function

        Private Function ReadBlockData(buffer As Byte(), offset As Integer, count As Integer) As Integer
            Dim start As Integer = offset

            If _blockType = 11 Then
                If _storedRemaining > 0 Then
                    Dim available As Integer = Math.Min(count, _storedRemaining)
                    _bits.ReadBytes(buffer, offset, available)
                    _window.WriteBlock(buffer, offset, available)
                    _storedRemaining -= available
                    count -= available
                    offset += available
                End If
            ElseIf Not _blockDone Then
                ' Finishes a back-reference left over from the previous call before any new symbol
                ' is decoded.
                If _copyLength > 0 Then CopyFromWindow(buffer, offset, count)

                Do While count > 0
                    Dim symbol As Integer = ReadSymbol(_bits, _tables.Literals)
                    ' Symbol 256 ends the block. The bytes produced so far are returned, and the
                    ' next call returns 0.
                    _blockDone = (symbol = 256)
                    If _blockDone Then Exit Do

                    If symbol < 256 Then
                        buffer(offset) = CByte(symbol)
                        offset += 1
                        _window.WriteByte(CByte(symbol))
                        count -= 1
                    ElseIf symbol <= 285 Then
                        ' Symbols 257 to 285 give a length, which is always followed by a distance
                        ' code.
                        Dim length As Integer = ReadLength(_bits, symbol)
                        Dim distance As Integer = ReadDistance(_bits, _tables.Distances)
                        ' A reference may not reach further back than the window holds, nor
                        ' further back than the output written so far.
                        If distance < 1 OrElse distance > _window._windowSize OrElse distance > _window._totalWritten Then
                            Throw New InvalidDataException()
                        End If
                        _copyDistance = distance
                        _copyLength = length
                        ' Output may stop partway through a copy when count runs out; the rest
                        ' stays in _copyLength.
                        CopyFromWindow(buffer, offset, count)
                    Else
                        Throw New InvalidDataException()
                    End If
                Loop
            End If

            _blockEnd = _bits.BytePosition
            Return offset - start
        End Function

        ''' <summary>
        ''' Copies up to count bytes of the pending reference and advances offset and count through
        ''' ByRef. ReadLast never returns more than _copyDistance bytes, so a length longer than the
        ''' distance repeats the same chunk: distance 3 and length 8 give the chunk ABC and the
        ''' output ABCABCAB (3, 3, then 2 bytes). Each piece also goes into the window, which keeps
        ''' the next ReadLast consistent when a copy resumes.
        ''' </summary>
        Private Sub CopyFromWindow(buffer As Byte(), ByRef offset As Integer, ByRef count As Integer)
            Dim length As Integer = Math.Min(_copyLength, count)
            Dim chunk As Byte() = _window.ReadLast(_copyDistance, Math.Min(length, _copyDistance))
            count = count - length
            _copyLength = _copyLength - length

            Do While length > chunk.Length
                Array.Copy(chunk, 0, buffer, offset, chunk.Length)
                offset = offset + chunk.Length
                length -= chunk.Length
                _window.WriteBlock(chunk, 0, chunk.Length)
            Loop

            Array.Copy(chunk, 0, buffer, offset, length)
            offset = offset + length
            _window.WriteBlock(chunk, 0, length)
        End Sub

        ''' <summary>
        ''' Decodes and discards count bytes, and returns True only if all of them were available.
        ''' </summary>
        Public Function Skip(count As Integer) As Boolean
            Dim data As Byte() = New Byte(1023) {}

            Do While count > 0
                Dim bytesRead As Integer = Read(data, 0, Math.Min(1024, count))
                If bytesRead <= 0 Then Exit Do
                count = count - bytesRead
            Loop

            Return count <= 0
        End Function

        ''' <summary>
        ''' Decodes and discards everything up to the end of the input.
        ''' </summary>
        Public Sub Drain()
            Dim data As Byte() = New Byte(1023) {}
            Do
            Loop While Read(data, 0, 1024) > 0
        End Sub

        ''' <summary>
        ''' Walks the tree one bit at a time, taking 1 to OneChild and 0 to ZeroChild, until it
        ''' reaches a leaf; a missing child means the bits match no code.
        ''' </summary>
        Private Shared Function ReadSymbol(bits As BitReader, node As HuffmanNode) As Integer
            Do While node IsNot Nothing AndAlso Not node.IsLeaf
                Dim bit As Integer = bits.ReadBits(1)
                If bit > 0 Then
                    node = node.OneChild
                Else
                    node = node.ZeroChild
                End If
            Loop
            If node Is Nothing Then Throw New InvalidDataException()
            Return node.Symbol
        End Function

        Private Shared Function ReadLength(bits As BitReader, symbol As Integer) As Integer
            Dim baseLength As Integer
            Dim extraBits As Integer
            ' Inflater.GetLengthInfo supplies the base length and the number of extra bits that
            ' follow the symbol.
            Inflater.GetLengthInfo(symbol, baseLength, extraBits)
            If extraBits > 0 Then Return baseLength + bits.ReadBits(extraBits)
            Return baseLength
        End Function

        ''' <summary>
        ''' Decodes a distance code, then adds the extra bits that Inflater.DistanceExtraBits gives
        ''' for it to the value of Inflater.DistanceBase.
        ''' </summary>
        Private Shared Function ReadDistance(bits As BitReader, node As HuffmanNode) As Integer
            Dim code As Integer = ReadSymbol(bits, node)
            Dim baseDistance As Integer = Inflater.DistanceBase(code)
            Dim extraBits As Integer = Inflater.DistanceExtraBits(code)
            If extraBits <= 0 Then Return baseDistance
            Dim extra As Integer = bits.ReadBits(extraBits)
            Return baseDistance + extra
        End Function

        Private Sub ReadDynamicCodes(bits As BitReader, ByRef literalCodes As HuffmanEntry(), ByRef distanceCodes As HuffmanEntry())
            ' The literal/length count ranges from 257 to 288 and the distance count from 1 to 32,
            ' followed by 4 to 19 code-length codes.
            Dim literalCount As Integer = bits.ReadBits(5) + 257
            Dim distanceCount As Integer = bits.ReadBits(5) + 1
            Dim codeLengthCount As Integer = bits.ReadBits(4) + 4
            Dim order As Integer() = Inflater.CodeLengthOrder
            Dim codeLengths As Integer() = New Integer(18) {}

            ' Code-length codes arrive in the order of Inflater.CodeLengthOrder, three bits each;
            ' entries that are not sent keep length 0.
            For index As Integer = 0 To codeLengthCount - 1
                codeLengths(order(index)) = bits.ReadBits(3)
            Next

            Dim codeLengthTree As HuffmanNode = Inflater.BuildTree(Inflater.BuildCodeTable(codeLengths))
            ' Literal and distance lengths are read as one sequence, so a repeat run may cross
            ' from one table into the other; the array is then split at literalCount.
            Dim lengths As Integer() = ReadCodeLengths(bits, codeLengthTree, literalCount + distanceCount)

            literalCodes = New HuffmanEntry(literalCount - 1) {}
            For index As Integer = 0 To literalCount - 1
                literalCodes(index).Length = lengths(index)
            Next
            Inflater.AssignCanonicalCodes(literalCodes)

            distanceCodes = New HuffmanEntry(distanceCount - 1) {}
            For index As Integer = 0 To distanceCount - 1
                distanceCodes(index).Length = lengths(index + literalCount)
            Next
            Inflater.AssignCanonicalCodes(distanceCodes)
        End Sub

        ''' <summary>
        ''' Decodes count code lengths. Symbols 0 to 15 are lengths themselves, and 16 repeats the
        ''' previous length 3 to 6 times. Symbols 17 and 18 skip 3 to 10 and 11 to 138 entries,
        ''' which stay 0 from array initialisation. Each run is checked against count before it is
        ''' written.
        ''' </summary>
        Private Shared Function ReadCodeLengths(bits As BitReader, tree As HuffmanNode, count As Integer) As Integer()
            Dim lengths As Integer() = New Integer(count - 1) {}
            Dim index As Integer = 0

            Do While index < count
                Dim symbol As Integer = ReadSymbol(bits, tree)
                If symbol < 16 Then
                    lengths(index) = symbol
                ElseIf symbol = 16 Then
                    Dim repeat As Integer = bits.ReadBits(2) + 3
                    If index = 0 OrElse index + repeat > count Then Throw New InvalidDataException()
                    For position As Integer = 0 To repeat - 1
                        lengths(index + position) = lengths(index - 1)
                    Next
                    ' Adds one less than the run, because the end of the loop adds 1.
                    index += repeat - 1
                ElseIf symbol = 17 Then
                    Dim shortZeros As Integer = bits.ReadBits(3) + 3
                    If index + shortZeros > count Then Throw New InvalidDataException()
                    index += shortZeros - 1
                ElseIf symbol = 18 Then
                    Dim longZeros As Integer = bits.ReadBits(7) + 11
                    If index + longZeros > count Then Throw New InvalidDataException()
                    index += longZeros - 1
                Else
                    Throw New InvalidDataException()
                End If
                index += 1
            Loop

            Return lengths
        End Function
    End Class

    ''' <summary>
    ''' Reads bits least significant first: each new byte is placed above the bits already buffered,
    ''' and values are taken from _bitOffset upward.
    ''' </summary>
    Private NotInheritable Class BitReader
        Private _bitBuffer As UInteger
        Private _bitOffset As Integer
        Private _bitCount As Integer
        Private _stream As Stream
        ''' <summary>
        ''' Despite its name, this counts bits consumed: ReadBits adds count and ReadBytes adds
        ''' eight per byte.
        ''' </summary>
        Friend BytePosition As Long

        Friend Sub New(ByVal inputStream As Stream)
            _stream = inputStream
        End Sub

        Friend Function ReadBits(count As Integer) As Integer
            BytePosition += count

            ' With 5 unused bits buffered, ReadBits(7) needs 2 more bits, so one byte is loaded
            ' and _bitCount grows by 8.
            Dim needed As Integer = count - (_bitCount - _bitOffset)
            Do While needed > 0
                Dim nextByte As Integer = _stream.ReadByte()
                If nextByte < 0 Then Throw New EndOfStreamException()
                _bitBuffer = _bitBuffer Or (CUInt(nextByte) << _bitCount)
                _bitCount += 8
                needed -= 8
            Loop

            Dim value As Integer = CInt((_bitBuffer >> _bitOffset) And ((1UI << count) - 1UI))
            _bitOffset += count

            ' When every buffered bit is used, the buffer is cleared, so a following byte-aligned
            ' read starts empty.
            If _bitCount = _bitOffset Then
                _bitOffset = 0
                _bitCount = 0
                _bitBuffer = 0UI
                Return value
            End If

            ' Drops the consumed bits so the 32-bit buffer has room for the next loads.
            If _bitOffset >= 8 Then
                _bitBuffer >>= _bitOffset
                _bitCount -= _bitOffset
                _bitOffset = 0
            End If

            Return value
        End Function

        ''' <summary>
        ''' Discards whatever buffered bits remain and counts them as consumed.
        ''' </summary>
        Friend Sub AlignToByte()
            If _bitCount <> _bitOffset Then
                BytePosition += _bitCount - _bitOffset
            End If
            _bitOffset = 0
            _bitCount = 0
            _bitBuffer = 0UI
        End Sub

        Friend Sub ReadBytes(buffer As Byte(), offset As Integer, count As Integer)
            Do While count > 0
                Dim bytesRead As Integer = _stream.Read(buffer, offset, count)
                If bytesRead <= 0 Then Throw New EndOfStreamException()
                BytePosition += bytesRead << 3
                offset += bytesRead
                count -= bytesRead
            Loop
        End Sub
    End Class

    ''' <summary>
    ''' Circular buffer of past output: _position is the next write slot, and _totalWritten counts
    ''' every byte ever written.
    ''' </summary>
    Private NotInheritable Class SlidingWindow
        Private _buffer As Byte()
        Private _position As Integer
        Friend _windowSize As Integer
        Friend _totalWritten As Long

        Friend Sub New(size As Integer)
            _windowSize = size
            _buffer = New Byte(size - 1) {}
        End Sub

        Friend Sub WriteByte(value As Byte)
            _buffer(_position) = value
            _position += 1
            If _position >= _windowSize Then
                _position = 0
            End If
            _totalWritten += 1
        End Sub

        Friend Sub WriteBlock(data As Byte(), offset As Integer, count As Integer)
            _totalWritten += count

            If count >= _windowSize Then
                ' Only the most recent bytes fit in the window
                Array.Copy(data, offset + count - _windowSize, _buffer, 0, _windowSize)
                _position = 0
                Return
            End If

            ' A write that wraps: with size 10, position 8 and count 5, it puts 2 bytes at 8 to 9
            ' and 3 bytes at 0 to 2, leaving position 3.
            If _position + count > _windowSize Then
                Dim firstPart As Integer = _windowSize - _position
                Dim secondPart As Integer = _position + count - _windowSize
                Array.Copy(data, offset, _buffer, _position, firstPart)
                Array.Copy(data, offset + firstPart, _buffer, 0, secondPart)
                _position = secondPart
                Return
            End If

            Array.Copy(data, offset, _buffer, _position, count)
            _position += count
            If _position = _windowSize Then
                _position = 0
            End If
        End Sub

        ''' <summary>
        ''' Returns length bytes that start distance bytes before _position and wraps at the end of
        ''' the buffer. With size 10, position 2, distance 5 and length 4, it reads indexes 7 to 9
        ''' and then 0. Callers keep length at or below distance.
        ''' </summary>
        Friend Function ReadLast(distance As Integer, length As Integer) As Byte()
            Dim result As Byte() = New Byte(length - 1) {}

            If _position < distance Then
                Dim tail As Integer = distance - _position
                If tail < length Then
                    Array.Copy(_buffer, _windowSize - tail, result, 0, tail)
                    Array.Copy(_buffer, 0, result, tail, length - tail)
                Else
                    Array.Copy(_buffer, _windowSize - tail, result, 0, length)
                End If
            Else
                Array.Copy(_buffer, _position - distance, result, 0, length)
            End If

            Return result
        End Function
    End Class
End Class
