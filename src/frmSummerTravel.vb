Public Class frmSummerTravel

    ''' <summary>
    ''' The coach's summer travel plan: camps 1 to 3 are the national camps, 4 to 8 the regional
    ''' ones. Travel stores the ticked camps for the loaded team and runs the summer travel, which
    ''' charges the costs, makes the recruits' decisions and closes this form.
    ''' </summary>
    Private chkCamps() As CheckBox

    Private Sub frmSummerTravel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Short

        Me.MdiParent = frmBackground
        chkCamps = New CheckBox() {Nothing, chkCamp1, chkCamp2, chkCamp3, chkCamp4, chkCamp5, chkCamp6, chkCamp7, chkCamp8}

        If League.TeamLoaded > 0 Then
            labBudget.Text = "Budget: $" & Format(TeamList.Item(League.TeamLoaded).CurrentBudget, "0,000")
            For i = 1 To 8
                chkCamps(i).Checked = TeamList.Item(League.TeamLoaded).GetCampVisit(i)
            Next i
        Else
            ' Without a team (commissioner) there is no plan to make; travel still runs for the
            ' CPU teams.
            labBudget.Text = ""
            For i = 1 To 8
                chkCamps(i).Enabled = False
            Next i
        End If
    End Sub

    Private Sub butTravel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTravel.Click
        Dim i As Short
        Dim oTravel As New CSummerTravel

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If League.TeamLoaded > 0 Then
            For i = 1 To 8
                TeamList.Item(League.TeamLoaded).SetCampVisit(chkCamps(i).Checked, i)
            Next i
        End If
        butTravel.Enabled = False
        ' In a multiplayer league a coach's plan goes up to the commissioner, whose travel runs every team's.
        If League.IsMPLeague And League.TeamLoaded > 0 Then
            CreateTravelBinary()
            Me.Close()
        Else
            oTravel.InitializeTravel()
        End If
    End Sub

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

End Class
