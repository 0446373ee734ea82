' Declares DAO database, recordset and path fields; construction only calls the base constructor.
Partial Public Class CRecruiting
  Private RecruitDb As DAO.Database
  Private RecruitRs As DAO.Recordset
  Private CoachFilePath As String

  Public Sub New()
    MyBase.New()

  End Sub

End Class
