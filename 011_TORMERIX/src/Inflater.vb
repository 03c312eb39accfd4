''' <summary>
''' Holds the DEFLATE tables and the Huffman code helpers that build and use them. The shared
''' constructor fills the fixed literal/length and distance code tables, then turns them into
''' decoding trees with BuildTrees, so that shared state exists before any member is used. For
''' dynamic codes, LimitLengths turns frequencies into bounded code lengths with package-merge,
''' BuildCodeTable assigns canonical codes to those lengths, and BuildTree splits the codes bit by
''' bit into HuffmanNode trees. FindLengthSymbol and FindDistanceSymbol map match lengths and
''' distances to a symbol plus extra bits. RunLengthEncode compresses a code-length list with repeat
''' codes 16–18, collecting output in a SymbolBuffer.
''' </summary>
Friend NotInheritable Class Inflater

    ''' <summary>
    ''' Indexed by symbol 0–287; each entry's Symbol field holds the code bits, not the symbol, and
    ''' Length holds the bit count.
    ''' </summary>
    Friend Shared FixedLiteralCodes() As HuffmanEntry  ' fixed huffman codes for literal/length values
    ''' <summary>
    ''' Indexed by distance symbol 0–31 with the same layout: Symbol is the code and Length is 5.
    ''' </summary>
    Friend Shared FixedDistanceCodes() As HuffmanEntry  ' fixed huffman codes for distance values

    ''' <summary>
    ''' The order in which a dynamic block header lists the lengths of the code-length alphabet, as
    ''' RFC 1951 defines it.
    ''' </summary>
    Friend Shared ReadOnly CodeLengthOrder() As Integer = {16, 17, 18, 0, 8, 7, 9, 6, 10, 5, 11, _
    4, 12, 3, 13, 2, 14, 1, 15}
    ''' <summary>
    ''' Entry k is the smallest match length for symbol 257+k, and LengthExtraBits(k) extra bits are
    ''' added to it; the last entry, 258 for symbol 285, takes no extra bits.
    ''' </summary>
    Friend Shared ReadOnly LengthBase() As Integer = {3, 4, 5, 6, 7, 8, 9, 10, 11, _
    13, 15, 17, 19, 23, 27, 31, 35, 43, 51, 59, 67, 83, 99, 115, 131, 163, 195, 227, _
    258}
    Friend Shared ReadOnly LengthExtraBits() As Integer = {0, 0, 0, 0, 0, 0, 0, 0, 1, 1, 1, 1, 2, _
    2, 2, 2, 3, 3, 3, 3, 4, 4, 4, 4, 5, 5, 5, 5, 0}
    ''' <summary>
    ''' Indexed by distance symbol; the base plus DistanceExtraBits of the same index gives the
    ''' range, e.g. symbol 4 covers 5–6 with 1 extra bit.
    ''' </summary>
    Friend Shared ReadOnly DistanceBase() As Integer = {1, 2, 3, 4, 5, 7, 9, 13, 17, 25, 33, 49, _
    65, 97, 129, 193, 257, 385, 513, 769, 1025, 1537, 2049, 3073, 4097, 6145, 8193, _
    12289, 16385, 24577}
    Friend Shared ReadOnly DistanceExtraBits() As Integer = {0, 0, 0, 0, 1, 1, 2, 2, 3, 3, 4, 4, 5, 5, _
    6, 6, 7, 7, 8, 8, 9, 9, 10, 10, 11, 11, 12, 12, 13, 13}

    ''' <summary>
    ''' Decoding trees for fixed-code blocks, built once at the end of the shared constructor.
    ''' </summary>
    Friend Shared FixedTrees As HuffmanTablePair

    ''' <summary>
    ''' Each range of fixed codes starts at a base code and counts up by one per symbol, which is
    ''' the canonical code for these lengths.
    ''' </summary>
    Shared Sub New()

        ReDim FixedLiteralCodes(287), FixedDistanceCodes(31)

        ' the codes and code lengths for the fixed huffman tree
        For i As Integer = 0 To 143
            ' Example: literal 0 gets &H30 and literal 143 gets &H30+143 = &HBF, both 8 bits long.
            FixedLiteralCodes(i).Symbol = &H30I + i
            FixedLiteralCodes(i).Length = 8
        Next i
        For i As Integer = 144 To 255
            ' Literal 144 gets &H190, binary 110010000, and later literals count up from it in 9
            ' bits.
            FixedLiteralCodes(i).Symbol = &H190I + i - 144
            FixedLiteralCodes(i).Length = 9
        Next i
        For i As Integer = 256 To 279
            ' Symbols 256–279 get the shortest codes, 0 to 23 in 7 bits.
            FixedLiteralCodes(i).Symbol = i - 256
            FixedLiteralCodes(i).Length = 7
        Next i
        For i As Integer = 280 To 287
            ' Codes &HC0–&HC7 follow &HBF, the last code of the first range.
            FixedLiteralCodes(i).Symbol = &HC0I + i - 280
            FixedLiteralCodes(i).Length = 8
        Next i

        ' fixed distance huffman tree for 32 distance codes (all with 5 bits)
        For i As Integer = 0 To 31
            FixedDistanceCodes(i).Symbol = i
            FixedDistanceCodes(i).Length = 5
        Next i

        ' Must come after both loops, because BuildTrees reads the filled tables.
        FixedTrees = BuildTrees(FixedLiteralCodes, FixedDistanceCodes)
    End Sub

    ''' <summary>
    ''' Sums values(i)*weights(i); weights must be at least as long as values, and an empty values
    ''' array gives 0. Example: {2,3} and {8,5} give 31.
    ''' </summary>
    Friend Shared Function DotProduct(ByVal values() As Integer, ByVal weights() As Integer) As Integer
        Dim total As Integer = 0
        For index As Integer = 0 To values.Length - 1
            total = total + values(index) * weights(index)
        Next index

        Return total

    End Function

    ''' <summary>
    ''' Multiplies each symbol's count by its fixed code length, leaving out extra bits. Example:
    ''' ten literal 65s (8 bits) plus one symbol 256 (7 bits) give 87. literalCounts may have at
    ''' most 288 entries and distanceCounts at most 32.
    ''' </summary>
    Friend Shared Function CountEncodedBits(ByVal literalCounts() As Integer, ByVal distanceCounts() As Integer) As Integer
        Dim total As Integer = 0
        Dim index As Integer
        For index = 0 To literalCounts.Length - 1
            total = total + literalCounts(index) * FixedLiteralCodes(index).Length
        Next index

        Dim distance As Integer
        For distance = 0 To distanceCounts.Length - 1
            total = total + distanceCounts(distance) * FixedDistanceCodes(distance).Length
        Next distance

        Return total
    End Function

    ''' <summary>
    ''' generate huffman codes from length array
    ''' </summary>
    ''' <param name="codeLengths">the bit length of each symbol</param>
    Friend Shared Function BuildCodeTable(ByVal codeLengths() As Integer) As HuffmanEntry()
        ' A length of 0 marks an unused symbol; it keeps code 0 and gets no tree node.
        Dim entries() As HuffmanEntry = New HuffmanEntry(codeLengths.Length - 1) {}
        Dim index As Integer
        For index = 0 To codeLengths.Length - 1
            entries(index).Length = codeLengths(index)
        Next index

        ' Writes each entry's canonical code into its Symbol field in place.
        AssignCanonicalCodes(entries)
        Return entries

    End Function

    ' build huffman code from bitcount array, base on RFC1951 algorithm
    Friend Shared Sub AssignCanonicalCodes(ByVal entries() As HuffmanEntry)
        ' Sizes the count arrays by the longest length, so entries must hold at least one element.
        Dim maxLength As Integer = entries(0).Length, code As Integer

        For index As Integer = 1 To entries.Length - 1
            If maxLength < entries(index).Length Then
                maxLength = entries(index).Length
            End If
        Next index

        Dim lengthCounts(maxLength) As Integer
        For index As Integer = 0 To entries.Length - 1
            lengthCounts(entries(index).Length) += 1
        Next index

        Dim nextCodes(maxLength) As Integer
        Dim bits As Integer
        Dim entryIndex As Integer
        Dim bitLength As Integer
        code = 0
        ' Zero-length entries were counted at index 0. Clearing that count keeps them from
        ' shifting the first codes, since the first pass of the loop adds lengthCounts(0).
        lengthCounts(0) = 0
        For bits = 1 To maxLength
            ' Example: lengths {2,1,3,3} give counts 1, 1, 2 for lengths 1–3, so the first codes
            ' are 0 for length 1, (0+1)<<1 = 2 for length 2 and (2+1)<<1 = 6 for length 3.
            code = (code + lengthCounts(bits - 1)) << 1
            nextCodes(bits) = code
        Next bits

        For entryIndex = 0 To entries.Length - 1
            bitLength = entries(entryIndex).Length
            If bitLength = 0 Then
                Continue For
            End If
            ' Codes of equal length are handed out in symbol order, so the example yields 2, 0, 6,
            ' 7 for entries 0–3.
            entries(entryIndex).Symbol = nextCodes(bitLength)
            nextCodes(bitLength) += 1
        Next entryIndex

    End Sub

    ''' <summary>
    ''' The entries must already hold codes, e.g. from AssignCanonicalCodes.
    ''' </summary>
    Friend Shared Function BuildTrees(ByVal literalCodes() As HuffmanEntry, ByVal distanceCodes() As HuffmanEntry) As HuffmanTablePair

        Dim pair As HuffmanTablePair = New HuffmanTablePair
        pair.Literals = BuildTree(literalCodes)
        pair.Distances = BuildTree(distanceCodes)
        Return pair
    End Function

    ''' <summary>
    ''' Keeps only entries with a positive length and records each original index as the symbol its
    ''' leaf will report; CUShort requires those indexes to fit a UShort.
    ''' </summary>
    Friend Shared Function BuildTree(ByVal entries() As HuffmanEntry) As HuffmanNode
        Dim count As Integer = 0
        Dim items(entries.Length - 1) As TreeEntry
        For index As Integer = 0 To entries.Length - 1
            Dim bitLength As Integer = entries(index).Length
            If bitLength <= 0 Then
                Continue For
            End If
            Dim item As TreeEntry = New TreeEntry()
            item.Code = entries(index)
            item.Index = CUShort(index)
            items(count) = item
            count += 1
        Next index
        Return BuildSubtree(items, count, 0, 0)

    End Function

    ''' <summary>
    ''' Every entry passed in shares its top depth code bits, which equal prefix. Each entry either
    ''' ends here as a leaf or goes to the zero or one side by its next bit.
    ''' </summary>
    Private Shared Function BuildSubtree(ByVal entries() As TreeEntry, ByVal count As Integer, ByVal prefix As Integer, ByVal depth As Integer) As HuffmanNode
        Dim zeros(count - 1) As TreeEntry
        Dim ones(count - 1) As TreeEntry
        Dim oneCount As Integer = 0
        Dim zeroCount As Integer = 0
        Dim entry As TreeEntry
        Dim node As HuffmanNode = New HuffmanNode()
        node.IsLeaf = False

        For index As Integer = 0 To count - 1
            entry = entries(index)
            If entry.Code.Length = depth AndAlso entry.Code.Symbol = prefix Then
                ' the entry ends at this node
                node.IsLeaf = True
                node.Symbol = entry.Index
            ElseIf ((entry.Code.Symbol >> (entry.Code.Length - depth - 1)) And 1) <> 0 Then
                ones(oneCount) = entry
                oneCount += 1
            Else
                zeros(zeroCount) = entry
                zeroCount += 1
            End If
        Next index

        ' In a prefix-free code no other entry continues past a complete code, so the split arrays
        ' are empty here.
        If node.IsLeaf Then
            Return node
        End If
        ' A child is made only when some code continues on that side; a child left as Nothing
        ' marks a bit path no code uses.
        If zeroCount > 0 Then
            node.ZeroChild = BuildSubtree(zeros, zeroCount, prefix << 1, depth + 1)
        End If
        If oneCount > 0 Then
            node.OneChild = BuildSubtree(ones, oneCount, (prefix << 1) Or 1, depth + 1)
        End If
        Return node
    End Function

    ''' <summary>
    ''' Symbol must be 257–285. Example: 265 gives base 11 with 1 extra bit, covering 11–12.
    ''' </summary>
    Friend Shared Sub GetLengthInfo(ByVal symbol As Integer, ByRef baseLength As Integer, ByRef extraBits As Integer)
        baseLength = LengthBase(symbol - 257)
        extraBits = LengthExtraBits(symbol - 257)
    End Sub

    Friend Shared Sub FindLengthSymbol(ByVal length As Integer, ByRef symbol As Integer, ByRef extraValue As Integer, ByRef extraBits As Integer)
        ' On a miss, BinarySearch returns the complement of the first larger element's index; Not
        ' and -1 then step to the largest base not above length. Example: 12 misses before 13 at
        ' index 9, so index 8 gives symbol 265, extra value 1 and 1 extra bit. An exact hit on 258
        ' gives 285 with none. Length must be at least 3.
        Dim index As Integer = Array.BinarySearch(LengthBase, length)
        If index < 0 Then
            index = (Not index) - 1
        End If
        symbol = index + 257
        extraValue = length - LengthBase(index)
        extraBits = LengthExtraBits(index)
    End Sub

    Friend Shared Sub FindDistanceSymbol(ByVal distance As Integer, ByRef symbol As Integer, ByRef extraValue As Integer, ByRef extraBits As Integer)
        ' Example: distance 100 lies between 97 (index 13) and 129, giving symbol 13, extra value
        ' 3 and 5 extra bits. Distance must be at least 1.
        Dim index As Integer = Array.BinarySearch(DistanceBase, distance)
        If index < 0 Then
            index = (Not index) - 1
        End If
        symbol = index
        extraValue = distance - DistanceBase(index)
        extraBits = DistanceExtraBits(index)
    End Sub

    Friend Shared Function LimitLengths(ByVal frequencies() As Integer, ByVal maxLength As Integer) As Integer()
        Return LengthLimiter.ComputeLimitedLengths(frequencies, maxLength)
    End Function

    ''' <summary>
    ''' 15 is the longest code length DEFLATE allows.
    ''' </summary>
    Friend Shared Function LimitLengthsToFifteen(ByVal frequencies() As Integer) As Integer()
        Return LengthLimiter.ComputeLimitedLengths(frequencies, 15)
    End Function

    ''' <summary>
    ''' 16 repeats the previous length 3–6 times, 17 gives 3–10 zeros, and 18 gives 11–138 zeros;
    ''' lengths 0–15 take no extra bits.
    ''' </summary>
    Friend Shared Function GetCodeLengthRepeatBits(ByVal symbol As Integer) As Integer
        Select Case symbol
            Case 16
                Return 2
            Case 17
                Return 3
            Case 18
                Return 7
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Each 16, 17 or 18 in the output is followed directly by its raw extra value, so a reader
    ''' must take the next item as bits sized by GetCodeLengthRepeatBits.
    ''' </summary>
    Friend Shared Function RunLengthEncode(ByVal lengths() As Integer, ByVal offset As Integer, ByVal count As Integer) As Integer()

        Dim symbols As SymbolBuffer = New SymbolBuffer()
        Dim position As Integer = 0
        While position < count

            If lengths(offset + position) = 0 Then
                ' a run of zero lengths:
                ' 17, 3 bits repeat count + 3
                ' 18, 7 bits repeat count + 11
                Dim run As Integer = 0
                ' Counts the zero at position and the zeros after it, stopping at the range end or
                ' at 138, the most a single 18 can hold.
                Do
                    run += 1
                    If position + run >= count OrElse run >= 138 Then
                        Exit Do
                    End If
                Loop While lengths(offset + position + run) = 0

                ' One or two zeros are emitted as plain 0s. Example: 5 zeros give 17,2 and 20
                ' zeros give 18,9.
                If run < 3 Then
                    If run >= 1 Then symbols.Add(0)
                    If run >= 2 Then symbols.Add(0)
                ElseIf run < 11 Then
                    symbols.Add(17)
                    symbols.Add(run - 3)
                Else
                    symbols.Add(18)
                    symbols.Add(run - 11)
                End If
                position += run
            Else
                ' a non-zero length, followed by up to 6 copies of it (code 16)
                Dim value As Integer = lengths(offset + position)
                ' The value is always emitted once, because 16 can only repeat an earlier length.
                position += 1
                symbols.Add(value)
                Dim repeat As Integer = 0
                While position + repeat < count AndAlso repeat < 6 AndAlso lengths(offset + position + repeat) = value
                    repeat += 1
                End While
                ' With fewer than 3 copies nothing is consumed, and later passes emit each copy.
                ' Example: five 8s give 8,16,1, while three 8s give 8,8,8.
                If repeat >= 3 Then
                    symbols.Add(16)
                    symbols.Add(repeat - 3)
                    position += repeat
                End If
            End If
        End While

        Return symbols.ToArray()

    End Function

    Private NotInheritable Class LengthLimiter

        ''' <summary>
        ''' Sorts frequencies ascending, with original indexes carried along, and drops zero
        ''' frequencies. It computes lengths for the rest and scatters them back, so unused symbols
        ''' keep 0. A lone used symbol gets length 1, since a code needs at least one bit.
        ''' </summary>
        Friend Shared Function ComputeLimitedLengths(ByVal frequencies() As Integer, ByVal maxLength As Integer) As Integer()
            Dim indexes() As Integer = New Integer(frequencies.Length - 1) {}
            Dim sorted() As Integer = New Integer(frequencies.Length - 1) {}
            Dim index As Integer
            For index = 0 To indexes.Length - 1
                indexes(index) = index
            Next index

            Array.Copy(frequencies, sorted, frequencies.Length)
            Array.Sort(Of Integer, Integer)(sorted, indexes)

            Dim firstUsed As Integer = 0
            While firstUsed < sorted.Length AndAlso sorted(firstUsed) = 0
                firstUsed += 1
            End While

            Dim used() As Integer = New Integer(sorted.Length - firstUsed - 1) {}
            Array.Copy(sorted, firstUsed, used, 0, used.Length)
            Dim lengths() As Integer
            If used.Length = 0 Then
                lengths = New Integer(-1) {}
            ElseIf used.Length = 1 Then
                lengths = New Integer() {1}
            Else
                lengths = PackageMerge(used, maxLength)
            End If

            Dim result() As Integer = New Integer(frequencies.Length - 1) {}
            For index = 0 To lengths.Length - 1
                ' index + firstUsed maps a position in used back to the sorted arrays, and indexes
                ' then gives the original symbol.
                result(indexes(index + firstUsed)) = lengths(index)
            Next index
            Return result
        End Function

        ''' <summary>
        ''' Weights arrive ascending. Each level merges the weights with pairwise packages of the
        ''' level below, and a symbol's length is the number of levels that select it. Example:
        ''' {1,1,2,4} with maxLength 3 gives {3,3,2,1}.
        ''' </summary>
        Private Shared Function PackageMerge(ByVal weights() As Integer, ByVal maxLength As Integer) As Integer()
            Dim itemCount As Integer = weights.Length
            Dim levels()() As Integer = New Integer(maxLength - 1)() {}
            levels(0) = weights
            ' Pairs adjacent items; integer division drops an odd last one.
            Dim packages() As Integer = New Integer(weights.Length \ 2 - 1) {}
            Dim index As Integer
            For index = 0 To packages.Length - 1
                packages(index) = weights(index * 2) + weights(index * 2 + 1)
            Next index

            For level As Integer = 1 To maxLength - 1
                Dim merged() As Integer = MergeSorted(packages, weights)
                levels(level) = merged
                packages = New Integer(merged.Length \ 2 - 1) {}
                For index = 0 To packages.Length - 1
                    packages(index) = merged(index * 2) + merged(index * 2 + 1)
                Next index
            Next level

            Dim lengths() As Integer = New Integer(itemCount - 1) {}
            ' The top level selects the first 2(n-1) items, the count a complete code over n
            ' symbols needs; take holds half that.
            Dim take As Integer = itemCount - 1
            For level As Integer = maxLength - 1 To 0 Step -1
                Dim current() As Integer = levels(level)
                Dim packagesTaken As Integer = 0
                Dim weightIndex As Integer = 0
                ' In the selected prefix, an item equal to the next weight is that symbol and
                ' gains one bit; any other item is a package. Each taken package needs its two
                ' source items one level down, hence take = packagesTaken.
                For position As Integer = 0 To take * 2 - 1
                    If weightIndex < weights.Length AndAlso weights(weightIndex) = current(position) Then
                        lengths(weightIndex) += 1
                        weightIndex += 1
                    Else
                        packagesTaken += 1
                    End If
                Next position
                take = packagesTaken
            Next level

            Return lengths
        End Function

        Private Shared Function MergeSorted(ByVal packages() As Integer, ByVal weights() As Integer) As Integer()
            Dim packageIndex As Integer = 0
            Dim weightIndex As Integer = 0
            Dim position As Integer = 0
            Dim merged() As Integer = New Integer(packages.Length + weights.Length - 1) {}

            While packageIndex < packages.Length AndAlso weightIndex < weights.Length
                ' Ties go to the weight, so a weight always comes before an equal package;
                ' PackageMerge's match by value depends on this.
                If packages(packageIndex) >= weights(weightIndex) Then
                    merged(position) = weights(weightIndex)
                    weightIndex += 1
                Else
                    merged(position) = packages(packageIndex)
                    packageIndex += 1
                End If
                position += 1
            End While

            While packageIndex < packages.Length
                merged(position) = packages(packageIndex)
                packageIndex += 1
                position += 1
            End While

            While weightIndex < weights.Length
                merged(position) = weights(weightIndex)
                weightIndex += 1
                position += 1
            End While

            Return merged
        End Function
    End Class

    ''' <summary>
    ''' Pairs a code with its symbol's original index, which survives the removal of zero-length
    ''' entries.
    ''' </summary>
    Private Structure TreeEntry
        Friend Code As HuffmanEntry
        Friend Index As UShort
    End Structure
