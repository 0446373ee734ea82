''' <summary>
''' Keeps injuries in a Visual Basic Collection keyed by the text of each InjuryID, beside the
''' injury record whose effect values are public Short fields. Add raises an error when that ID is
''' already present, while Item returns Nothing instead of raising.
''' </summary>
Public Class clsinjuryList
    Private m_oList As New Collection

    ''' <summary>
    ''' A numeric Index is a 1-based position and a String is a key, so Item(CStr(5)) finds injury 5
    ''' while Item(5) finds the fifth one added.
    ''' </summary>
    Function Item(ByVal Index) As clsInjury
        On Error GoTo Handler
        Item = m_oList.Item(Index)
        Exit Function
Handler:
        Item = Nothing
    End Function

    Sub Add(ByVal oInjury As clsInjury)
        m_oList.Add(oInjury, CStr(oInjury.InjuryID))
    End Sub

    Function Count() As Short
        Count = m_oList.Count
    End Function

    Sub Delete(ByVal Index)
        m_oList.Remove(Index)
    End Sub

End Class


Public Class clsInjury
    Public InjuryID As Short
    Private m_sInjuryName As String
    Public InjuryCode As Short
    Public MaxTime As Short
    Public EffScoring As Short
    Public EffHandling As Short
    Public EffPassing As Short
    Public EffRebounding As Short
    Public EffDefense As Short
    Public EffShooting As Short
    Public EffBlocking As Short
    Public EffStealing As Short
    Public EffEndurance As Short


    Public Function GetInjuryName() As String
        GetInjuryName = m_sInjuryName
    End Function

    Public Sub SetInjuryName(ByVal sInjuryName As String)
        m_sInjuryName = sInjuryName
    End Sub
End Class
