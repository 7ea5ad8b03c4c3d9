Imports System.Math

Public Class cArraySorting
    Private Const ZERO As Integer = 0
    ''' <summary>
    ''' Values for nOrder; the sorts that take nOrder expect one of these two.
    ''' </summary>
    Private Const ASCENDING_ORDER As Integer = 0
    Private Const DESCENDING_ORDER As Integer = 1

    ' mIterations: a counter to keep track of the number of iterations for each sort type.
    Private mIterations As Object

    Public Sub Bubblesort(ByRef InArr() As Double, nOrder As Integer)
        Dim i As Object
        Dim j As Object
        Dim Temp As Object

        ' Each inner pass carries the smallest (or largest) remaining value down to index i, so
        ' indexes 0 to i are final afterwards. In ascending order, {3, 1, 2} becomes {1, 3, 2} and
        ' then {1, 2, 3}.
        For i = ZERO To UBound(InArr) - 1
            For j = UBound(InArr) To i + 1 Step -1
                If nOrder = ASCENDING_ORDER Then
                    If InArr(j) < InArr(j - 1) Then
                        Temp = InArr(j)
                        InArr(j) = InArr(j - 1)
                        InArr(j - 1) = Temp
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    If InArr(j) >= InArr(j - 1) Then
                        Temp = InArr(j)
                        InArr(j) = InArr(j - 1)
                        InArr(j - 1) = Temp
                    End If
                End If
                ' mIterations is never reset in this class, so each call adds to the count left by
                ' earlier calls. For {3, 1, 2} a call adds 3 inner and 2 outer steps.
                mIterations += 1
            Next j
            mIterations += 1
        Next i
    End Sub

    ''' <summary>
    ''' Sorts the rows of a two-column table by column 1, carrying column 2 with each row. Column 0
    ''' is neither read nor moved. UBound gives the last row index.
    ''' </summary>
    Public Sub BubbleSort2(ByRef InArr(,) As Double, nOrder As Integer)
        Dim i As Object
        Dim j As Integer
        Dim Temp, Temp2 As Object

        For i = ZERO To UBound(InArr) - 1
            For j = UBound(InArr) To i + 1 Step -1
                If nOrder = ASCENDING_ORDER Then
                    If InArr(j, 1) < InArr(j - 1, 1) Then
                        Temp = InArr(j, 1)
                        Temp2 = InArr(j, 2)
                        InArr(j, 1) = InArr(j - 1, 1)
                        InArr(j, 2) = InArr(j - 1, 2)
                        InArr(j - 1, 1) = Temp
                        InArr(j - 1, 2) = Temp2
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    ' >= also swaps rows with equal keys, so in descending order their column 2
                    ' values can change order.
                    If InArr(j, 1) >= InArr(j - 1, 1) Then
                        Temp = InArr(j, 1)
                        Temp2 = InArr(j, 2)
                        InArr(j, 1) = InArr(j - 1, 1)
                        InArr(j, 2) = InArr(j - 1, 2)
                        InArr(j - 1, 1) = Temp
                        InArr(j - 1, 2) = Temp2
                    End If
                End If
                mIterations += 1
            Next j
            mIterations += 1
        Next i
    End Sub

    Public Sub Bucket(InArr() As Double, nOrder As Integer)
        Dim i As Object
        Dim j As Object
        Dim Temp As Object

        ' Holds the current value in Temp and shifts earlier elements up one slot until its place
        ' is found, then writes it once into the gap. Starting at LBound + 1 leaves an empty or
        ' one-element array unchanged.
        i = LBound(InArr) + 1
        Do While i <= UBound(InArr)
            Temp = InArr(i)
            j = i
            Do While j > LBound(InArr)
                If nOrder = ASCENDING_ORDER Then
                    If Temp < InArr(j - 1) Then
                        InArr(j) = InArr(j - 1)
                        j = j - 1
                    Else
                        Exit Do
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    ' >= shifts past equal values too, so in descending order a later equal value
                    ' ends up first.
                    If Temp >= InArr(j - 1) Then
                        InArr(j) = InArr(j - 1)
                        j = j - 1
                    Else
                        Exit Do
                    End If
                End If
                mIterations += 1
            Loop
            InArr(j) = Temp
            i = i + 1
            mIterations += 1
        Loop
    End Sub

    Public Sub Insertion(InArr() As Double, nOrder As Integer)
        Dim i As Object
        Dim j As Object
        Dim Temp As Object

        ' Gives the same result as Bucket, but moves the value by adjacent swaps instead of
        ' shifting.
        i = LBound(InArr) + 1
        Do While (i <= UBound(InArr))
            j = i
            Do While (j > LBound(InArr))
                If nOrder = ASCENDING_ORDER Then
                    If InArr(j) < InArr(j - 1) Then
                        Temp = InArr(j)
                        InArr(j) = InArr(j - 1)
                        InArr(j - 1) = Temp
                        j = j - 1
                    Else
                        Exit Do
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    If InArr(j) >= InArr(j - 1) Then
                        Temp = InArr(j)
                        InArr(j) = InArr(j - 1)
                        InArr(j - 1) = Temp
                        j = j - 1
                    Else
                        Exit Do
                    End If
                End If
                mIterations += 1
            Loop
            i = i + 1
            mIterations += 1
        Loop
    End Sub

    Public Sub Selection(InArr() As Double, nOrder As Integer)
        Dim i As Object
        Dim j As Object
        Dim Temp As Object
        Dim LoMinHi As Object

        i = 0
        Do While i < UBound(InArr)
            ' Scans from the top down to i for the extreme value and swaps it into slot i. The
            ' last index needs no pass because it holds the remaining value once all the others
            ' are placed. Empty and one-element arrays do nothing.
            LoMinHi = UBound(InArr)
            For j = (LoMinHi - 1) To i Step -1
                If nOrder = ASCENDING_ORDER Then
                    If InArr(j) < InArr(LoMinHi) Then
                        LoMinHi = j
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    If InArr(j) >= InArr(LoMinHi) Then
                        LoMinHi = j
                    End If
                End If
                mIterations += 1
            Next j
            Temp = InArr(LoMinHi)
            InArr(LoMinHi) = InArr(i)
            InArr(i) = Temp
            i += 1
            mIterations += 1
        Loop
    End Sub

    Public Sub ShellSort(InArr() As Double, nOrder As Integer)
        Dim i As Object
        Dim j As Object
        Dim Temp As Object
        Dim intFactor As Object
        Dim intSize As Object

        intSize = UBound(InArr) - LBound(InArr) + 1
        intFactor = 1
        Do While intFactor <= intSize
            intFactor = 2 * intFactor
        Loop

        ' Gaps have the form 2^k - 1, so (gap - 1) / 2 below is always whole and the Double
        ' produced by / stays an exact index. For 10 items the factor doubles to 16, giving gaps
        ' 7, 3 and 1, and the last pass is a plain insertion pass. An empty array gives -0.5 and a
        ' single element gives 0, so no pass runs.
        intFactor = intFactor / 2 - 1

        Do While intFactor > 0
            i = LBound(InArr) + intFactor
            Do While i <= UBound(InArr)
                j = i
                Do While j >= LBound(InArr) + intFactor
                    If nOrder = ASCENDING_ORDER Then
                        If InArr(j) < InArr(j - intFactor) Then
                            Temp = InArr(j)
                            InArr(j) = InArr(j - intFactor)
                            InArr(j - intFactor) = Temp
                            j = j - intFactor
                            mIterations += 1
                        Else
                            Exit Do
                        End If
                    ElseIf nOrder = DESCENDING_ORDER Then
                        If InArr(j) >= InArr(j - intFactor) Then
                            Temp = InArr(j)
                            InArr(j) = InArr(j - intFactor)
                            InArr(j - intFactor) = Temp
                            j = j - intFactor
                            mIterations += 1
                        Else
                            Exit Do
                        End If
                    End If
                Loop
                i = i + 1
                mIterations += 1
            Loop
            ' Gap 7 becomes 3, 3 becomes 1, and 1 becomes 0, which ends the outer loop.
            intFactor = (intFactor - 1) / 2
            mIterations += 1
        Loop
    End Sub

    ''' <summary>
    ''' lastEl is the index of the last element to sort, not a count. With the default of 1, only
    ''' LBound(arr) to 1 are sorted; pass UBound(arr) to sort the whole array.
    ''' </summary>
    Public Sub ShellSortVB2TheMax(arr() As Double, Optional lastEl As Long = 1, Optional descending As Boolean = False)
        'Implementation of the Shellsort Algorithm.
        'a parameter in Shell's original algorithm, the serie of ever decreasing increment values, with which the elements in positions an increment apart are compared and sorted.
        '! ! You have to write only up to the last element in the array to be sorted by specifying the index of that element as the argument.

        Dim intervalSize As Long, startIndex As Long, ptr As Long, lngBegin As Long, lngNumObj As Long
        Dim elementToBeInserted As Object

        'Usually you use starting index of 0, but that can be changed if you like
        lngBegin = LBound(arr)
        'Number of items
        lngNumObj = lastEl - lngBegin + 1

        'Compute the starting interval vauel:
        intervalSize = 1& 'We want minimum 1 element between
        Do While intervalSize <= lngNumObj
            ' Gaps follow 1, 4, 13, 40 and so on (3h + 1). For lastEl = 9 on a zero-based array
            ' this loop stops at 13, and the passes then use 4 and 1.
            intervalSize = intervalSize * 3& + 1&
        Loop

        'Then loop until the interval is less than 1:
        Do
            intervalSize = intervalSize \ 3&
            'Now start with the first item beyond the current comparison interval
            'and work to the last, working back and inserting if necessary:
            For startIndex = intervalSize + lngBegin To lastEl
                elementToBeInserted = arr(startIndex)
                ptr = startIndex
                'Work backwards until we hit the beginning of the array
                'or the item's data is less than that in the current position
                Do While (arr(ptr - intervalSize) > elementToBeInserted) Xor descending
                    arr(ptr) = arr(ptr - intervalSize)
                    ptr = ptr - intervalSize
                    If ptr - intervalSize < lngBegin Then Exit Do
                Loop
                arr(ptr) = elementToBeInserted
            Next
        Loop Until intervalSize = 1&
    End Sub

    ''' <summary>
    ''' Sorts vArray ascending from inLow to inHi inclusive through late-bound indexing. Call it
    ''' with LBound and UBound to sort the whole array.
    ''' </summary>
    Public Sub QuickSortVariants(vArray As Object, inLow As Long, inHi As Long)
        Dim pivot As Object
        Dim tmpSwap As Object
        Dim tmpLow As Long
        Dim tmpHi As Long

        tmpLow = inLow
        tmpHi = inHi

        ' Integer division picks the middle slot; for 0..9 the pivot comes from index 4.
        ' Comparisons use this value, not the slot it came from.
        pivot = vArray((inLow + inHi) \ 2&)

        While (tmpLow <= tmpHi)

            ' The index limits keep both scans inside the segment. Values equal to the pivot stop
            ' both scans and are swapped, which keeps the splits even when values repeat.
            While (vArray(tmpLow) < pivot And tmpLow < inHi)
                tmpLow = tmpLow + 1
            End While

            While (pivot < vArray(tmpHi) And tmpHi > inLow)
                tmpHi = tmpHi - 1
            End While

            ' Both indexes step past the swapped pair. Once they cross, inLow..tmpHi holds values
            ' no greater than the pivot and tmpLow..inHi values no smaller.
            If (tmpLow <= tmpHi) Then
                ' Swap values
                tmpSwap = vArray(tmpLow)
                vArray(tmpLow) = vArray(tmpHi)
                vArray(tmpHi) = tmpSwap
                tmpLow = tmpLow + 1
                tmpHi = tmpHi - 1
            End If
        End While

        ' Segments of one element or fewer are not recursed into.
        If (inLow < tmpHi) Then QuickSortVariants(vArray, inLow, tmpHi)
        If (tmpLow < inHi) Then QuickSortVariants(vArray, tmpLow, inHi)
    End Sub

    Public Sub QuickSortVariantscomments(vArray As Object, inLow As Long, inHi As Long)
        'As before but with comments added.

        Dim pivot As Object
        ''Set to the value of an arbitarily chosen "pivot" value,
        ''   which in this case is the value in the middle of the
        ''   array. Data could be accidentally sorted, thus making it
        ''   a rare worse-case scenario

        Dim tmpSwap As Object
        ''A temporary variable used for switching (a,b) -> (b,a)

        Dim tmpLow As Long
        ''A temporary variable to hold the current lower array index
        ''   being used.  Needed to preserve inLow value to allow
        ''   comparing inLow and inHi to see if more sorting is needed
        ''   after the initial sorting is complete.

        Dim tmpHi As Long
        ''A temporary variable to hold the current upper array index
        ''   Needed to preserve inHi value to allow
        ''   comparing tmpHi and inLow to see if more sorting is needed
        ''   after the initial sorting is complete.

        tmpLow = inLow
        tmpHi = inHi

        ''Again, choose a pivot value in the middle of the array
        pivot = vArray((inLow + inHi) \ 2)

        While (tmpLow <= tmpHi)
            '' Divide the set into two, with one benig lower than the
            ''   chosen pivot value, and the other set being higher
            ''   than the chosen pivot value. Thus, after the initial
            ''   pass through the set, the pivot value will be when
            ''   the lower set ends and the higher set begins

            While (vArray(tmpLow) < pivot And tmpLow < inHi)
                '' Cycles from the lower part of the array, in ascending
                ''   order, to find the first value which is either:
                '' 1. Greater than or equal to the pivot value, or
                '' 2. The last value in the array
                tmpLow = tmpLow + 1
            End While

            While (pivot < vArray(tmpHi) And tmpHi > inLow)
                '' Cycles from the higher part of the array, in descending
                ''   order, to find the last arry which is less than the
                ''   pivot value.  If the value is equal to the pivot, the
                ''   cycle is exited as well
                '' Works like a mirror-image of the Lower value loop above
                tmpHi = tmpHi - 1
            End While

            If (tmpLow <= tmpHi) Then

                '' Now that the tmpLow value is at least as
                ''   high as the tmpHi value:
                '' 1. swap the two values, thus correcting a small part
                ''   of the sort order, and
                '' 2. return to the main while loop to repeat the process

                tmpSwap = vArray(tmpLow)
                vArray(tmpLow) = vArray(tmpHi)
                vArray(tmpHi) = tmpSwap
                tmpLow = tmpLow + 1
                tmpHi = tmpHi - 1
            End If
        End While

        ' Recursion continues in QuickSortVariants, so only the top-level partition runs in this
        ' routine.
        If (inLow < tmpHi) Then QuickSortVariants(vArray, inLow, tmpHi)
        '' If the beginning of the segment being checked was lower
        ''   than the lowest value of the upper segment, perform another
        ''   recursive pass through the remaining set.  Each pass helps
        ''   reduce the remaining unsorted data

        If (tmpLow < inHi) Then QuickSortVariants(vArray, tmpLow, inHi)
        ''   same as above

    End Sub
    ''Basic quicksort (multicol)! Multiple columns.
    ''Recursive, which means it calls itself again until it is finished. In other words, it's vewy vewy fast.
    ''Parameters:
    ''vArray = input array
    ''inLow = index of first item, usually 1 (or 0)
    ''inHi = index of the last item
    ''ColToUse = the column being sorted
    ''NumCols = the total number of columns
    Public Sub QuickSortVariantsMulti(vArray As Object, inLow As Long, inHi As Long, ColToUse As Integer, NumCols As Integer)

        ' Rows are moved whole: ColToUse is the key and columns 1 to NumCols are swapped together.
        ' Column 0 is never moved. The order is ascending only.
        Dim pivot As Object 'set to the value of an arbitarily chosen "pivot" value, which in this case is the value in the middle of the array. Data could be accidentally sorted, thus making it a rare worse-case scenario
        Dim tmpSwap As Object 'Temporary variable for switching (a,b) -> (b,a)
        Dim tmpLow As Long 'Temporary variable to hold current lower array index being used. Needed to preserve inLow value to allow comparing inLow and inHi to see if more sorting is needed after initial sorting is complete.
        Dim tmpHi As Long 'Temporary variable to hold current upper array index. Needed to preserve inHi value to allow comparing tmpHi and inLow to see if more sorting is needed after initial sorting is complete.
        Dim p As Integer 'Loop counter

        tmpLow = inLow
        tmpHi = inHi

        'Again, choose a pivot value in the middle of the array
        pivot = vArray((inLow + inHi) \ 2, ColToUse)

        While (tmpLow <= tmpHi)
            'Divide the set into two, with one benig lower than the chosen pivot value, and the other set being higher than the chosen pivot value.
            'Thus, after the initial pass through the set, the pivot value will be when the lower set ends and the higher set begins

            While (vArray(tmpLow, ColToUse) < pivot And tmpLow < inHi)
                'Cycles from the lower part of the array, in ascending order, to find the first value which is either:
                '1. Greater than or equal to the pivot value, or
                '2. The last value in the array
                tmpLow = tmpLow + 1
            End While

            While (pivot < vArray(tmpHi, ColToUse) And tmpHi > inLow)
                'Cycles from the highet part of the array, in descending order, to find the last arry which is less than the pivot value.
                'If the value is equal to the pivot, the cycle is exited as well
                'Works like a mirror-image of the Lower value loop above
                tmpHi = tmpHi - 1
            End While

            If (tmpLow <= tmpHi) Then
                'Now that the tmpLow value is at least as high as the tmpHi value, swap the two values, thus correcting a small part of the sort order, and return to the main while loop to repeat the process

                For p = 1 To NumCols
                    tmpSwap = vArray(tmpLow, p)
                    vArray(tmpLow, p) = vArray(tmpHi, p)
                    vArray(tmpHi, p) = tmpSwap
                Next p
                tmpLow = tmpLow + 1
                tmpHi = tmpHi - 1
            End If
        End While

        If (inLow < tmpHi) Then QuickSortVariantsMulti(vArray, inLow, tmpHi, ColToUse, NumCols)
        'If the beginning of the segment being checked was lower than the lowest value of the upper segment, perform another recursive pass through the remaining set.
        'Each pass helps reduce the remaining unsorted data

        If (tmpLow < inHi) Then QuickSortVariantsMulti(vArray, tmpLow, inHi, ColToUse, NumCols)
        'same as above
    End Sub


    'comb sort
    Public Sub CombSort(arr() As Double, Optional numEls As Integer = 1, Optional descending As Boolean = False)
        Dim gap As Long, i As Long, tmp As Object, swaps As Boolean
        Dim firstEl As Long

        ' firstEl is fixed at 0, so numEls is the index of the last element sorted, not a count.
        ' The default of 1 sorts only the first two elements.
        firstEl = 0&
        gap = numEls - firstEl + 1&
        Do While gap > 1& Or swaps
            If gap > 1& Then gap = 10& * gap \ 13&
            ' Gaps of 9 and 10 are replaced by 11. With numEls = 9 the gap starts at 10 and the
            ' passes use 7, 5, 3, 2 and 1. The gap then stays at 1 until a pass makes no swap.
            If gap = 9& Or gap = 10& Then gap = 11&

            swaps = False
            For i = firstEl To numEls - gap
                tmp = arr(i)
                ' Comparisons bind tighter than Xor, so descending inverts the test and one loop
                ' serves both orders.
                If (tmp > arr(i + gap) Xor descending) AndAlso tmp <> arr(i + gap) Then
                    arr(i) = arr(i + gap)
                    arr(i + gap) = tmp
                    swaps = True
                End If
            Next
        Loop
    End Sub


    ''Basic bubble sort (multicolumn!).
    '' Each item is bubbled to the bottom of the array. Slow, but easy to understand and program.
    '' Parameters:
    '' x = input array
    '' NumRows = number of rows of data (often x.length or uBound once less than array's upper limit
    '' SortDir = string used to determine if the sort is ascending or descending
    '' NumCols = the total number of columns in the array
    '' SortCol = what column is being sorted
    ''Name: x (the default name for the input array, similar to a[] used in Java and C)
    Public Sub MatrixSort(x(,) As Double, NumRows As Long, Optional SortDir As String = "ascend", Optional NumCols As Long = 1, Optional SortCol As Long = 1)
        ' Rows and columns run from 1 to NumRows and 1 to NumCols; row 0 and column 0 are never
        ' read or moved. Each row Incr is compared with every later row and whole rows are
        ' exchanged, so row Incr is final after its outer step. Any SortDir other than "ascend" or
        ' "descend" leaves x unchanged.
        Dim Incr, j, K As Long 'Loop counters
        Dim swap 'a temporary variable to have items traded in place

        Select Case SortDir
            Case "ascend"
                For Incr = 1 To NumRows - 1
                    For j = Incr + 1 To NumRows
                        If (x(Incr, SortCol) > x(j, SortCol)) Then
                            For K = 1 To NumCols
                                swap = x(Incr, K)
                                x(Incr, K) = x(j, K)
                                x(j, K) = swap
                            Next K
                        End If
                    Next j
                Next Incr
            Case "descend"
                For Incr = 1 To NumRows - 1
                    For j = Incr + 1 To NumRows
                        If (x(Incr, SortCol) < x(j, SortCol)) Then
                            For K = 1 To NumCols
                                swap = x(Incr, K)
                                x(Incr, K) = x(j, K)
                                x(j, K) = swap
                            Next K
                        End If
                    Next j
                Next Incr
        End Select 'case SortDir
    End Sub

End Class
