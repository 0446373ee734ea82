' Handles the player card's buttons and keys: stepping to the next or previous player, opening the
' game log, awards, history and phone call panels, and switching the career stats between regular
' season and postseason. Navigation writes the new player ID into txtPID and then calls ShowCard
' with RecruitStage and Recruiting. With Recruiting False the walk follows the current player's
' team roster through TeamList and PlayerList. With it True it follows the RecruitOrder array,
' where a zero entry marks the end of the list. The key handler forwards to PassedKey, which
' repeats the Next and Prev button steps, and the dial button resets the call state before
' starting AnswerTimer.
Partial Public Class frmPlayerCard
    Inherits LoadOnceForm

    Friend WithEvents labPotentialRating8 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating8 As System.Windows.Forms.Label
    Friend WithEvents labPotentialRating6 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating6 As System.Windows.Forms.Label
    Friend WithEvents labPotentialRating5 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating5 As System.Windows.Forms.Label
    Friend WithEvents labPotentialRating4 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating4 As System.Windows.Forms.Label
    Friend WithEvents labPotentialRating3 As System.Windows.Forms.Label
    Friend WithEvents AnswerTimer As System.Windows.Forms.Timer
    Friend WithEvents labCurrentRating3 As System.Windows.Forms.Label
    Friend WithEvents labPotentialRating2 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating2 As System.Windows.Forms.Label
    Friend WithEvents labPotentialRating1 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating1 As System.Windows.Forms.Label
    Friend WithEvents labPotentialRating0 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating0 As System.Windows.Forms.Label
    Friend WithEvents imgShot3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgShot2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgShot1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgShot0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgProfile5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgProfile4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgProfile3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgProfile2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgProfile1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPotential As System.Windows.Forms.PictureBox
    Friend WithEvents imgCurrent As System.Windows.Forms.PictureBox
    Friend WithEvents imgRelationship0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgRelationship1 As System.Windows.Forms.PictureBox
    Friend WithEvents labBPG As System.Windows.Forms.Label
    Friend WithEvents labSPG As System.Windows.Forms.Label
    Friend WithEvents labRPG As System.Windows.Forms.Label
    Friend WithEvents labAPG As System.Windows.Forms.Label
    Friend WithEvents labPPG As System.Windows.Forms.Label
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents labGPA As System.Windows.Forms.Label
    Friend WithEvents labHighSchool As System.Windows.Forms.Label
    Friend WithEvents labHometown As System.Windows.Forms.Label
    Friend WithEvents labExp As System.Windows.Forms.Label
    Friend WithEvents labAge As System.Windows.Forms.Label
    Friend WithEvents labWeight As System.Windows.Forms.Label
    Friend WithEvents labHeight As System.Windows.Forms.Label
    Friend WithEvents imgLogo0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents labPlayerName As System.Windows.Forms.Label
    Friend WithEvents labPosNum As System.Windows.Forms.Label
    Friend WithEvents butDial As System.Windows.Forms.PictureBox
    Friend WithEvents butGameLogs As System.Windows.Forms.PictureBox
    Friend WithEvents CallImages As System.Windows.Forms.ImageList
    Friend WithEvents LogImages As System.Windows.Forms.ImageList
    Friend WithEvents txtPID As System.Windows.Forms.TextBox
    Friend WithEvents GameLogGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents StatsGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents txtTransactions As System.Windows.Forms.TextBox
    Friend WithEvents butPrev As System.Windows.Forms.Button
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents imgHeaderT As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeaderL As System.Windows.Forms.PictureBox
    Friend WithEvents butStats As System.Windows.Forms.PictureBox
    Friend WithEvents butCloseStats As System.Windows.Forms.Button
    Friend WithEvents fraStats As System.Windows.Forms.Panel
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents labTeam As System.Windows.Forms.Label
    Friend WithEvents butOfferScholarship As System.Windows.Forms.Button

    ''' <summary>
    ''' Position in RecruitOrder of the card on show, which SearchNext and SearchPrev change only
    ''' when Recruiting is True and keep within 1 to 1800.
    ''' </summary>
    Dim RecruitStage As Short
    ''' <summary>
    ''' Picks the list the Next and Prev buttons walk: False for the team roster, True for
    ''' RecruitOrder.
    ''' </summary>
    Dim Recruiting As Boolean
    ''' <summary>
    ''' Subject of the phone call, emptied each time a call is dialled.
    ''' </summary>
    Dim CurrentSubject As String
    ''' <summary>
    ''' Step of the phone call, set back to 0 whenever a new call is dialled.
    ''' </summary>
    Dim CallStage As Short
    ''' <summary>
    ''' The regular season button sets 0 and the postseason button sets 1 before each calls
    ''' FillCareerStats.
    ''' </summary>
    Dim CardMode As Short    'Which type of player card to display, by physical order

    ''' <summary>
    ''' Awards and transaction history take turns on the card, so showing one hides the other, as
    ''' butHistory_Click does the other way round.
    ''' </summary>
    Private Sub butAwards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAwards.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        txtAwards.Visible = True
        txtTransactions.Visible = False
    End Sub

    Private Sub butClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClose.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' sActiveForm is emptied before closing, the same step PassedKey takes for the X key.
        sActiveForm = ""
        Me.Close()
    End Sub

    Private Sub butGameLogs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butGameLogs.MouseDown
        'this should display the player game logs
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' The pressed image is shown, PSDoevents runs, then the normal image comes back, so the
        ' flip is seen only if PSDoevents lets the form repaint in between.
        butGameLogs.Image = LogImages.Images.Item(1)
        PSDoevents()
        butGameLogs.Image = LogImages.Images.Item(0)
        fraGameLogs.Visible = True
    End Sub

    Private Sub butCloseCall_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCloseCall.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraCall.Visible = False
    End Sub

    Private Sub butCloseLogs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCloseLogs.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraGameLogs.Visible = False
    End Sub

    Private Sub butDial_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles butDial.MouseDown
        'display the "fliped" one right away.. This should be click though.. Not Mouse Down
        modAudio.PlayNonLoopSound(True, "\audio\interface\pickup.wav")
        ' Same pressed-image flip as the game log button, using CallImages.
        butDial.Image = CallImages.Images.Item(1)
        PSDoevents()
        butDial.Image = CallImages.Images.Item(0)

        ' CheckSuggestionLength runs before any call state is reset.
        CheckSuggestionLength()
        'set subject to nothing
        CurrentSubject = ""
        'clear out combobox items here
        cmbSubject.Items.Clear()
        ' The subject box is enabled and the close button hidden at the start of every call,
        ' whatever an earlier call left them as.
        cmbSubject.Enabled = True
        butCloseCall.Visible = False
        'display window first then phone ring sound
        fraCall.Visible = True
        CallStage = 0
        'start phone ringing...
        modAudio.PlayNonLoopSound(True, "\audio\interface\tone.wav")
        'start the timer after which the recruit answers their phone
        AnswerTimer.Enabled = True
        ' The old items were cleared above, so none from an earlier call remain once
        ' InitializeSubjects runs.
        InitializeSubjects()
        ' Disabled so a second press cannot start another call while this one is open.
        butDial.Enabled = False
    End Sub

    Private Sub butHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butHistory.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        txtAwards.Visible = False
        txtTransactions.Visible = True
    End Sub

    Private Sub butNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNext.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Hiding and re-showing the button around PSDoevents gives a brief pressed flicker before
        ' the search.
        butNext.Visible = False
        PSDoevents()
        butNext.Visible = True
        SearchNext()
    End Sub


    Private Sub butPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPrev.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butPrev.Visible = False
        PSDoevents()
        butPrev.Visible = True
        SearchPrev()
    End Sub

    ''' <summary>
    ''' Moves txtPID to the following player and redraws the card, wrapping from the end of the list
    ''' back to its start.
    ''' </summary>
    Private Sub SearchNext()
        'search for next player
        Dim iTeamID As Short
        iTeamID = PlayerList.Item(txtPID.Text).TeamID

        If Recruiting = False Then
            'we are searching by team
            Dim i As Short
            ' Finds the current player's slot in the roster. For example, on a 5-player roster
            ' with the player in slot 2, slot 3's ID is written. From slot 5 it wraps to slot 1.
            ' If the player is in no slot, txtPID is left as it was.
            For i = 1 To TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers
                If CDbl(txtPID.Text) = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).GetCurrentPlayers(i) Then
                    If i = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers Then
                        txtPID.Text = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).GetCurrentPlayers(1)
                        ' Setting i to the roster size makes Next step past the bound and end the
                        ' loop. Without that, the newly written ID would match on a later pass and
                        ' the card would skip ahead again.
                        i = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers
                    Else
                        txtPID.Text = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).GetCurrentPlayers(i + 1)
                        i = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers
                    End If
                End If
            Next i
        Else
            'we are searching by recruit order
            If RecruitStage < 1800 Then
                ' A zero in the following slot means the list has ended. For example, with 300
                ' recruits filled, stage 300 sees RecruitOrder(301) = 0 and wraps to 1.
                If RecruitOrder(RecruitStage + 1) > 0 Then
                    RecruitStage = RecruitStage + 1
                Else
                    RecruitStage = 1
                End If
                txtPID.Text = RecruitOrder(RecruitStage)
            Else
                ' Stage 1800 is the last slot, so it wraps to the first recruit.
                RecruitStage = 1
                txtPID.Text = RecruitOrder(RecruitStage)
            End If
        End If

        ' RecruitStage is passed in both modes. In team mode it keeps whatever value it already
        ' had.
        ShowCard(RecruitStage, Recruiting)
    End Sub

    Private Sub butPostSeason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butPostSeason.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' CardMode 1 selects the postseason card. FillCareerStats reloads the card for that mode.
        CardMode = 1
        FillCareerStats()
    End Sub

    ''' <summary>
    ''' Mirror of SearchNext: moves to the earlier player, wrapping from the start of the list to
    ''' its end.
    ''' </summary>
    Private Sub SearchPrev()
        Dim iTeamID As Short
        iTeamID = PlayerList.Item(txtPID.Text).TeamID

        If Recruiting = False Then
            Dim i As Short
            For i = 1 To TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers
                If CDbl(txtPID.Text) = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).GetCurrentPlayers(i) Then
                    ' The first roster slot wraps to the last, at slot NumPlayers.
                    If i = 1 Then
                        txtPID.Text = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).GetCurrentPlayers(TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers)
                        i = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers
                    Else
                        txtPID.Text = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).GetCurrentPlayers(i - 1)
                        ' Ends the loop at once, as in SearchNext, so the newly written ID is not
                        ' matched again and moved a second time.
                        i = TeamList.Item(PlayerList.Item(txtPID.Text).TeamID).NumPlayers
                    End If
                End If
            Next i
        Else
            ' Above the first recruit, the stage simply steps back by one.
            If RecruitStage > 1 Then
                RecruitStage = RecruitStage - 1
                txtPID.Text = RecruitOrder(RecruitStage)
            Else
                Dim i As Short
                ' From the first recruit, the scan looks for the last filled slot. For example, if
                ' RecruitOrder(301) is the first zero, the stage becomes 300 and setting i to 1800
                ' ends the scan.
                For i = 1 To 1800
                    If RecruitOrder(i) = 0 Then
                        RecruitStage = i - 1
                        i = 1800
                    ElseIf i = 1800 Then
                        ' No zero up to 1800 means every slot is filled, so the last one is used.
                        RecruitStage = 1800
                    End If
                Next i
                txtPID.Text = RecruitOrder(RecruitStage)
            End If
        End If

        ShowCard(RecruitStage, Recruiting)
    End Sub

    Private Sub butRegSeason_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRegSeason.Click
        modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' CardMode 0 is the regular season card, the counterpart of the postseason button.
        CardMode = 0
        FillCareerStats()
    End Sub

    Private Sub frmPlayerCard_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        PassedKey(e.KeyCode)
    End Sub

    ''' <summary>
    ''' Public so key presses can be passed in as well as coming from this form's KeyDown: period
    ''' acts like Next, comma like Prev, and X closes the card.
    ''' </summary>
    Public Sub PassedKey(ByVal iKey As Short)
        ' Period and comma work only while their buttons are enabled, so keys cannot step through
        ' the list when the buttons are turned off. They repeat the buttons' flicker before
        ' searching.
        If iKey = System.Windows.Forms.Keys.OemPeriod And butNext.Enabled = True Then
            butNext.Visible = False
            PSDoevents()
            butNext.Visible = True
            SearchNext()
        ElseIf iKey = System.Windows.Forms.Keys.Oemcomma And butPrev.Enabled = True Then
            butPrev.Visible = False
            PSDoevents()
            butPrev.Visible = True
            SearchPrev()
        ElseIf iKey = System.Windows.Forms.Keys.X Then
            sActiveForm = ""
            Me.Close()
        End If
    End Sub
End Class
