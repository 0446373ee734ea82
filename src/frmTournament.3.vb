' Five region checkbox handlers share one pattern that records which region was picked and resets
' the team frames. Each handler checks the formReady guard, stores its own region number (1 to 5)
' in selectedRegion, hides all eleven team frames, then calls gip. Because the state is set first,
' gip always runs with the new selectedRegion and with every frame hidden.
Partial Public Class frmTournament
    Inherits LoadOnceForm

    ''' <summary>
    ''' Holds 1 to 5 once any handler has run past its guard; until then it keeps the Short default
    ''' of 0.
    ''' </summary>
    Private selectedRegion As Short
    ''' <summary>
    ''' While False, every handler ignores the event, so checkbox changes leave selectedRegion and
    ''' the frames untouched.
    ''' </summary>
    Private formReady As Boolean

    Private Sub chkRegion1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRegion1.CheckedChanged
        ' CheckedChanged is raised when the box becomes checked and also when it becomes
        ' unchecked, so both changes run this body.
        If formReady Then
            selectedRegion = 1
            ' Hides all eleven frames so none from an earlier selection stays on screen.
            fra4aTeam.Visible = False
            fra6aTeam.Visible = False
            fra8aTeam.Visible = False
            fra8bTeam.Visible = False
            fra9aTeam.Visible = False
            fra9bTeam.Visible = False
            fra10aTeam.Visible = False
            fra10bTeam.Visible = False
            fra11aTeam.Visible = False
            fra12aTeam.Visible = False
            fra16aTeam.Visible = False
            ' Called last so it sees the updated selectedRegion and the hidden frames.
            gip()
        End If
    End Sub

    Private Sub chkRegion2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRegion2.CheckedChanged
        If formReady Then
            ' Same steps as the region 1 handler, with 2 stored instead.
            selectedRegion = 2
            fra4aTeam.Visible = False
            fra6aTeam.Visible = False
            fra8aTeam.Visible = False
            fra8bTeam.Visible = False
            fra9aTeam.Visible = False
            fra9bTeam.Visible = False
            fra10aTeam.Visible = False
            fra10bTeam.Visible = False
            fra11aTeam.Visible = False
            fra12aTeam.Visible = False
            fra16aTeam.Visible = False
            gip()
        End If
    End Sub

    Private Sub chkRegion3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRegion3.CheckedChanged
        If formReady Then
            ' Checking region 3 stores 3, hides the eleven frames, then calls gip.
            selectedRegion = 3
            fra4aTeam.Visible = False
            fra6aTeam.Visible = False
            fra8aTeam.Visible = False
            fra8bTeam.Visible = False
            fra9aTeam.Visible = False
            fra9bTeam.Visible = False
            fra10aTeam.Visible = False
            fra10bTeam.Visible = False
            fra11aTeam.Visible = False
            fra12aTeam.Visible = False
            fra16aTeam.Visible = False
            gip()
        End If
    End Sub

    Private Sub chkRegion4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRegion4.CheckedChanged
        If formReady Then
            selectedRegion = 4
            fra4aTeam.Visible = False
            fra6aTeam.Visible = False
            fra8aTeam.Visible = False
            fra8bTeam.Visible = False
            fra9aTeam.Visible = False
            fra9bTeam.Visible = False
            fra10aTeam.Visible = False
            fra10bTeam.Visible = False
            fra11aTeam.Visible = False
            fra12aTeam.Visible = False
            fra16aTeam.Visible = False
            gip()
        End If
    End Sub

    Private Sub chkRegion5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRegion5.CheckedChanged
        If formReady Then
            ' Region 5 is the highest value selectedRegion takes in this class.
            selectedRegion = 5
            fra4aTeam.Visible = False
            fra6aTeam.Visible = False
            fra8aTeam.Visible = False
            fra8bTeam.Visible = False
            fra9aTeam.Visible = False
            fra9bTeam.Visible = False
            fra10aTeam.Visible = False
            fra10bTeam.Visible = False
            fra11aTeam.Visible = False
            fra12aTeam.Visible = False
            fra16aTeam.Visible = False
            gip()
        End If
    End Sub
End Class
