' Stand-in for the FlexBagLib COM keyed collection (FlexBag, FlexBagClass).
' Items keep the order they were added in. An index that is a number is a position (from 1);
' a string is a key.
Option Strict Off
Option Explicit On

Namespace Global.FlexBagLib

    ''' <summary>
    ''' Items live in a list with a parallel list of their keys (Nothing where none) and a
    ''' case-insensitive key dictionary, which Add and Remove keep in step. Position turns a key or
    ''' number into a list index and raises error 5 when out of range.
    ''' </summary>
    Public Class FlexBag
        Private ReadOnly colItems As New List(Of Object)
        Private ReadOnly colKeys As New List(Of String)
        Private ReadOnly dictKeys As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Public Sub Add(ByVal Item As Object, Optional ByVal Key As Object = Nothing)
            Dim sKey As String = Nothing
            If Key IsNot Nothing Then
                sKey = CStr(Key)
                If dictKeys.ContainsKey(sKey) Then Err.Raise(457, "FlexBag", "This key is already associated with an element of this collection.")
            End If
            colItems.Add(Item)
            colKeys.Add(sKey)
            If sKey IsNot Nothing Then dictKeys.Add(sKey, Item)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return colItems.Count
            End Get
        End Property

        Public Sub Remove(ByVal Index As Object)
            Dim i As Integer = Position(Index)
            If colKeys(i) IsNot Nothing Then dictKeys.Remove(colKeys(i))
            colItems.RemoveAt(i)
            colKeys.RemoveAt(i)
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                If TypeOf Index Is String AndAlso dictKeys.ContainsKey(CStr(Index)) Then Return dictKeys(CStr(Index))
                Return colItems(Position(Index))
            End Get
        End Property

        Private Function IndexOfKey(ByVal sKey As String) As Integer
            If Not dictKeys.ContainsKey(sKey) Then Return -1
            Return colKeys.FindIndex(Function(k) k IsNot Nothing AndAlso String.Equals(k, sKey, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Function Position(ByVal Index As Object) As Integer
            Dim i As Integer
            ' A COM index argument takes an object's default value, e.g. a DAO field's Value.
            If TypeOf Index Is DAO.Field Then Index = DirectCast(Index, DAO.Field).Value
            If TypeOf Index Is String Then
                i = IndexOfKey(CStr(Index))
            Else
                i = CInt(Index) - 1
            End If
            If i < 0 OrElse i >= colItems.Count Then Err.Raise(5, "FlexBag", "Invalid procedure call or argument")
            Return i
        End Function
    End Class

    Public Class FlexBagClass
        Inherits FlexBag
    End Class

End Namespace
