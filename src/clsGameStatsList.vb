Imports FlexBagLib
''' <summary>
''' Wraps a FlexBag of clsGameStat items keyed by player ID text. The bag is made in New, so the
''' other methods always find it set.
''' </summary>
Public Class clsGameStatsList
    Dim moFB As FlexBag
    Public Sub New()
        moFB = New FlexBag

    End Sub

    ''' <summary>
    ''' The key is always CStr(oGameStat.PlayerID), whatever the comment below says. PlayerID 1042
    ''' gives the key "1042". Two stats for one player produce the same key.
    ''' </summary>
    Public Sub Add(ByVal oGameStat As clsGameStat)
        '=========================================================
        ' Purpose: This routine will add an instance of the clsGameStats 
        '          class to this collection. Add will assign any string
        '          passed as the key.
        '
        ' Gotchas: If a non-string Key is passed, Add will also assign
        '          that value as its string key. For example, if you use a
        '          long integer as the key, this Add method will derive the
        '          string Key value from that long by converting it to
        '          a string. This is intended behavior.
        '
        '
        ' Inputs: oGameStat - instance of the clsGameStats class
        ' Returns: None
        ' Called By:
        ' Calls: None
        '=========================================================

        moFB.Add(oGameStat, CStr(oGameStat.PlayerID))

    End Sub
    ''' <summary>
    ''' CShort throws OverflowException once the bag holds more than 32,767 items.
    ''' </summary>
    Public Function Count() As Short
        '=========================================================
        ' Purpose: This routine will return the number of items
        '          in this collection object
        '
        ' Gotchas: None
        '
        ' Inputs: None
        ' Returns: Integer
        ' Called By:
        ' Calls: None
        '=========================================================

        Count = CShort(moFB.Count)

    End Function
    ''' <summary>
    ''' To remove by player, pass CStr(PlayerID) as a String, the same key that Add stored.
    ''' </summary>
    Public Sub Delete(ByVal Index As Object)
        '=========================================================
        ' Purpose: This method will remove this item from the
        '          collection. You can pass an integer (which
        '          will be treated as an index) or a string
        '          which will be treated as a Key. A FlexBag
        '          Key may not be a number. You can pass the
        '          Key back as either an integer or a string.
        '
        ' Gotchas: If you do use an integer as a Key, the logic
        '          in this method will treat the integer as an
        '          index, NOT a key. Therefore, it is recommended
        '          that you not use any number as a key in a
        '          FlexBag, since you could never get at the
        '          item using that Key.
        '
        ' Inputs:  Index as integer or string
        ' Returns: None
        ' Called By:
        ' Calls: Inherent Remove method of collection.
        '=========================================================

        '- Use inherent Remove method of FlexBag
        moFB.Remove(Index)

    End Sub

End Class
