Option Explicit On
Imports DAO.DBEngine
Imports FlexBagLib
Imports ESELLERATECONTROL365Lib
Partial Module modCreateRecruits

    Private hcd As String
    Private BAAAA As String
    Private CAAA1 As Integer
    Private hce As Double
    Private hcf As Short
    ''' <summary>
    ''' One shared instance, because Random objects created moments apart repeat sequences.
    ''' </summary>
    Private hcg As New Random()
End Module
