''' <summary>
''' Holds clsTransfer objects keyed by PlayerID text; Item returns Nothing for an unknown key or
''' position.
''' </summary>
Public Class clsTransferList
    Private Col As New Collection

    Public Function Item(ByVal Index As Object) As clsTransfer
        On Error GoTo InvalidIndex
        Item = Col(Index)
        Exit Function
InvalidIndex:
        Item = Nothing
        Exit Function
    End Function
    Public Sub Add(ByVal oTransfer As clsTransfer)
        ' A second transfer for the same PlayerID raises an error here.
        Col.Add(oTransfer, CStr(oTransfer.PlayerID))
    End Sub
    Public Function Count() As Integer
        Count = Col.Count
    End Function
    Public Sub Delete(ByVal Index As Object)
        Col.Remove(Index)
    End Sub
End Class
