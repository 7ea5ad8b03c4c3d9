Namespace AISC_360_16_10
Public Class cArraySorting
    Private Const ZERO = 0
    Private Const ASCENDING_ORDER = 0
    Private Const DESCENDING_ORDER = 1
    ''' <summary>
    ''' Declared Object and starts as Nothing. Late-bound addition treats that as 0 on the first
    ''' increment.
    ''' </summary>
    Private mIterations As Object

    ''' <summary>
    ''' ByRef lets the caller see a reassigned array. The elements are sorted in place either way.
    ''' </summary>
    Public Sub Bubblesort(ByRef InArr() As Double, ByVal nOrder As Integer)
        ' bubble sorteren

        Dim i As Object
        Dim j As Object
        Dim SwapInt As Object
        j = ZERO
        ' Sorting starts at index 0 whatever the lower bound. Each inner pass carries the extreme
        ' value down to position j.
        Do While j < UBound(InArr)
            i = UBound(InArr)
            Do While i > j
                ' Any nOrder other than 0 or 1 makes no swaps and leaves the array unchanged.
                If nOrder = ASCENDING_ORDER Then
                    If InArr(i) < InArr(i - 1) Then
                        SwapInt = InArr(i)
                        InArr(i) = InArr(i - 1)
                        InArr(i - 1) = SwapInt
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    ' With >= in descending order, equal neighbours are swapped too, so their
                    ' original order is not kept.
                    If InArr(i) >= InArr(i - 1) Then
                        SwapInt = InArr(i)
                        InArr(i) = InArr(i - 1)
                        InArr(i - 1) = SwapInt
                    End If
                End If
                i = i - 1
                mIterations = mIterations + 1
            Loop
            j = j + 1
            mIterations = mIterations + 1
        Loop
    End Sub
    ''' <summary>
    ''' Rows 0 to UBound are ordered by column 1. Column 2 moves with its row, and any other columns
    ''' do not.
    ''' </summary>
    Public Sub BubbleSort2(ByRef InArr(,) As Double, ByVal nOrder As Integer)
        ' bubble sorteren

        Dim i As Integer
        Dim j As Object
        Dim SwapInt As Object
        Dim SwapInt2 As Object
        j = ZERO
        Do While j < UBound(InArr)
            i = UBound(InArr)
            Do While i > j
                If nOrder = ASCENDING_ORDER Then
                    If InArr(i, 1) < InArr(i - 1, 1) Then
                        SwapInt = InArr(i, 1)
                        SwapInt2 = InArr(i, 2)
                        InArr(i, 1) = InArr(i - 1, 1)
                        InArr(i, 2) = InArr(i - 1, 2)
                        InArr(i - 1, 1) = SwapInt
                        InArr(i - 1, 2) = SwapInt2
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    If InArr(i, 1) >= InArr(i - 1, 1) Then
                        SwapInt = InArr(i, 1)
                        SwapInt2 = InArr(i, 2)
                        InArr(i, 1) = InArr(i - 1, 1)
                        InArr(i, 2) = InArr(i - 1, 2)
                        InArr(i - 1, 1) = SwapInt
                        InArr(i - 1, 2) = SwapInt2

                    End If
                End If
                i = i - 1
                mIterations = mIterations + 1
            Loop
            j = j + 1
            mIterations = mIterations + 1
        Loop
    End Sub
    ''' <summary>
    ''' ByVal passes the array reference, so element changes still reach the caller. Only
    ''' reassigning InArr would not.
    ''' </summary>
    Public Sub Bucket(ByVal InArr() As Double, ByVal nOrder As Integer)
        ' bucket sorteren

        Dim j As Object
        Dim i As Object
        Dim Temp As Object
        ' Holds the element in Temp and shifts larger ones right by one, then drops Temp into the
        ' gap. This writes less than swapping each step.
        j = LBound(InArr) + 1
        Do While j <= UBound(InArr)
            Temp = InArr(j)
            i = j
            Do While i > LBound(InArr)
                If nOrder = ASCENDING_ORDER Then
                    If Temp < InArr(i - 1) Then
                        InArr(i) = InArr(i - 1)
                        i = i - 1
                    Else
                        Exit Do
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    If Temp >= InArr(i - 1) Then
                        InArr(i) = InArr(i - 1)
                        i = i - 1
                    Else
                        Exit Do
                    End If
                End If
                mIterations = mIterations + 1
            Loop
            InArr(i) = Temp
            j = j + 1
            mIterations = mIterations + 1
        Loop
    End Sub
    Public Sub Insertion(ByVal InArr() As Double, ByVal nOrder As Integer)
        ' insertion sorteren

        Dim j As Object
        Dim i As Object
        Dim SwapInt As Object
        j = LBound(InArr) + 1
        Do While j <= UBound(InArr)
            i = j
            Do While i > LBound(InArr)
                If nOrder = ASCENDING_ORDER Then
                    If InArr(i) < InArr(i - 1) Then
                        SwapInt = InArr(i)
                        InArr(i) = InArr(i - 1)
                        InArr(i - 1) = SwapInt
                        i = i - 1
                    Else
                        Exit Do
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    If InArr(i) >= InArr(i - 1) Then
                        SwapInt = InArr(i)
                        InArr(i) = InArr(i - 1)
                        InArr(i - 1) = SwapInt
                        i = i - 1
                    Else
                        Exit Do
                    End If
                End If
                mIterations = mIterations + 1
            Loop
            j = j + 1
            mIterations = mIterations + 1
        Loop
    End Sub
    Public Sub Selection(ByVal InArr() As Double, ByVal nOrder As Integer)
        ' selection sorteren

        Dim i As Object
        Dim j As Object
        Dim k As Object
        Dim Temp As Object
        j = ZERO
        Do While j < UBound(InArr)
            ' Scans from the last index down to j for the extreme value. Ties in descending order
            ' resolve to the lowest index.
            k = UBound(InArr)
            i = k - 1
            Do While i >= j
                If nOrder = ASCENDING_ORDER Then
                    If InArr(i) < InArr(k) Then
                        k = i
                    End If
                ElseIf nOrder = DESCENDING_ORDER Then
                    If InArr(i) >= InArr(k) Then
                        k = i
                    End If
                End If
                i = i - 1
                mIterations = mIterations + 1
            Loop
            ' A single swap per pass puts the chosen value at position j.
            Temp = InArr(k)
            InArr(k) = InArr(j)
            InArr(j) = Temp
            j = j + 1
            mIterations = mIterations - 1
        Loop
    End Sub
    Public Sub ShellSort(ByVal InArr() As Double, ByVal nOrder As Integer)
        ' shell sorteren

        Dim i As Object
        Dim j As Object
        Dim m As Object
        Dim n As Object
        Dim Temp As Object
        n = UBound(InArr) - LBound(InArr) + 1
        m = 1
        ' Finds the first power of two above the count. Every gap is then 2^k - 1: 10 elements
        ' give 7, 3, 1, then 0 ends the loop.
        Do While m <= n
            m = 2 * m
        Loop
        ' m is Object, so / divides in floating point. 2^k / 2 - 1 and (m - 1) / 2 still come out
        ' whole. An empty or one-element array gives m <= 0 and no pass.
        m = m / 2 - 1
        Do While m > 0
            j = LBound(InArr) + m
            Do While j <= UBound(InArr)
                i = j
                Do While i >= LBound(InArr) + m
                    If nOrder = ASCENDING_ORDER Then
                        If InArr(i) < InArr(i - m) Then
                            Temp = InArr(i)
                            InArr(i) = InArr(i - m)
                            InArr(i - m) = Temp
                            i = i - m
                            mIterations = mIterations + 1
                        Else
                            Exit Do
                        End If
                    ElseIf nOrder = DESCENDING_ORDER Then
                        If InArr(i) >= InArr(i - m) Then
                            Temp = InArr(i)
                            InArr(i) = InArr(i - m)
                            InArr(i - m) = Temp
                            i = i - m
                            mIterations = mIterations + 1
                        Else
                            Exit Do
                        End If
                    End If
                Loop
                j = j + 1
                mIterations = mIterations + 1
            Loop
            m = (m - 1) / 2
            mIterations = mIterations + 1
        Loop
    End Sub
    ''' <summary>
    ''' lastEl is the last index to sort, not a count. Gaps follow h = 3h + 1 until h exceeds the
    ''' element count; each pass divides by 3 before use, so 10 elements give gaps 4 then 1.
    ''' </summary>
    Public Sub ShellSortVB2TheMax(ByVal arr() As Double, Optional ByVal lastEl As Long = 1, Optional ByVal descending As Boolean = False)
        ' shell sorteren

        Dim i As Long
        Dim h As Long
        Dim Low As Long
        Dim High As Long
        Dim temp As Object
        Dim j As Long

        Low = LBound(arr)
        High = lastEl - Low + 1

        Do
            h = h * 3 + 1
        Loop Until h > High

        Do
            h = h \ 3
            For i = h + Low To lastEl
                temp = arr(i)

                j = i
                ' Comparison binds tighter than Xor, so descending flips the test and also shifts
                ' elements equal to temp.
                Do While arr(j - h) > temp Xor descending
                    arr(j) = arr(j - h)
                    j = j - h
                    ' Stops the shift before j - h drops below Low, so arr(j - h) is never read
                    ' outside the range.
                    If j - h < Low Then Exit Do
                Loop

                arr(j) = temp
            Next
        Loop Until h = 1
    End Sub

    ''' <summary>
    ''' vArray is late bound and must be a one-dimensional array. inLow and inHi are inclusive
    ''' indexes, and the sort works on the caller's array in place.
    ''' </summary>
    Public Sub QuickSortVariants(ByVal vArray As Object, ByVal inLow As Long, ByVal inHi As Long)
        Dim pivot As Object
        Dim tmpSwap As Object
        Dim tmpLow As Long
        Dim tmpHi As Long

        tmpLow = inLow
        tmpHi = inHi

        ' The pivot is a copy of the middle value. Swaps that later move that element do not
        ' change it.
        pivot = vArray((inLow + inHi) \ 2)

        Do While (tmpLow <= tmpHi)
            '' 1. Skip through list, top down, looking for an item that is out of order.
            '' 2. Skip through list, bottom up, looking for an item that is out of order.
            '' 3. If an item is out of order then swap so both are in the correct place.
            ''    If the top and bottom item are the same then you will end up comparing the same
            ''     item to itself and by requiring that the values be < (not <=) we avoid swapping it
            ''     with its self but they are equal so we end up with the desired result.
            ''    If the items are out of order we know that any item above or below won't be equal to
            ''     pivot since it would have been considered in order.
            '' 4. Move top item down and bottom item up.

            '' set tmpLow = first item that is out of order (top down)
            While (vArray(tmpLow) < pivot And tmpLow < inHi)
                tmpLow = tmpLow + 1
            End While

            '' set tmpHi = first item that is out of order (bottom up)
            While (pivot < vArray(tmpHi) And tmpHi > inLow)
                tmpHi = tmpHi - 1
            End While

            '' if tmpLow <= Hi then there is an item on the left that is out of order 
            ''  (with respect to the pivot value) and an item on the right that is out
            ''  of order, so swap them. If not then move to step 4.
            If tmpLow <= tmpHi Then
                '' swap zero-based array entries
                tmpSwap = vArray(tmpLow)
                vArray(tmpLow) = vArray(tmpHi)
                vArray(tmpHi) = tmpSwap

                '' move the item on the low side up one and the item on the high side down one
                tmpLow = tmpLow + 1
                tmpHi = tmpHi - 1
            End If
        Loop

        '' recurse to lower part of the array if it is large enough
        If inLow < tmpHi Then
            QuickSortVariants(vArray, inLow, tmpHi)
        End If

        '' recurse to greater part of the array if it is large enough
        If tmpLow < inHi Then
            QuickSortVariants(vArray, tmpLow, inHi)
        End If
    End Sub
    Public Sub QuickSortVariantscomments(ByVal vArray As Object, ByVal inLow As Long, ByVal inHi As Long)
        Dim pivot As Object
        Dim tmpSwap As Object
        Dim tmpLow As Long
        Dim tmpHi As Long

        tmpLow = inLow
        tmpHi = inHi

        pivot = vArray((inLow + inHi) \ 2)

        Do While (tmpLow <= tmpHi)
            '' 1. Skip through list, top down, looking for an item that is out of order.
            '' 2. Skip through list, bottom up, looking for an item that is out of order.
            '' 3. If an item is out of order then swap so both are in the correct place.
            ''    If the top and bottom item are the same then you will end up comparing the same
            ''     item to itself and by requiring that the values be < (not <=) we avoid swapping it
            ''     with its self but they are equal so we end up with the desired result.
            ''    If the items are out of order we know that any item above or below won't be equal to
            ''     pivot since it would have been considered in order.
            '' 4. Move top item down and bottom item up.

            '' set tmpLow = first item that is out of order (top down)
            While (vArray(tmpLow) < pivot And tmpLow < inHi)
                tmpLow = tmpLow + 1
            End While

            '' set tmpHi = first item that is out of order (bottom up)
            While (pivot < vArray(tmpHi) And tmpHi > inLow)
                tmpHi = tmpHi - 1
            End While

            '' if tmpLow <= Hi then there is an item on the left that is out of order 
            ''  (with respect to the pivot value) and an item on the right that is out
            ''  of order, so swap them. If not then move to step 4.
            If tmpLow <= tmpHi Then
                '' swap zero-based array entries
                tmpSwap = vArray(tmpLow)
                vArray(tmpLow) = vArray(tmpHi)
                vArray(tmpHi) = tmpSwap

                '' move the item on the low side up one and the item on the high side down one
                tmpLow = tmpLow + 1
                tmpHi = tmpHi - 1
            End If
        Loop

        '' recurse to lower part of the array if it is large enough
        If inLow < tmpHi Then
            ' Recursion goes into QuickSortVariants, so this routine only partitions the top level
            ' itself.
            QuickSortVariants(vArray, inLow, tmpHi)
        End If

        '' recurse to greater part of the array if it is large enough
        If tmpLow < inHi Then
            QuickSortVariants(vArray, tmpLow, inHi)
        End If
    End Sub

    ''' <summary>
    ''' Rows are ordered by column ColToUse. Whole rows are swapped over columns 1 to NumCols, so
    ''' column 0 never moves with its row.
    ''' </summary>
    Public Sub QuickSortVariantsMulti(ByVal vArray As Object, ByVal inLow As Long, ByVal inHi As Long, ByVal ColToUse As Integer, ByVal NumCols As Integer)
        Dim pivot As Object
        Dim tmpSwap As Object
        Dim tmpLow As Long
        Dim tmpHi As Long
        Dim j As Integer

        tmpLow = inLow
        tmpHi = inHi

        pivot = vArray((inLow + inHi) \ 2, ColToUse)

        Do While (tmpLow <= tmpHi)
            '' 1. Skip through list, top down, looking for an item that is out of order.
            '' 2. Skip through list, bottom up, looking for an item that is out of order.
            '' 3. If an item is out of order then swap so both are in the correct place.
            ''    If the top and bottom item are the same then you will end up comparing the same
            ''     item to itself and by requiring that the values be < (not <=) we avoid swapping it
            ''     with its self but they are equal so we end up with the desired result.
            ''    If the items are out of order we know that any item above or below won't be equal to
            ''     pivot since it would have been considered in order.
            '' 4. Move top item down and bottom item up.

            '' set tmpLow = first item that is out of order (top down)
            While (vArray(tmpLow, ColToUse) < pivot And tmpLow < inHi)
                tmpLow = tmpLow + 1
            End While

            '' set tmpHi = first item that is out of order (bottom up)
            While (pivot < vArray(tmpHi, ColToUse) And tmpHi > inLow)
                tmpHi = tmpHi - 1
            End While

            '' if tmpLow <= Hi then there is an item on the left that is out of order 
            ''  (with respect to the pivot value) and an item on the right that is out
            ''  of order, so swap them. If not then move to step 4.
            If tmpLow <= tmpHi Then

                '' swap zero-based array entries
                For j = 1 To NumCols
                    tmpSwap = vArray(tmpLow, j)
                    vArray(tmpLow, j) = vArray(tmpHi, j)
                    vArray(tmpHi, j) = tmpSwap
                Next j

                '' move the item on the low side up one and the item on the high side down one
                tmpLow = tmpLow + 1
                tmpHi = tmpHi - 1
            End If

        Loop

        '' recurse to lower part of the array if it is large enough
        If inLow < tmpHi Then
            QuickSortVariantsMulti(vArray, inLow, tmpHi, ColToUse, NumCols)
        End If

        '' recurse to greater part of the array if it is large enough
        If tmpLow < inHi Then
            QuickSortVariantsMulti(vArray, tmpLow, inHi, ColToUse, NumCols)
        End If
    End Sub
    ''' <summary>
    ''' numEls is the last index. lowBound is never assigned and stays 0, so the first gap is numEls
    ''' + 1, the element count.
    ''' </summary>
    Public Sub CombSort(ByVal arr() As Double, Optional ByVal numEls As Integer = 1, Optional ByVal descending As Boolean = False)
        '' sorts arr, either ascending or descending

        Dim lowBound As Long
        Dim gap As Long
        Dim temp As Object
        Dim isSwap As Boolean
        Dim i As Long

        '' first set the gap
        gap = numEls - lowBound + 1           '' gap = NumEls where lowBound=1   
        isSwap = False                        '' assume no swap

        While gap > 1 Or isSwap               '' continue until gap-1 pass with no swap

            '' per Wirth set gap down 20% each time but if 9 or 10, set to 11
            If gap > 1 Then gap = (10 * gap) \ 13

            If gap = 9 Or gap = 10 Then gap = 11

            isSwap = False

            For i = lowBound To numEls - gap
                temp = arr(i)
                ' Xor flips the test for descending. Equal neighbours are never swapped, so they
                ' do not set isSwap.
                If (temp > arr(i + gap) Xor descending) AndAlso temp <> arr(i + gap) Then
                    '' swap the two elements
                    arr(i) = arr(i + gap)
                    arr(i + gap) = temp
                    isSwap = True
                End If
            Next i

        End While

    End Sub
    ''' <summary>
    ''' Rows 1 to NumRows and columns 1 to NumCols, one-based. Row and column 0 are left alone.
    ''' </summary>
    Public Sub MatrixSort(x As Double(,), NumRows As Long, Optional SortDir As String = "ascend", Optional NumCols As Long = 1, Optional SortCol As Long = 1)

        Dim i As Long
        Dim j As Long
        Dim k As Long
        Dim SaveNum As Object


        ' Any SortDir other than "ascend" or "descend" leaves x unchanged.
        Select Case SortDir
            Case "ascend"

                For i = 1 To NumRows - 1
                    For j = i + 1 To NumRows
                        ' Each pair of rows is compared and the whole row is swapped when out of
                        ' order. Equal keys are not swapped.
                        If x(i, SortCol) > x(j, SortCol) Then
                            For k = 1 To NumCols
                                SaveNum = x(i, k)
                                x(i, k) = x(j, k)
                                x(j, k) = SaveNum
                            Next k
                        End If
                    Next j
                Next i

            Case "descend"

                For i = 1 To NumRows - 1
                    For j = i + 1 To NumRows
                        If x(i, SortCol) < x(j, SortCol) Then
                            For k = 1 To NumCols
                                SaveNum = x(i, k)
                                x(i, k) = x(j, k)
                                x(j, k) = SaveNum
                            Next k
                        End If
                    Next j
                Next i

        End Select


    End Sub
End Class
End Namespace
