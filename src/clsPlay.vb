''' <summary>
''' Stores plays in a Collection keyed by the text of PlayID, with the same Item, Add, Count and
''' Delete behaviour as the injury list. Each play keeps a name and fixed-size per-stage tables for
''' locations, actions and targets, reached through index-based accessors.
''' </summary>
Public Class clsPlayList
    Private m_oList As New Collection

    Function Item(ByVal Index) As clsPlay
        On Error GoTo Handler
        Item = m_oList.Item(Index)
        Exit Function
Handler:
        Item = Nothing
    End Function

    Sub Add(ByVal oPlay As clsPlay)
        m_oList.Add(oPlay, CStr(oPlay.PlayID))
    End Sub

    Function Count() As Short
        Count = m_oList.Count
    End Function

    Sub Delete(ByVal Index)
        m_oList.Remove(Index)
    End Sub

End Class


Public Class clsPlay
    Public PlayID As Short
    Private m_sPlayName As String
    Public TotalStages As Short

    ''' <summary>
    ''' Bounds are inclusive, giving 6 by 11 location entries and 11 each for actions and targets;
    ''' an index outside them makes the accessors throw IndexOutOfRangeException.
    ''' </summary>
    Private m_iLocation(5, 10) As Short
    Private m_iAction(10) As Short
    Private m_iTarget(10) As Short


    Public Function GetPlayName() As String
        ' Spaces are trimmed on read, not on write, so the stored name keeps any padding it was
        ' given.
        GetPlayName = Trim(m_sPlayName)
    End Function

    Public Sub SetPlayName(ByVal sPlayName As String)
        m_sPlayName = sPlayName
    End Sub

    Public Function GetTarget(ByVal iIndex As Short) As Short

        GetTarget = m_iTarget(iIndex)
    End Function

    Public Sub SetTarget(ByVal iTarget As Short, ByVal iIndex As Short)

        m_iTarget(iIndex) = iTarget
    End Sub
    Public Function GetAction(ByVal iIndex As Short) As Short

        GetAction = m_iAction(iIndex)
    End Function

    Public Sub SetAction(ByVal iAction As Short, ByVal iIndex As Short)

        m_iAction(iIndex) = iAction
    End Sub

    Public Function GetLocation(ByVal iIndex As Short, ByVal iStage As Short) As Short

        GetLocation = m_iLocation(iIndex, iStage)
    End Function

    ''' <summary>
    ''' The value comes first, then index and stage in the same order GetLocation takes them.
    ''' </summary>
    Public Sub SetLocation(ByVal iPosition As Short, ByVal iIndex As Short, ByVal iStage As Short)

        m_iLocation(iIndex, iStage) = iPosition
    End Sub
End Class
