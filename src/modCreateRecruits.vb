' Declares private state shared by all the code in this partial module.
Option Explicit On
Imports DAO.DBEngine
Imports FlexBagLib
Imports ESELLERATECONTROL365Lib
Partial Module modCreateRecruits

    Private RecruitStars As String
    Private RecruitType As String
    Private mSeasonValue As Integer
    Private positionStatScale As Double
    Private hcf As Short
    ''' <summary>
    ''' Created once, so every draw continues one sequence instead of reseeding per call.
    ''' </summary>
    Private RecruitRandom As New Random()
End Module
