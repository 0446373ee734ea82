''' <summary>
''' Pairs an arbitrary value with display text. The value is fixed when the object is built, while
''' the description stays editable. ToString returns the description, so list controls show the text
''' rather than the value.
''' </summary>
Public Class ValueDescriptionPair
    Private mvarValue As Object
    Private mvarDescription As String

    Public ReadOnly Property Value() As Object
        Get
            Value = mvarValue
        End Get
    End Property

    Property Description() As String
        Get
            Description = mvarDescription
        End Get
        Set(ByVal Value As String)
            mvarDescription = Value
        End Set
    End Property

    Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
        mvarValue = NewValue
        mvarDescription = NewDescription
    End Sub

    Public Overrides Function ToString() As String
        Return mvarDescription
    End Function
End Class
