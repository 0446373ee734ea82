' Drives the coach office's poll display and its phone-call panel. UpdatePolls reloads the poll
' logo and refills RPIGridRecords from one of three rankings chosen by PollsNum. Dialing records
' the chosen coach in the loaded team's first free call slot, disables the call controls, and
' starts AnswerTimer alongside StartCall. CallTimer later re-enables those controls and clears the
' response rows. The counters ack and acp count timer ticks, and acy holds the ring image's blink
' phase.
Imports DAO
Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    Dim callStage As String
    ''' <summary>
    ''' Counts AnswerTimer ticks since the last dial; butDial_Click resets it to 0.
    ''' </summary>
    Dim ack As Short
    ''' <summary>
    ''' Counts CallTimer ticks and goes back to 0 when the panel resets on the fifth tick.
    ''' </summary>
    Dim acp As Short
    ''' <summary>
    ''' Blink phase for imgRing, flipped between 0 and 1 on each RingerTimer tick.
    ''' </summary>
    Dim acy As Short
    ''' <summary>
    ''' Picks the ranking UpdatePolls shows: 1 and 2 are the two 25-team polls and 3 is the full RPI
    ''' list. Any other value leaves the grid empty but still shows fraPolls.
    ''' </summary>
    Dim PollsNum As Short
    Dim labResponse() As Label
    Dim optResponse() As Button

    Private Sub UpdatePolls()
        Dim i, k As Short
        Dim ArrayX() As Object
        Dim arrayZ() As Short

        ' Indexes 1 to TeamList.Count are used, and the sort reads k + 1 up to that count, so the
        ' league can have at most 352 teams.
        ReDim ArrayX(352)
        ReDim arrayZ(352)

        ' The old image is disposed only after the picture box holds its replacement, so the
        ' control never draws a disposed image.
        Dim oldLogo As Image = Me.imgPollLogo.Image
        If fileExists(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath) Then
            Me.imgPollLogo.Image = Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
        Else
            Me.imgPollLogo.Image = Nothing
        End If
        If oldLogo IsNot Nothing Then oldLogo.Dispose()

        RPIGridRecords.Clear()


        Dim swapa As Object
        Dim CompIndex As Short
        Dim loadTeam As clsTeam
        Dim wpos As String

        If PollsNum = 1 Then
            Me.imgRPI.Visible = False
            For i = 1 To 25
                ' Column 1 of the poll gives the team at rank i. The inner loop looks for that
                ' team in column 2 and shows the position where it is found, or NR if it is not
                ' there.
                loadTeam = TeamList.Item(League.GetAPPoll(i, 1))
                wpos = "NR"
                For k = 1 To 25
                    If League.GetAPPoll(k, 2) = loadTeam.TeamID Then
                        wpos = k
                        ' Setting k to 25 ends the search at the first match, because Next then
                        ' moves k to 26.
                        k = 25
                    End If
                Next
                RPIGridRecords.Rows.Add(New Object() {i & ".", loadTeam.GetSchoolName() & " " & loadTeam.GetMascotName() & " (" & loadTeam.Wins & "-" & loadTeam.Losses & ", " & loadTeam.ConfWins & "-" & loadTeam.ConfLosses & ")", wpos})
                loadTeam = Nothing
            Next
        ElseIf PollsNum = 2 Then
            Me.imgRPI.Visible = False
            For i = 1 To 25
                ' This is the same lookup as the first poll, using the WS poll table.
                loadTeam = TeamList.Item(League.GetWSPoll(i, 1))
                wpos = "NR"
                For k = 1 To 25
                    If League.GetWSPoll(k, 2) = loadTeam.TeamID Then
                        wpos = k
                        k = 25
                    End If
                Next
                RPIGridRecords.Rows.Add(New Object() {i & ".", loadTeam.GetSchoolName() & " " & loadTeam.GetMascotName() & " (" & loadTeam.Wins & "-" & loadTeam.Losses & ", " & loadTeam.ConfWins & "-" & loadTeam.ConfLosses & ")", wpos})
                loadTeam = Nothing
            Next
        ElseIf PollsNum = 3 Then
            For i = 1 To TeamList.Count()
                ArrayX(i) = TeamList.Item(i).RPI
                arrayZ(i) = TeamList.Item(i).TeamID
            Next
            ' Bubble sort, descending by RPI. Each swap of RPI values also swaps the team IDs in
            ' arrayZ, so the two arrays stay paired. For example, RPIs of .600, .550 and .580 end
            ' up ordered .600, .580, .550.
            For i = 1 To TeamList.Count()
                For k = 1 To TeamList.Count() - 1
                    If ArrayX(k) < ArrayX(k + 1) Then
                        swapa = ArrayX(k)
                        ArrayX(k) = ArrayX(k + 1)
                        ArrayX(k + 1) = swapa

                        CompIndex = arrayZ(k)
                        arrayZ(k) = arrayZ(k + 1)
                        arrayZ(k + 1) = CompIndex
                    End If
                Next
            Next
            Me.imgRPI.Visible = True
            For i = 1 To TeamList.Count()
                ' arrayZ holds team IDs, which are used here directly as the key into TeamList.
                Dim tempTeam As clsTeam = TeamList.Item(arrayZ(i))
                RPIGridRecords.Rows.Add(New Object() {i & ".", (tempTeam.GetSchoolName() & " " & tempTeam.GetMascotName() & " (" & tempTeam.Wins & "-" & tempTeam.Losses & ", " & tempTeam.ConfWins & "-" & tempTeam.ConfLosses & ")"), Format(tempTeam.RPI, ".000")})
                tempTeam = Nothing
            Next
        End If
        Me.fraPolls.Visible = True
    End Sub

    Private Sub AnswerTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnswerTimer.Tick
        ack += 1
        ' The pickup sound plays on the second tick, and then the timer stops itself.
        If ack = 2 Then
            StopGameSounds()
            PlayNonLoopSound(True, "\audio\interface\pickup.wav")
            Me.AnswerTimer.Enabled = False
        End If

    End Sub

    Private Sub CallTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CallTimer.Tick
        acp += 1
        ' On the fifth tick the call panel resets. labResponse and optResponse need at least six entries, 0 to 5.
        If acp = 5 Then
            acp = 0
            Me.CallTimer.Enabled = False
            CallLoaded = 0
            Me.cmbCallGroup.Enabled = True
            Me.cmbCallList.Enabled = True
            callStage = ""
            Me.butDial.Enabled = True
            Me.imgCaller.Image = Nothing
            Me.labCaller.Text = ""
            Me.labCallerResponse.Text = ""
            For i As Short = 0 To 5
                Me.labResponse(i).Text = ""
                Me.optResponse(i).Visible = False
                Me.labResponse(i).Visible = False
            Next
        End If
    End Sub

    Private Sub RingerTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RingerTimer.Tick
        If acy = 0 Then
            Me.imgRing.Visible = True
            acy = 1
        Else
            Me.imgRing.Visible = False
            acy = 0
        End If
    End Sub

    Private Sub butDial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDial.Click
        If Me.cmbCallList.SelectedIndex >= 0 Then
            Dim goodCall As Boolean
            goodCall = True
            Dim i As Short
            ' For group index 1, a coach already in any of the team's 50 call slots cannot be
            ' dialed again.
            If Me.cmbCallGroup.SelectedIndex = 1 Then
                For i = 1 To 50
                    If TeamList.Item(League.TeamLoaded).GetCoachCalled(i) = Me.cmbCallList.SelectedValue Then goodCall = False
                Next
            End If
            If TeamList.Item(League.TeamLoaded).QuestionsLeft > 0 And goodCall = True Then
                For i = 1 To 50
                    ' The coach goes into the first empty slot, which holds 0. If all 50 slots are
                    ' filled, nothing is recorded, but the call still goes ahead.
                    If TeamList.Item(League.TeamLoaded).GetCoachCalled(i) = 0 Then
                        TeamList.Item(League.TeamLoaded).SetCoachCalled(CShort(Me.cmbCallList.SelectedValue), i)
                        i = 50
                    End If
                Next
                Me.butDial.Enabled = False
                Me.cmbCallGroup.Enabled = False
                Me.cmbCallList.Enabled = False
                ' ack is cleared before AnswerTimer starts, so the pickup sound falls on its
                ' second tick.
                ack = 0
                PlayNonLoopSound(True, "\audio\interface\tone.wav")
                Me.AnswerTimer.Enabled = True
                StartCall()
            Else
                ' A refused call only disables butDial. CallTimer_Tick's reset is the shown path
                ' that enables it again.
                Me.butDial.Enabled = False
            End If
        End If
    End Sub
End Class
