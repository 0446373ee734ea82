''' <summary>
''' Entries go first into a pending buffer (m_sortedKeys/m_sortedValues, m_Count used). Sort merges
''' it into m_Keys/m_Values, which hold m_NumKeys entries in key order. Both start at index 1 and
''' duplicate keys are kept.
''' </summary>
Public Class clsSortedList
    Private m_sortedKeys() As String
    Private m_sortedValues() As Object
    Private m_NumKeys As Integer
    Private m_MaxKeys As Integer

    Private m_Keys() As String
    Private m_Values() As Object
    Private m_Count As Integer          ' number of used elements in the array
    Private m_MaxCount As Integer       ' dimensioned size of the array
    Public Sub Clear()
        Erase m_Values
        Erase m_Keys
        m_NumKeys = 0
        m_MaxKeys = 0
        Erase m_sortedValues
        Erase m_sortedKeys
        m_Count = 0
        m_MaxCount = 0
    End Sub

    ''' <summary>
    ''' Returns the matching index, else the index of the last key below key_value. It returns 0
    ''' when key_value sorts first or the list is empty, so callers must compare Key(result) to tell
    ''' a hit from a miss.
    ''' </summary>
    Public Function FindKey(ByVal key_value As String) As Integer
        Dim compare_value As Short
        Dim i As Integer
        Sort()

        Dim min As Integer
        Dim max As Integer
        min = 1
        ' The search relies on StrComp ordering keys the same way as the < and > used while
        ' sorting.
        max = m_NumKeys
        ' / is floating division that rounds to even on assignment: (1+2)/2 = 1.5 gives 2, (2+3)/2
        ' = 2.5 gives 2, always within min..max.
        While min <= max
            ' get the value at the midpoint
            i = (max + min) / 2

            ' compare
            compare_value = StrComp(key_value, m_Keys(i))

            If compare_value = 0 Then
                ' equal - we found the value
                FindKey = i
                Exit Function
            ElseIf compare_value < 0 Then
                ' the compare_value value is lower - it belongs somewhere in the current
                ' bottom half
                max = i - 1
            Else
                ' it belongs some where in the top half
                min = i + 1
            End If
        End While

        ' After a miss, i is the last probe, and a key below m_Keys(i) belongs just before it.
        If compare_value < 0 Then
            FindKey = i - 1
        Else
            FindKey = i
        End If

    End Function

    Public Function Item(ByVal i As Integer) As Object
        ' Every lookup merges pending entries first, so indices shift after any Add.
        Sort()

        ' Out of range gives the integer 0, not Nothing.
        If i < 1 Or i > m_NumKeys Then
            Return 0
        End If

        Return m_Values(i)
    End Function

    Public Function Key(ByVal i As Integer) As String
        Sort()

        If i < 1 Or i > m_NumKeys Then
            Return ""
        End If

        Return m_Keys(i)
    End Function
    ''' <summary>
    ''' Works only on the pending buffer, over min..max inclusive.
    ''' </summary>
    Public Sub SelectionSort(ByVal min As Integer, ByVal max As Integer)
        Dim lp1 As Integer
        Dim lp2 As Integer                 ' loop counters
        Dim smallest_value As String    ' smallest value found this loop
        Dim smallest_index As Integer   ' and its location in the list
        Dim temp As Object              ' temporary value for the swap

        For lp1 = min To max - 1
            ' Get the smallest value and location in the rest of the list

            smallest_value = m_sortedKeys(lp1)
            smallest_index = lp1
            For lp2 = lp1 + 1 To max
                If m_sortedKeys(lp2) < smallest_value Then
                    smallest_value = m_sortedKeys(lp2)
                    smallest_index = lp2
                End If
            Next

            ' The smallest value in the rest of the list is smaller than the value
            ' in the current location.  Exchange them
            If smallest_index <> lp1 Then
                m_sortedKeys(smallest_index) = m_sortedKeys(lp1)
                m_sortedKeys(lp1) = smallest_value

                temp = m_sortedValues(smallest_index)
                m_sortedValues(smallest_index) = m_sortedValues(lp1)
                m_sortedValues(lp1) = temp
            End If
        Next
    End Sub

    Public Function Count() As Integer
        ' Includes pending entries without sorting them.
        Count = m_NumKeys + m_Count
    End Function

    ''' <summary>
    ''' Both lists must already be ascending. Merging from the top into the enlarged m_Keys writes
    ''' each slot only after its old entry has been read.
    ''' </summary>
    Private Sub AddSorted()
        'purpose is to merge the sorted list, and the unsorted values
        Dim l1 As Integer
        Dim l2 As Integer
        Dim l3 As Integer ' list counters
        Dim sortedincrement As Integer
        Dim sortedvaluevalue As Integer


        '***** Merge the sorted and the unsorted lists


        sortedincrement = m_NumKeys + m_Count

        'resize the lists
        ReDim Preserve m_Keys(sortedincrement)
        ' Index 0 is unused, so the upper bound equals the total count.
        ReDim Preserve m_Values(sortedincrement)

        l3 = sortedincrement

        'Moving pointers - comparing the top values of both lists
        'starting from the top of each list
        l1 = m_NumKeys
        l2 = m_Count

        'loop through, comparing the top value of each list, start with the highest value
        Do While l1 > 0 And l2 > 0
            ' we are basically running our fingers down both lists together
            ' taking what ever is bigger as we go.

            'which is bigger, the sorted value or the unsorted
            If m_Keys(l1) > m_sortedKeys(l2) Then
                'sorted is bigger, add it into the live sorted list
                m_Keys(l3) = m_Keys(l1)
                m_Values(l3) = m_Values(l1)
                l1 = l1 - 1
            Else
                ' Equal keys land here, so a pending entry is placed after existing entries with
                ' the same key.
                m_Keys(l3) = m_sortedKeys(l2)
                m_Values(l3) = m_sortedValues(l2)
                l2 = l2 - 1
            End If
            l3 = l3 - 1
        Loop

        'Whatever is left in the 'unsorted' array, down to position One,
        'goes to the front of the sorted list
        For sortedvaluevalue = l2 To 1 Step -1
            ' Leftover existing entries need no copy, because once l2 reaches 0, l3 equals l1.
            m_Keys(l3) = m_sortedKeys(sortedvaluevalue)
            m_Values(l3) = m_sortedValues(sortedvaluevalue)
            l3 = l3 - 1
        Next

        m_NumKeys = sortedincrement

        ' The buffer is dropped, and the next Add regrows it from 100 slots.
        Erase m_sortedValues
        Erase m_sortedKeys
        m_Count = 0
        m_MaxCount = 0
    End Sub

    ''' <summary>
    ''' Ranges where max - min is 50 or less, including empty ones, go to SelectionSort.
    ''' </summary>
    Private Sub QuickSortRecursive(ByVal min As Integer, ByVal max As Integer)
        Dim small_end As Integer
        Dim big_end As Integer
        Dim pivot_index As Integer
        Dim pivot_value As String
        Dim temp As Object

        ' see if there's no work to do
        If max - min <= 50 Then
            ' The range is small. Use a selection sort.
            SelectionSort(min, max)
        Else
            ' Pick a random pivot value.
            pivot_index = Rnd() * (max - min + 1) + min

            ' Rounding can reach max + 1: with min=1, max=60 and Rnd=0.995 the value 60.7 rounds
            ' to 61.
            If pivot_index > max Then pivot_index = max
            ' The pivot is held aside, leaving a hole at min that the partition refills
            ' alternately from each end.
            temp = m_sortedValues(pivot_index)
            pivot_value = m_sortedKeys(pivot_index)

            ' Move the bottom value into the pivot's place.
            m_sortedValues(pivot_index) = m_sortedValues(min)
            m_sortedKeys(pivot_index) = m_sortedKeys(min)

            ' Partition.
            small_end = min
            big_end = max

            Do
                ' Look down from big_end for a value smaller than the pivot.
                Do While m_sortedKeys(big_end) >= pivot_value
                    big_end = big_end - 1
                    ' This Exit Do leaves only the inner loop.
                    If big_end <= small_end Then Exit Do
                Loop

                ' See if the big end met the little end.
                If big_end <= small_end Then
                    ' The pivot goes at the small_end.
                    m_sortedValues(small_end) = temp
                    m_sortedKeys(small_end) = pivot_value
                    Exit Do
                End If

                ' Move the small value and continue the partition.
                m_sortedValues(small_end) = m_sortedValues(big_end)
                m_sortedKeys(small_end) = m_sortedKeys(big_end)

                ' This loop is like the one above except
                ' it moves up from small_end instead of down from
                ' big_end.
                small_end = small_end + 1
                Do While m_sortedKeys(small_end) < pivot_value
                    small_end = small_end + 1
                    If small_end >= big_end Then Exit Do
                Loop

                If small_end >= big_end Then
                    ' The pivot goes at the big_end.
                    small_end = big_end
                    m_sortedValues(big_end) = temp
                    m_sortedKeys(big_end) = pivot_value
                    Exit Do
                End If

                ' Move the value.
                m_sortedValues(big_end) = m_sortedValues(small_end)
                m_sortedKeys(big_end) = m_sortedKeys(small_end)
            Loop

            ' Repartition the two subsections.
            QuickSortRecursive(min, small_end - 1)
            QuickSortRecursive(small_end + 1, max)
        End If
    End Sub
    Public Sub Add(ByVal value As Object, Optional ByVal key_value As Object = Nothing)
        Dim new_max_entries As Integer
        Dim key As String

        If IsNothing(key_value) Then
            key = ""
        Else
            key = CStr(key_value)
        End If
        ' Slot 0 is never filled.
        m_Count = m_Count + 1
        If m_Count > m_MaxCount Then
            'increase the array
            new_max_entries = m_MaxCount * 1.1
            ' Capacity grows 0, 100, 210, 441.
            If new_max_entries < 100 Then new_max_entries = 100
            m_MaxCount = m_MaxCount + new_max_entries
            ReDim Preserve m_sortedValues(m_MaxCount)
            ReDim Preserve m_sortedKeys(m_MaxCount)
        End If
        m_sortedValues(m_Count) = value
        m_sortedKeys(m_Count) = key
    End Sub
    Public Sub Sort()
        ' A single pending entry skips sorting but is still merged.
        If m_Count < 1 Then Exit Sub

        If m_Count > 1 Then
            QuickSortRecursive(1, m_Count)
        End If
        AddSorted()
    End Sub
End Class
