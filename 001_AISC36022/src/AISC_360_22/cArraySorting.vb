' Provides sorting routines that reorder arrays in place. Some sort one-dimensional Double arrays;
' others sort two-dimensional tables by one column and move whole rows together. Arrays are
' reference types, so even a ByVal parameter gives the routine the caller's elements, and the
' sorted order is visible to the caller. The one-dimensional sorts take an nOrder flag and add to
' the shared mIterations counter as they loop. Nothing here resets that counter, so it keeps
' growing across calls. The quicksorts call themselves on sub-ranges, while every other routine is
' a self-contained loop, so no call order is required.
Namespace AISC_360_22
Public Class cArraySorting
    '=========================================================================
    '' Constant declarations:
    '=========================================================================
    '' Sort order:
    Private Const ZERO = 0
    ''' <summary>
    ''' An nOrder of 0 means ascending and 1 means descending, matching the literals the sort
    ''' methods test. Any other nOrder value still runs every loop but never swaps.
    ''' </summary>
    Private Const ASCENDING_ORDER = 0
    Private Const DESCENDING_ORDER = 1
    '=========================================================================
    '' Variable declarations:
    '=========================================================================
    ' Sorting Iterations:
    Private mIterations


    '=========================================================================
    '' Code:
    '=========================================================================

    '==========================================================================
    '' Bubble Sort:
    '==========================================================================

    Public Sub Bubblesort(ByRef InArr() As Double, ByVal nOrder As Integer)

        ' These locals are untyped (Object), so indexing and arithmetic on them are late bound at
        ' run time.
        Dim iPtr1
        Dim iPtr2
        Dim tVar

        ' Each outer pass walks the inner pointer from the last index down to iPtr1 + 1, swapping
        ' out-of-order neighbours. This leaves the smallest (ascending) or largest (descending)
        ' remaining value at iPtr1. Example, ascending {3, 1, 2}: pass 0 swaps 1 and 3 giving {1,
        ' 3, 2}, and pass 1 swaps 3 and 2 giving {1, 2, 3}. A zero-based array is assumed.
        For iPtr1 = 0 To UBound(InArr) - 1

            For iPtr2 = UBound(InArr) To iPtr1 + 1 Step -1

                If nOrder = 0 Then

                    If (InArr(iPtr2) < InArr(iPtr2 - 1)) Then

                        tVar = InArr(iPtr2)
                        InArr(iPtr2) = InArr(iPtr2 - 1)
                        InArr(iPtr2 - 1) = tVar

                    End If

                ElseIf nOrder = 1 Then

                    ' The descending test is >=, so equal neighbours are also exchanged; the order
                    ' that results is the same, but more swaps are made.
                    If (InArr(iPtr2) >= InArr(iPtr2 - 1)) Then

                        tVar = InArr(iPtr2)
                        InArr(iPtr2) = InArr(iPtr2 - 1)
                        InArr(iPtr2 - 1) = tVar

                    End If

                End If

                ' Counts one step per inner comparison; the outer loop adds one more per pass.
                mIterations = mIterations + 1
            Next iPtr2

            mIterations = mIterations + 1
        Next iPtr1
    End Sub

    Public Sub BubbleSort2(ByRef InArr(,) As Double, ByVal nOrder As Integer)

        Dim iPtr1
        Dim iPtr2 As Integer
        Dim tVar
        Dim tVar2

        ' UBound without a dimension argument gives the upper bound of the first dimension. Rows
        ' are therefore ordered by column 1, and only columns 1 and 2 move with each swap.
        For iPtr1 = 0 To UBound(InArr) - 1

            For iPtr2 = UBound(InArr) To iPtr1 + 1 Step -1

                If nOrder = 0 Then

                    If (InArr(iPtr2, 1) < InArr(iPtr2 - 1, 1)) Then

                        tVar = InArr(iPtr2, 1)
                        tVar2 = InArr(iPtr2, 2)
                        InArr(iPtr2, 1) = InArr(iPtr2 - 1, 1)
                        InArr(iPtr2, 2) = InArr(iPtr2 - 1, 2)
                        InArr(iPtr2 - 1, 1) = tVar
                        InArr(iPtr2 - 1, 2) = tVar2
                    End If

                ElseIf nOrder = 1 Then

                    If (InArr(iPtr2, 1) >= InArr(iPtr2 - 1, 1)) Then

                        tVar = InArr(iPtr2, 1)
                        tVar2 = InArr(iPtr2, 2)
                        InArr(iPtr2, 1) = InArr(iPtr2 - 1, 1)
                        InArr(iPtr2, 2) = InArr(iPtr2 - 1, 2)
                        InArr(iPtr2 - 1, 1) = tVar
                        InArr(iPtr2 - 1, 2) = tVar2
                    End If

                End If

                mIterations = mIterations + 1
            Next iPtr2

            mIterations = mIterations + 1
        Next iPtr1
    End Sub

    '==========================================================================
    '' Bucket Sort:
    '==========================================================================

    Public Sub Bucket(ByVal InArr() As Double, ByVal nOrder As Integer)

        Dim iPtr1
        Dim iPtr2
        Dim tVal

        ' Works as an insertion sort by shifting. Each element from the second onward is held in
        ' tVal, and each predecessor that should follow it moves one slot right. tVal is then
        ' written into the slot left open.
        iPtr1 = LBound(InArr) + 1

        Do While (iPtr1 <= UBound(InArr))
            tVal = InArr(iPtr1)
            iPtr2 = iPtr1

            Do While (iPtr2 > LBound(InArr))

                If nOrder = 0 Then
                    If (tVal < InArr(iPtr2 - 1)) Then

                        InArr(iPtr2) = InArr(iPtr2 - 1)

                        iPtr2 = iPtr2 - 1

                    Else

                        Exit Do
                    End If
                ElseIf nOrder = 1 Then
                    If (tVal >= InArr(iPtr2 - 1)) Then
                        InArr(iPtr2) = InArr(iPtr2 - 1)
                        iPtr2 = iPtr2 - 1
                    Else

                        Exit Do
                    End If

                End If

                mIterations = mIterations + 1
            Loop
            ' tVal is Object, so CDbl turns it back into a Double before it is stored.
            InArr(iPtr2) = CDbl(tVal)
            iPtr1 = iPtr1 + 1

            mIterations = mIterations + 1
        Loop
    End Sub

    '==========================================================================
    '' Insertion Sort:
    '==========================================================================

    Public Sub Insertion(ByVal InArr() As Double, ByVal nOrder As Integer)

        Dim iPtr1
        Dim iPtr2 As Object
        Dim tVal

        iPtr1 = LBound(InArr) + 1
        Do While (iPtr1 <= UBound(InArr))

            ' Here the element moves left by repeated adjacent swaps rather than by shifting. It
            ' stops at the first neighbour already in order or at the lower bound.
            iPtr2 = iPtr1
            Do While (iPtr2 > LBound(InArr))

                If nOrder = 0 Then

                    If (InArr(iPtr2) < InArr(iPtr2 - 1)) Then

                        tVal = InArr(iPtr2)
                        InArr(iPtr2) = InArr(iPtr2 - 1)
                        InArr(iPtr2 - 1) = tVal
                        iPtr2 = iPtr2 - 1
                    Else

                        Exit Do
                    End If

                ElseIf nOrder = 1 Then

                    If (InArr(iPtr2) >= InArr(iPtr2 - 1)) Then

                        tVal = InArr(iPtr2)
                        InArr(iPtr2) = InArr(iPtr2 - 1)
                        InArr(iPtr2 - 1) = tVal
                        iPtr2 = iPtr2 - 1
                    Else

                        Exit Do
                    End If

                End If

                mIterations = mIterations + 1
            Loop
            iPtr1 = iPtr1 + 1

            mIterations = mIterations + 1
        Loop
    End Sub

    '==========================================================================
    '' Selection Sort:
    '==========================================================================

    Public Sub Selection(ByVal InArr() As Double, ByVal nOrder As Integer)

        Dim iPtr1
        Dim iPtr2 As Object
        Dim iPos As Object
        Dim tVal

        iPtr1 = 0

        ' Each pass scans from the last index down to iPtr1, keeping in iPos the index of the
        ' smallest (ascending) or largest (descending) value. That value is then swapped into
        ' iPtr1. Starting at 0 assumes a zero-based array.
        Do While (iPtr1 < UBound(InArr))

            iPos = UBound(InArr)
            For iPtr2 = UBound(InArr) - 1 To iPtr1 Step -1

                If nOrder = 0 Then
                    If InArr(iPtr2) < InArr(iPos) Then
                        iPos = iPtr2

                    End If
                ElseIf nOrder = 1 Then
                    If InArr(iPtr2) >= InArr(iPos) Then
                        iPos = iPtr2

                    End If

                End If

                mIterations = mIterations + 1
            Next
            tVal = InArr(iPos)
            InArr(iPos) = InArr(iPtr1)
            InArr(iPtr1) = tVal
            iPtr1 = iPtr1 + 1
            mIterations = mIterations + 1
        Loop
    End Sub

    '==========================================================================
    '' Shell Sort:
    '==========================================================================

    Public Sub ShellSort(ByVal InArr() As Double, ByVal nOrder As Integer)

        Dim iPtr1
        Dim iPtr2
        Dim iGap
        Dim iArrEl
        Dim tVal

        ' The starting gap is one less than half the smallest power of two above the element
        ' count. Example, 5 elements: iGap doubles 1, 2, 4, 8, stops at 8, and becomes 8 / 2 - 1 =
        ' 3. Passes then run with gaps 3 and 1.
        iArrEl = UBound(InArr) - LBound(InArr) + 1
        iGap = 1

        Do While (iGap <= iArrEl)
            iGap = 2 * iGap
        Loop

        iGap = iGap / 2 - 1

        Do While (iGap > 0)

            For iPtr1 = LBound(InArr) + iGap To UBound(InArr)

                iPtr2 = iPtr1
                ' Inside one gap, an element is swapped backward until it is in order or its
                ' partner index would fall below the lower bound.
                Do While (iPtr2 >= LBound(InArr) + iGap)

                    If nOrder = 0 Then
                        If (InArr(iPtr2) < InArr(iPtr2 - iGap)) Then
                            tVal = InArr(iPtr2)
                            InArr(iPtr2) = InArr(iPtr2 - iGap)
                            InArr(iPtr2 - iGap) = tVal
                            iPtr2 = iPtr2 - iGap
                            mIterations = mIterations + 1
                        Else
                            Exit Do
                        End If

                    ElseIf nOrder = 1 Then
                        If (InArr(iPtr2) >= InArr(iPtr2 - iGap)) Then
                            tVal = InArr(iPtr2)
                            InArr(iPtr2) = InArr(iPtr2 - iGap)
                            InArr(iPtr2 - iGap) = tVal
                            iPtr2 = iPtr2 - iGap
                            mIterations = mIterations + 1
                        Else
                            Exit Do
                        End If

                    End If
                Loop

                mIterations = mIterations + 1
            Next iPtr1
            ' Every gap has the form 2^k - 1, so (iGap - 1) / 2 stays whole. It becomes 0 after
            ' gap 1, which ends the loop. With a single element the first gap is already 0, so no
            ' pass runs.
            iGap = (iGap - 1) / 2

            mIterations = mIterations + 1
        Loop
    End Sub
    ''' <summary>
    ''' lastEl is the last index to sort, not a count; elements after it are left as they are.
    ''' </summary>
    Public Sub ShellSortVB2TheMax(ByVal arr() As Double, _
                          Optional ByVal lastEl As Long = 1, Optional ByVal descending As Boolean = False)
        Dim temp As Object
        Dim i As Long, j As Long
        Dim lb As Long
        Dim gap As Long, nEl As Long
        lb = LBound(arr)
        nEl = lastEl - lb + 1
        ' The gap starts at 0 and grows 1, 4, 13, 40 until it exceeds nEl; each outer pass divides
        ' it by 3 before sorting. Example, lb = 0 and lastEl = 9: nEl is 10, the gap climbs to 13,
        ' and passes run with gaps 4 and then 1. The final gap-1 pass is a plain insertion sort.
        Do
            gap = gap * 3 + 1
        Loop Until gap > nEl
        Do
            gap = gap \ 3

            For i = (gap + lb) To lastEl
                temp = arr(i)
                j = i
                ' Xor with descending inverts the test, so in descending order an element shifts
                ' left past values that are not greater than it.
                Do While (arr(j - gap) > temp) Xor descending
                    arr(j) = arr(j - gap)
                    j = j - gap
                    ' The While test does not check bounds, so this exit stops j - gap from going
                    ' below the lower bound on the next test.
                    If (j - gap) < lb Then Exit Do
                Loop
                arr(j) = temp
            Next i
        Loop Until gap = 1

    End Sub
    '=========================================================================
    '' QuickSortVariantsMulti:  Modified copy of QuicksortMulti with variant data type (Object)
    '                           for sorting.
    '=========================================================================
    '' Recursion-based (QuickSort):
    Public Sub QuickSortVariants(ByVal vArray As Object, ByVal inLow As Long, ByVal inHi As Long)

        ' vArray is late bound, so any indexable array whose elements support < can be sorted,
        ' with indexes from inLow to inHi inclusive.
        Dim pivot As Object ' pivot item
        Dim tmpSwap As Object ' temporary variable
        Dim inLo, inHigh As Long

        inLo = inLow
        inHigh = inHi

        ' The pivot is the value at the middle index, copied before partitioning so later swaps do
        ' not change it.
        pivot = vArray((inLow + inHi) \ 2)

        Do While inLo <= inHigh

            ' Each scan moves inward to the first element not strictly on its side of the pivot.
            ' The inLo < inHi and inHigh > inLow tests stop the scans at the ends of the range.
            While (vArray(inLo) < pivot And inLo < inHi)
                inLo = inLo + 1
            End While

            While (pivot < vArray(inHigh) And inHigh > inLow)
                inHigh = inHigh - 1
            End While

            ' Swapping, then stepping both pointers past the pair, keeps values left of inLo no
            ' greater than the pivot and values right of inHigh no smaller.
            If inLo <= inHigh Then
                tmpSwap = vArray(inLo)
                vArray(inLo) = vArray(inHigh)
                vArray(inHigh) = tmpSwap

                inLo = inLo + 1
                inHigh = inHigh - 1
            End If

        Loop

        ' After the loop inHigh is below inLo, so the ranges inLow..inHigh and inLo..inHi do not
        ' overlap. A range of one element is not recursed into.
        If inLow < inHigh Then QuickSortVariants(vArray, inLow, inHigh)
        If inLo < inHi Then QuickSortVariants(vArray, inLo, inHi)

    End Sub
    ''' <summary>
    ''' The partition step matches QuickSortVariants, and its recursive calls go to
    ''' QuickSortVariants, so only the top-level partition runs in this method.
    ''' </summary>
    Public Sub QuickSortVariantscomments(ByVal vArray As Object, ByVal inLow As Long, ByVal inHi As Long)

        Dim pivot As Object ' pivot item
        Dim tmpSwap As Object ' temporary variable
        Dim inLo, inHigh As Long

        inLo = inLow
        inHigh = inHi
        'Sorts in two parts, separating the array two, setting it at
        'a number called the pivot. Then, it will search through
        'the lower half to find a number greater than the pivot,
        'and then search through the upper half to find a number less
        'than the pivot. If it is successful,
        pivot = vArray((inLow + inHi) \ 2)
        Do While inLo <= inHigh

            While (vArray(inLo) < pivot And inLo < inHi)
                inLo = inLo + 1
            End While

            While (pivot < vArray(inHigh) And inHigh > inLow)
                inHigh = inHigh - 1
            End While

            If inLo <= inHigh Then
                tmpSwap = vArray(inLo)
                vArray(inLo) = vArray(inHigh)
                vArray(inHigh) = tmpSwap

                inLo = inLo + 1
                inHigh = inHigh - 1
            End If

        Loop

        If inLow < inHigh Then QuickSortVariants(vArray, inLow, inHigh)
        If inLo < inHi Then QuickSortVariants(vArray, inLo, inHi)

    End Sub
    Public Sub QuickSortVariantsMulti(ByVal vArray As Object, ByVal inLow As Long, ByVal inHi As Long, ColToUse As Integer, NumCols As Integer)
        Dim pivot As Object  ' pivot item
        Dim inLo, inHigh As Long
        Dim ColPos As Integer
        Dim tmpSwap As Object  ' temporary variable

        inLo = inLow
        inHigh = inHi
        ' Rows are ordered by the value in column ColToUse; the pivot is that column's value in
        ' the middle row.
        pivot = vArray((inLow + inHi) \ 2, ColToUse)

        Do While inLo <= inHigh

            While (vArray(inLo, ColToUse) < pivot And inLo < inHi)
                inLo = inLo + 1
            End While

            While (pivot < vArray(inHigh, ColToUse) And inHigh > inLow)
                inHigh = inHigh - 1
            End While

            If inLo <= inHigh Then
                ' Columns 1 through NumCols of both rows are exchanged, so each row's values stay
                ' together; any column outside that range does not move.
                For ColPos = 1 To NumCols
                    tmpSwap = vArray(inLo, ColPos)
                    vArray(inLo, ColPos) = vArray(inHigh, ColPos)
                    vArray(inHigh, ColPos) = tmpSwap
                Next
                inLo = inLo + 1
                inHigh = inHigh - 1
            End If

        Loop

        If inLow < inHigh Then QuickSortVariantsMulti(vArray, inLow, inHigh, ColToUse, NumCols)
        If inLo < inHi Then QuickSortVariantsMulti(vArray, inLo, inHi, ColToUse, NumCols)
    End Sub
    '=========================================================================
    '' Combsort (Magnitude sort):
    '=========================================================================
    '' Iterative Algorithm:
    Public Sub CombSort(ByVal arr() As Double, _
                 Optional ByVal numEls As Integer = 1, Optional ByVal descending As Boolean = False)

        Dim temp As Object
        Dim i As Long
        Dim gap As Long, nEl As Long
        Dim switches As Boolean

        ' numEls is used as the last index, so nEl starts as the element count and then serves as
        ' the comb gap.
        nEl = numEls - 0 + 1
        switches = False

        ' Each pass shrinks the gap by a factor of 1.3 through integer division, with 9 and 10
        ' replaced by 11. Once the gap is 1, passes repeat until one makes no swap. Example,
        ' numEls = 9: the gaps are 7, 5, 3, 2, then 1 until sorted.
        While (nEl > 1) Or (switches)

            If nEl > 1 Then nEl = (nEl * 10) \ 13
            If nEl = 9 Or nEl = 10 Then nEl = 11

            switches = False

            ' The upper limit keeps i + nEl at or below numEls; the start at 0 assumes a
            ' zero-based array.
            For i = 0 To numEls - nEl
                temp = arr(i)
                If (Not descending And temp > arr(i + nEl)) Or (descending And temp < arr(i + nEl)) Then
                    arr(i) = arr(i + nEl)
                    arr(i + nEl) = temp
                    switches = True
                End If
            Next i
        End While
    End Sub
    '=========================================================================
    '' Matrix sort:
    '=========================================================================
    ' Sort Matrix,  by the Contents of a Certain Column
    ' Pass this entire function, N rows X M columns, the desired sorting order,
    ' how many columns and which one to sort by
    Public Sub MatrixSort(ByVal x(,) As Double, ByVal NumRows As Long, Optional ByVal SortDir As String = "ascend", Optional ByVal NumCols As Long = 1, Optional ByVal SortCol As Long = 1)
        ' make temporary containers and  counters
        Dim temp
        Dim m As Long, n As Long, tn As Long

        ' Rows and columns are indexed from 1. Each row m is compared with every later row, and
        ' whole rows (columns 1 to NumCols) are exchanged when out of order. After pass m, row m
        ' holds the smallest (ascend) or largest (descend) remaining SortCol value. Any other
        ' SortDir matches no Case and leaves x unchanged.
        Select Case SortDir

            Case Is = "ascend"
                'sort going down

                For m = 1 To NumRows - 1
                    For n = m + 1 To NumRows
                        ' The comparison is strict, so rows with equal keys are not exchanged.
                        If x(m, SortCol) > x(n, SortCol) Then
                            For tn = 1 To NumCols
                                temp = x(m, tn)
                                x(m, tn) = x(n, tn)
                                ' temp is untyped, so CDbl turns it back into a Double for the
                                ' array.
                                x(n, tn) = CDbl(temp)
                            Next tn
                        End If
                    Next n
                Next m

            Case Is = "descend"
                ' Sort going up

                For m = 1 To NumRows - 1
                    For n = m + 1 To NumRows
                        If x(m, SortCol) < x(n, SortCol) Then
                            For tn = 1 To NumCols
                                temp = x(m, tn)
                                x(m, tn) = x(n, tn)
                                x(n, tn) = CDbl(temp)
                            Next tn
                        End If
                    Next n
                Next m
        End Select
    End Sub
End Class
End Namespace
