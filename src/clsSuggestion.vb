''' <summary>
''' Holds one suggestion's values as public fields with no logic, so callers read and write them
''' directly.
''' </summary>
Public Class clsSuggestion
    Public SuggestionID As Short
    Public TeamID As Short
    Public SuggestedBy As Short
    Public SuggestedTo As Short
    Public Player As Integer
    Public Length As Short
    Public TimeExpired As Short
    Public OldRating As Short
    Public OldRating2 As Short
End Class