End Class

''' <summary>
''' Growable integer list that starts with 16 slots and doubles when full; RunLengthEncode collects
''' its output here.
''' </summary>
Friend Class SymbolBuffer
    Private items() As Integer = New Integer(15) {}
    Private itemCount As Integer = 0

    Public ReadOnly Property Count() As Integer
        Get
            Return itemCount
        End Get
    End Property

    ''' <summary>
    ''' Reads the backing array directly, so index should be below Count.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As Integer
        Get
            Return items(index)
        End Get
    End Property

    ''' <summary>
    ''' Returns the slot used. Example: the 17th Add grows the array from 16 to 32 slots, then
    ''' stores at index 16.
    ''' </summary>
    Public Function Add(ByVal value As Integer) As Integer
        If itemCount = items.Length Then
            Dim grown() As Integer = New Integer(itemCount * 2 - 1) {}
            Array.Copy(items, 0, grown, 0, itemCount)
            items = grown
        End If
        items(itemCount) = value
        itemCount += 1
        Return itemCount - 1
    End Function

    ''' <summary>
    ''' Copies only the first Count items, so an empty buffer gives an empty array.
    ''' </summary>
    Public Function ToArray() As Integer()
        Dim result(itemCount - 1) As Integer
        Array.Copy(items, 0, result, 0, itemCount)
        Return result
    End Function
End Class

''' <summary>
''' A leaf carries the symbol index; an inner node follows ZeroChild on bit 0 and OneChild on bit 1.
''' </summary>
Friend NotInheritable Class HuffmanNode
    Friend IsLeaf As Boolean
    Friend Symbol As UShort
    Friend ZeroChild As HuffmanNode
    Friend OneChild As HuffmanNode
End Class

''' <summary>
''' Roots for one block's two alphabets; the fixed-code pair is Inflater.FixedTrees.
''' </summary>
Friend NotInheritable Class HuffmanTablePair
    ''' <summary>
    ''' literal/length tree
    ''' </summary>
    Friend Literals As HuffmanNode

    ''' <summary>
    ''' distance tree
    ''' </summary>
    Friend Distances As HuffmanNode
End Class
