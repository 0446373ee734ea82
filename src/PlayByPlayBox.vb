''' <summary>
''' The game cast's play-by-play box (frmGameCast.txtPBP). The engine adds each play by setting
''' Text to the old text and the new lines; under Mono, setting the whole text of a long box
''' lays it all out again, so a play cost more the longer the half ran. A new text that only adds
''' to the end of the old one is appended instead.
''' </summary>
Public Class PlayByPlayBox
    Inherits TextBox

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            Dim current As String = MyBase.Text
            If value IsNot Nothing AndAlso current.Length > 0 AndAlso value.Length > current.Length AndAlso value.StartsWith(current, StringComparison.Ordinal) Then
                AppendText(value.Substring(current.Length))
            Else
                MyBase.Text = value
            End If
        End Set
    End Property
End Class
