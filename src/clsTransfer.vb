''' <summary>
''' Holds a player ID, a source value and three index-addressed tables: eleven top-ten slots (0 to
''' 10), plus points spent and a scholarship-offer flag for each index from 0 to 352. Each Get/Set
''' pair reads or writes one slot, and the Set methods take the value first and the index second. No
''' bounds check is done, so an index outside these ranges raises an IndexOutOfRangeException.
''' </summary>
Public Class clsTransfer
    Public PlayerID As Short
    Public TransferFrom As Short
    Private miTopTen(0 To 10) As Short
    Private miPointsSpent(0 To 352) As Short
    Private mbScholarshipOffer(0 To 352) As Boolean

    Public Function GetTopTen(ByVal iIndex As Short) As Short
        GetTopTen = miTopTen(iIndex)
    End Function

    Public Sub SetTopTen(ByVal iTopTen As Short, ByVal iIndex As Short)
        miTopTen(iIndex) = iTopTen
    End Sub

    Public Function GetPointsSpent(ByVal iIndex As Short) As Short
        GetPointsSpent = miPointsSpent(iIndex)
    End Function

    Public Sub SetPointsSpent(ByVal iPointsSpent As Short, ByVal iIndex As Short)
        miPointsSpent(iIndex) = iPointsSpent
    End Sub

    Public Function GetScholarshipOffer(ByVal iIndex As Short) As Boolean
        GetScholarshipOffer = mbScholarshipOffer(iIndex)
    End Function

    Public Sub SetScholarshipOffer(ByVal bScholarshipOffer As Boolean, ByVal iIndex As Short)
        mbScholarshipOffer(iIndex) = bScholarshipOffer
    End Sub
End Class
