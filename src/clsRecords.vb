''' <summary>
''' Keeps ranked lists of stat records as a grid. clsTeamRecord holds slots 0 to 31 of
''' clsTeamRecordInd, and each slot holds one entry per stat: names, value, team, year, opponent and
''' home flag. GetRecordIndex turns a stat name into the column used inside each slot. Ranking work
''' on one stat moves only that stat's column across the slots, leaving every other stat in the same
''' objects as it was. Slots 1 to 30 form the ranked list and slot 0 is scratch space that
''' CascadeRecords inserts from and OrderRecords swaps through. Those methods reach the array
''' directly, so each slot they touch must first have been created through the default Item
''' property.
''' </summary>
Public Class clsTeamRecord
    ' Stores most information related to teams/players
    Public TeamID As Short
    ''' <summary>
    ''' Slots 0 to 31. Slots 1 to 30 are the ranks moved by the methods below, 0 is the staging and
    ''' swap slot, and 31 is never touched by them.
    ''' </summary>
    Private record(31) As clsTeamRecordInd
    'Array of information for each team
    Default Public Property Item(ByVal iIndex As Short) As clsTeamRecordInd
        Get
            ' Creates the slot on first read, so indexing through Item never returns Nothing; an
            ' index outside 0 to 31 throws in both get and set.
            If record(iIndex) Is Nothing Then
                record(iIndex) = New clsTeamRecordInd
            End If
            Return record(iIndex) 'returns the information for "iIndex" team
        End Get
        Set(ByVal value As clsTeamRecordInd)
            ' Stores the object given, replacing the old one; storing Nothing means the next read
            ' creates a fresh empty slot.
            record(iIndex) = value
        End Set
    End Property
    ''' <summary>
    ''' Makes room at rank iSpot for the entry staged in slot 0, for stat sRecord only. Example with
    ''' iSpot = 28: slot 29 moves to 30, slot 28 moves to 29, then slot 0 is copied into 28, and
    ''' whatever was in slot 30 is lost. With iSpot of 30 or more the loop does nothing and only the
    ''' copy from slot 0 happens.
    ''' </summary>
    Public Sub CascadeRecords(ByVal sRecord As String, ByVal iSpot As Short)
        'Moves the records from iSpot and below, down 1 space
        Dim i As Short
        ' Runs from the bottom upward so each entry is copied out before the slot above overwrites
        ' it; going upward instead would copy one entry down the whole list.
        For i = 29 To iSpot Step -1
            record(i + 1).SetRecordFirstName(sRecord, record(i).GetRecordFirstName(sRecord))
            record(i + 1).SetRecordLastName(sRecord, record(i).GetRecordLastName(sRecord))
            record(i + 1).SetRecordHome(sRecord, record(i).GetRecordHome(sRecord))
            record(i + 1).SetRecordOpp(sRecord, record(i).GetRecordOpp(sRecord))
            record(i + 1).SetRecordTeam(sRecord, record(i).GetRecordTeam(sRecord))
            record(i + 1).SetRecordValue(sRecord, record(i).GetRecordValue(sRecord))
            record(i + 1).SetRecordYear(sRecord, record(i).GetRecordYear(sRecord))
        Next i
        ' Slot 0 keeps its own copy, so the staged entry also stays there until something
        ' overwrites it.
        record(iSpot).SetRecordFirstName(sRecord, record(0).GetRecordFirstName(sRecord))
        record(iSpot).SetRecordLastName(sRecord, record(0).GetRecordLastName(sRecord))
        record(iSpot).SetRecordHome(sRecord, record(0).GetRecordHome(sRecord))
        record(iSpot).SetRecordOpp(sRecord, record(0).GetRecordOpp(sRecord))
        record(iSpot).SetRecordTeam(sRecord, record(0).GetRecordTeam(sRecord))
        record(iSpot).SetRecordValue(sRecord, record(0).GetRecordValue(sRecord))
        record(iSpot).SetRecordYear(sRecord, record(0).GetRecordYear(sRecord))
    End Sub
    ''' <summary>
    ''' Deletes rank iSpot for stat sRecord by pulling each lower rank up one. Example with iSpot =
    ''' 28: slot 29 goes into 28 and slot 30 into 29. Slot 30 itself is left as it was, so the same
    ''' entry then sits in both 29 and 30 until the caller overwrites it.
    ''' </summary>
    Public Sub ReorderRecords(ByVal sRecord As String, ByVal iSpot As Short)
        'Moves everything up 1 slot after the one passed
        Dim i As Short
        ' Ascending order is needed here, because each slot is filled from the one below it before
        ' that one is itself overwritten.
        For i = iSpot To 29
            record(i).SetRecordFirstName(sRecord, record(i + 1).GetRecordFirstName(sRecord))
            record(i).SetRecordLastName(sRecord, record(i + 1).GetRecordLastName(sRecord))
            record(i).SetRecordHome(sRecord, record(i + 1).GetRecordHome(sRecord))
            record(i).SetRecordOpp(sRecord, record(i + 1).GetRecordOpp(sRecord))
            record(i).SetRecordTeam(sRecord, record(i + 1).GetRecordTeam(sRecord))
            record(i).SetRecordValue(sRecord, record(i + 1).GetRecordValue(sRecord))
            record(i).SetRecordYear(sRecord, record(i + 1).GetRecordYear(sRecord))
        Next i
    End Sub
    ''' <summary>
    ''' Sorts slots 1 to 30 of one stat column by value, largest first, with a bubble sort. Thirty
    ''' passes of 29 neighbour comparisons are enough to settle 30 slots. Equal values are never
    ''' swapped, so ties keep their current order. Slot 0 is the swap buffer, so anything staged
    ''' there for this stat is overwritten.
    ''' </summary>
    Public Sub OrderRecords(ByVal sRecord As String)
        'Places records for particular stat in descending order
        Dim j As Short, i As Short
        For j = 1 To 30
            For i = 1 To 29
                ' Example: value 5 in slot 1 and value 9 in slot 2 are swapped, so a large value
                ' rises one slot per pass toward slot 1.
                If record(i).GetRecordValue(sRecord) < record(i + 1).GetRecordValue(sRecord) Then
                    ' Three-step swap through slot 0: slot i is copied to 0, then slot i+1 to i,
                    ' then slot 0 to i+1.
                    record(0).SetRecordFirstName(sRecord, record(i).GetRecordFirstName(sRecord))
                    record(0).SetRecordLastName(sRecord, record(i).GetRecordLastName(sRecord))
                    record(0).SetRecordHome(sRecord, record(i).GetRecordHome(sRecord))
                    record(0).SetRecordOpp(sRecord, record(i).GetRecordOpp(sRecord))
                    record(0).SetRecordTeam(sRecord, record(i).GetRecordTeam(sRecord))
                    record(0).SetRecordValue(sRecord, record(i).GetRecordValue(sRecord))
                    record(0).SetRecordYear(sRecord, record(i).GetRecordYear(sRecord))
                    record(i).SetRecordFirstName(sRecord, record(i + 1).GetRecordFirstName(sRecord))
                    record(i).SetRecordLastName(sRecord, record(i + 1).GetRecordLastName(sRecord))
                    record(i).SetRecordHome(sRecord, record(i + 1).GetRecordHome(sRecord))
                    record(i).SetRecordOpp(sRecord, record(i + 1).GetRecordOpp(sRecord))
                    record(i).SetRecordTeam(sRecord, record(i + 1).GetRecordTeam(sRecord))
                    record(i).SetRecordValue(sRecord, record(i + 1).GetRecordValue(sRecord))
                    record(i).SetRecordYear(sRecord, record(i + 1).GetRecordYear(sRecord))
                    record(i + 1).SetRecordFirstName(sRecord, record(0).GetRecordFirstName(sRecord))
                    record(i + 1).SetRecordLastName(sRecord, record(0).GetRecordLastName(sRecord))
                    record(i + 1).SetRecordHome(sRecord, record(0).GetRecordHome(sRecord))
                    record(i + 1).SetRecordOpp(sRecord, record(0).GetRecordOpp(sRecord))
                    record(i + 1).SetRecordTeam(sRecord, record(0).GetRecordTeam(sRecord))
                    record(i + 1).SetRecordValue(sRecord, record(0).GetRecordValue(sRecord))
                    record(i + 1).SetRecordYear(sRecord, record(0).GetRecordYear(sRecord))
                End If
            Next i
        Next j
    End Sub
End Class
''' <summary>
''' Holds one rank's entry for every stat. The arrays run 0 to 17 and are parallel, so index k of
''' each array together describes a single record.
''' </summary>
Public Class clsTeamRecordInd
    '-------------------------------------------------
    '  Stores most information related to players
    '-------------------------------------------------
    Public ID As Integer
    ''' <summary>
    ''' Indices 1 to 17 match the stat names in GetRecordIndex; index 0 is where any unrecognised
    ''' stat name lands.
    ''' </summary>
    Private FName(17) As String
    Private LName(17) As String
    Private iValue(17) As Double
    Private Team(17) As Short
    Private dYear(17) As Short
    Private OPP(17) As Short
    Private iHome(17) As Short
    ''' <summary>
    ''' The Binary methods address the arrays by raw index with no name lookup, so i must be 0 to 17
    ''' or the access throws.
    ''' </summary>
    Public Sub BinarySetHome(ByVal i As Short, ByVal iRHome As Short)
        'Stores 1 = home, 0 = road
        iHome(i) = iRHome
    End Sub
    Public Function BinaryGetHome(ByVal i As Short) As Short
        Return iHome(i)
    End Function
    Public Sub BinarySetOpp(ByVal i As Short, ByVal iROpp As Short)
        OPP(i) = iROpp
    End Sub
    Public Function BinaryGetOpp(ByVal i As Short) As Short
        Return OPP(i)
    End Function
    Public Sub BinarySetYear(ByVal i As Short, ByVal iRYear As Short)
        dYear(i) = iRYear
    End Sub
    Public Function BinaryGetYear(ByVal i As Short) As Short
        Return dYear(i)
    End Function
    Public Sub BinarySetTeam(ByVal i As Short, ByVal iRTeam As Short)
        Team(i) = iRTeam
    End Sub
    Public Function BinaryGetTeam(ByVal i As Short) As Short
        Return Team(i)
    End Function
    Public Sub BinarySetValue(ByVal i As Short, ByVal dRValue As Double)
        iValue(i) = dRValue
    End Sub
    Public Function BinaryGetValue(ByVal i As Short) As Double
        Return iValue(i)
    End Function
    Public Sub BinarySetFName(ByVal i As Short, ByVal sFName As String)
        FName(i) = sFName
    End Sub
    Public Function BinaryGetFName(ByVal i As Short) As String
        Return FName(i)
    End Function
    Public Sub BinarySetLName(ByVal i As Short, ByVal sLName As String)
        LName(i) = sLName
    End Sub
    Public Function BinaryGetLName(ByVal i As Short) As String
        Return LName(i)
    End Function
    ''' <summary>
    ''' Each SetRecord and GetRecord method looks the stat name up through GetRecordIndex, then
    ''' reads or writes that one column.
    ''' </summary>
    Public Sub SetRecordHome(ByVal sRecord As String, ByVal iRHome As Short)
        iHome(GetRecordIndex(sRecord)) = iRHome
    End Sub
    Public Function GetRecordHome(ByVal sRecord As String) As Short
        Return iHome(GetRecordIndex(sRecord))
    End Function
    Public Sub SetRecordOpp(ByVal sRecord As String, ByVal iROpp As Short)
        OPP(GetRecordIndex(sRecord)) = iROpp
    End Sub
    Public Function GetRecordOpp(ByVal sRecord As String) As Short
        Return OPP(GetRecordIndex(sRecord))
    End Function
    Public Sub SetRecordTeam(ByVal sRecord As String, ByVal iRTeam As Short)
        Team(GetRecordIndex(sRecord)) = iRTeam
    End Sub
    Public Function GetRecordTeam(ByVal sRecord As String) As Short
        Return Team(GetRecordIndex(sRecord))
    End Function
    Public Sub SetRecordYear(ByVal sRecord As String, ByVal iRYear As Short)
        dYear(GetRecordIndex(sRecord)) = iRYear
    End Sub
    Public Function GetRecordYear(ByVal sRecord As String) As Short
        Return dYear(GetRecordIndex(sRecord))
    End Function
    Public Sub SetRecordValue(ByVal sRecord As String, ByVal dRValue As Double)
        iValue(GetRecordIndex(sRecord)) = dRValue
    End Sub
    Public Function GetRecordValue(ByVal sRecord As String) As Double
        Return iValue(GetRecordIndex(sRecord))
    End Function
    Public Sub SetRecordFirstName(ByVal sRecord As String, ByVal sFirstName As String)
        FName(GetRecordIndex(sRecord)) = sFirstName
    End Sub
    Public Function GetRecordFirstName(ByVal sRecord As String) As String
        Return FName(GetRecordIndex(sRecord))
    End Function
    Public Sub SetRecordLastName(ByVal sRecord As String, ByVal sLastName As String)
        LName(GetRecordIndex(sRecord)) = sLastName
    End Sub
    Public Function GetRecordLastName(ByVal sRecord As String) As String
        Return LName(GetRecordIndex(sRecord))
    End Function
    Public Function GetRecordFullName(ByVal sRecord As String) As String
        ' Each part is trimmed before joining with one space. A part never set adds only empty
        ' text, so a record with no names yields a single space.
        Return Trim(FName(GetRecordIndex(sRecord))) & " " & Trim(LName(GetRecordIndex(sRecord)))
    End Function
    ''' <summary>
    ''' Maps a stat name to its column, 1 to 17. A name not in the list leaves iIndex at its default
    ''' of 0, so reads and writes for it share slot 0 instead of failing.
    ''' </summary>
    Public Function GetRecordIndex(ByVal sRecord As String) As Short
        Dim iIndex As Short
        Select Case sRecord
            Case Is = "FGM"
                iIndex = 1
            Case Is = "FGA"
                iIndex = 2
            Case Is = "FTM"
                iIndex = 3
            Case Is = "FTA"
                iIndex = 4
            Case Is = "3PM"
                iIndex = 5
            Case Is = "3PA"
                iIndex = 6
            Case Is = "FG%"
                iIndex = 7
            Case Is = "FT%"
                iIndex = 8
            Case Is = "3P%"
                iIndex = 9
            Case Is = "Points"
                iIndex = 10
            Case Is = "Assists"
                iIndex = 11
            Case Is = "Rebounds"
                iIndex = 12
            Case Is = "Steals"
                iIndex = 13
            Case Is = "Blocks"
                iIndex = 14
            Case Is = "DoubleDoubles"
                iIndex = 15
            Case Is = "TripleDoubles"
                iIndex = 16
            Case Is = "Games"
                iIndex = 17
        End Select
        Return iIndex
    End Function
End Class
