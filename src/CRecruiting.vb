Partial Public Class CRecruiting
  Private hns As DAO.Database
  Private hnt As DAO.Recordset
  Private BAAAA As String

  ''' <summary>
  ''' Construction opens no database; the DAO fields stay Nothing.
  ''' </summary>
  Public Sub New()
    MyBase.New()

  End Sub

End Class
