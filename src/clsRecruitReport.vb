''' <summary>
''' The three arrays are parallel. Slot i ties a player ID to that player's rank and credits.
''' </summary>
Public Class clsRecruitReport
    'Contains the information for each possible recruitable player.  Written and maintained throughout the year.  Ran after signing day to determine interest of every team in every player.  

    Public ReportID As Short

    ''' <summary>
    ''' Slots run 0 to 200. An index past 200 raises IndexOutOfRangeException in every Get and Set
    ''' method.
    ''' </summary>
    Private iPlayer(200) As Short
    Private iRank(200) As Short
    Private lCredits(200) As Integer

    Sub New()
    End Sub

    Public Function GetPlayer(ByVal iIndex As Short) As Short
        'returns the player id of the iIndex position of the iPlayer array
        GetPlayer = iPlayer(iIndex)
    End Function

    ''' <summary>
    ''' Each setter writes only its own array, so the caller must fill the same slot in all three to
    ''' keep them aligned.
    ''' </summary>
    Public Sub SetPlayer(ByVal iPlayer As Short, ByVal iIndex As Short)
        'Sets the player id of the iIndex position to iPlayer id
        Me.iPlayer(iIndex) = iPlayer
    End Sub

    Public Function GetRank(ByVal iIndex As Short) As Short
        'returns the rank value of the iIndex position in the iRank array
        GetRank = iRank(iIndex)
    End Function

    Public Sub SetRank(ByVal iRank As Short, ByVal iIndex As Short)
        'Sets the rank position iRank to the iIndex position in the iRank array
        Me.iRank(iIndex) = iRank
    End Sub

    Public Function GetCredits(ByVal iIndex As Short) As Integer
        'returns the credit value of the iIndex position in the lCredits array
        GetCredits = lCredits(iIndex)
    End Function

    ''' <summary>
    ''' Credits are Integer while the player ID and rank are Short.
    ''' </summary>
    Public Sub SetCredits(ByVal iCredits As Integer, ByVal iIndex As Short)
        'Sets the credits position iCredits to the iIndex position in the lCredits array
        Me.lCredits(iIndex) = iCredits
    End Sub

End Class
