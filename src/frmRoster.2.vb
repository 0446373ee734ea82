' Drives the team roster screen for the loaded team: it lays out the panels, cuts and redshirts
' players, switches between roster views, builds an injury report, and saves or restores the
' substitution matrix. Cutting and redshirting take two steps. The player action button copies the
' selected CutPlayer into CutPlayerList or RedshirtPlayer and shows a warning frame, and only that
' frame's confirm button changes TeamList and PlayerList. Each view button writes a code from "1"
' to "5" into txtRosterOption before ShowRosterOption reads it, then hides itself after
' ClearRosterButtons runs. Roster slots are 1-based, with at most 15 per team.
Partial Public Class frmRoster
    Inherits LoadOnceForm

    ''' <summary>
    ''' Player ID of the current selection, where 0 means none. It is cleared after a cut and by
    ''' either cancel button, so the cut and redshirt buttons do nothing until a new player is
    ''' picked.
    ''' </summary>
    Private CutPlayer As Short
    ''' <summary>
    ''' Copy of CutPlayer taken when the cut warning opens, so Cut_Click acts on the player whose
    ''' name was shown.
    ''' </summary>
    Private CutPlayerList As Short
    ''' <summary>
    ''' Copy of CutPlayer taken when the redshirt warning opens and read by RedshirtOK_Click.
    ''' </summary>
    Private RedshirtPlayer As Short
    ''' <summary>
    ''' Player IDs in slots 1 to 15, kept parallel with CurPosChart and sorted by position after a
    ''' cut.
    ''' </summary>
    Private CurDepthChart(15) As Short
    ''' <summary>
    ''' Position of each player in CurDepthChart. Empty slots get 100 so they sort after every real
    ''' position.
    ''' </summary>
    Private CurPosChart(15) As Short
    ''' <summary>
    ''' Scratch value for swapping entries during the position sort.
    ''' </summary>
    Private TempPass As Short

    Private Sub DisplayWidgets()
        ' On the first layout the form sits at 0, so it is moved down 107 and shrunk by the same
        ' amount, which keeps its bottom edge where it was.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        Call modGlobal.DisplayWidgets()

        Dim HheightDiff As Short = 0
        Dim OldTop As Short
        Dim NewTop As Short

        Dim MainHeight As Short
        ' On tall forms the bottom 130 units are left out, so the centering below uses the reduced
        ' height.
        If Me.Height > 721 Then
            MainHeight = Me.Height - 130
        Else
            MainHeight = Me.Height
        End If

        OldTop = fraTeamInfo.Top
        ' Centres fraTeamInfo in the space under the header. For example, MainHeight 600, header
        ' 100 and frame 300 give Int(200 / 2) + 100 = 200.
        fraTeamInfo.Top = Int((MainHeight - imgHeader.Height - fraTeamInfo.Height) / 2) + imgHeader.Height
        NewTop = fraTeamInfo.Top
        HheightDiff = NewTop - OldTop

        ' All content panels share one top, so they overlay the same spot and only the visible one
        ' shows.
        fraDepthChart.Top = fraTeamInfo.Top
        fraSubMatrix.Top = fraTeamInfo.Top
        fraKey.Top = fraTeamInfo.Top
        fraStrategies.Top = fraTeamInfo.Top
        fraInjuryReport.Top = fraTeamInfo.Top

        fraHelp.Top = 185

        picMainInfo.Top = fraTeamInfo.Top
        ' Grids start 24 below the top of picMainInfo, and the tab images and player buttons below
        ' start 340 below it.
        GeneralGrid.Top = picMainInfo.Top + 24
        RatingsGrid.Top = picMainInfo.Top + 24
        StatsGrid1.Top = picMainInfo.Top + 24
        StatsGrid2.Top = picMainInfo.Top + 24
        StatsGrid3.Top = picMainInfo.Top + 24
        TeamStatsGrid.Top = picMainInfo.Top + 24

        imgStats1Tab1.Top = picMainInfo.Top + 340
        imgStats1Tab2.Top = picMainInfo.Top + 340
        imgStats2Tab1.Top = picMainInfo.Top + 340
        imgStats2Tab2.Top = picMainInfo.Top + 340
        imgStats3Tab1.Top = picMainInfo.Top + 340
        imgStats3Tab2.Top = picMainInfo.Top + 340
        imgStatsType1Tab1.Top = picMainInfo.Top + 340
        imgStatsType1Tab2.Top = picMainInfo.Top + 340
        imgStatsType2Tab1.Top = picMainInfo.Top + 340
        imgStatsType2Tab2.Top = picMainInfo.Top + 340
        imgStatsType3Tab1.Top = picMainInfo.Top + 340
        imgStatsType3Tab2.Top = picMainInfo.Top + 340
        imgStatsSeasonTab1.Top = picMainInfo.Top + 340
        imgStatsSeasonTab2.Top = picMainInfo.Top + 340
        imgStatsPostSeasonTab1.Top = picMainInfo.Top + 340
        imgStatsPostSeasonTab2.Top = picMainInfo.Top + 340
        butCutPlayer.Top = picMainInfo.Top + 340
        butRedshirt.Top = picMainInfo.Top + 340

        ' Stretches the header across the form, puts the logo 170 from its right end, and
        ' right-aligns the team name 10 units left of the logo.
        imgHeader.Width = Me.Width
        imgLogo.Left = imgHeader.Width - 170
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

    End Sub

    ''' <summary>
    ''' Has CRosterSetup rebuild the substitution matrix for the loaded team, then redraws the depth
    ''' chart so the result shows at once.
    ''' </summary>
    Private Sub AISuggest_Click(sender As Object, e As EventArgs) Handles butAISuggest.Click
        Dim SR As New CRosterSetup

        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        SR.UpdateSubMatrix(League.TeamLoaded)
        Call RefreshDepthChart()
    End Sub

    Private Sub Cut_Click(sender As Object, e As EventArgs) Handles butCut.Click
        Dim SR As New CRosterSetup
        Dim i, x As Short

        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Nothing changes unless a player was captured when the warning opened. The warning is
        ' hidden either way.
        If CutPlayerList > 0 Then
            ' Scans the roster slots with the count from before the cut, so the cut player's slot
            ' is inside the range.
            For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
                If TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i) = CutPlayerList Then
                    ' Shifts the later slots down one and zeroes slot 15. For example, a cut in
                    ' slot 3 moves slot 4 into 3 and so on through slot 15 into 14.
                    For x = i To 14
                        TeamList.Item(League.TeamLoaded).SetCurrentPlayers(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(x + 1), x)
                    Next x
                    TeamList.Item(League.TeamLoaded).SetCurrentPlayers(0, 15)
                End If
                ' Compacts the depth chart list separately, because the player can sit at a
                ' different index there than in the current players list.
                If TeamList.Item(League.TeamLoaded).GetDepthChart(i) = CutPlayerList Then
                    For x = i To 14
                        TeamList.Item(League.TeamLoaded).SetDepthChart(TeamList.Item(League.TeamLoaded).GetDepthChart(x + 1), x)
                    Next x
                    TeamList.Item(League.TeamLoaded).SetDepthChart(0, 15)
                End If
            Next i

            ' The count drops only after both lists are compacted, so the loop bound above still
            ' covered the last occupied slot.
            TeamList.Item(League.TeamLoaded).NumPlayers = TeamList.Item(League.TeamLoaded).NumPlayers - 1

            ' The player always loses the scholarship, but the team gets a slot back only when
            ' NoScholYearsLeft is 0 or less.
            If PlayerList.Item(CutPlayerList).Scholarship = True Then
                If TeamList.Item(League.TeamLoaded).NoScholYearsLeft <= 0 Then
                    TeamList.Item(League.TeamLoaded).ScholarshipsAvail = TeamList.Item(League.TeamLoaded).ScholarshipsAvail + 1
                End If
                PlayerList.Item(CutPlayerList).Scholarship = False
                If PlayerList.Item(CutPlayerList).GPA >= 2 Then
                    ' Cutting a scholarship player with a GPA of 2 or more lowers
                    ' HistoricalPrestige by a random 0, 1 or 2, from Int(Rnd() * 3).
                    TeamList.Item(League.TeamLoaded).HistoricalPrestige = CShort(TeamList.Item(League.TeamLoaded).HistoricalPrestige - Int(Rnd() * 3))
                End If
            End If

            ' TeamID 0 detaches the player from every team.
            PlayerList.Item(CutPlayerList).TeamID = 0
            If League.AutoDepth Then
                SR.Initialize(League.TeamLoaded, False)
            End If

            Call PopulateStrategies()
            Call RefreshDepthChart()
            ' Rebuilds the local chart from the compacted list and pads unused slots with ID 0 and
            ' position 100.
            For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
                CurDepthChart(i) = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
                CurPosChart(i) = PlayerList.Item(CurDepthChart(i)).Position
            Next i
            If TeamList.Item(League.TeamLoaded).NumPlayers < 15 Then
                For i = TeamList.Item(League.TeamLoaded).NumPlayers + 1 To 15
                    CurDepthChart(i) = 0
                    CurPosChart(i) = 100
                Next i
            End If

            ' Bubble sort with 15 passes over 14 adjacent pairs. It swaps both arrays together so
            ' the IDs follow their positions. The strict > keeps players with equal positions in
            ' roster order.
            For i = 1 To 15 'Sort the players by position
                For x = 1 To 14
                    If CurPosChart(x) > CurPosChart(x + 1) Then
                        TempPass = CurPosChart(x)
                        CurPosChart(x) = CurPosChart(x + 1)
                        CurPosChart(x + 1) = TempPass
                        TempPass = CurDepthChart(x)
                        CurDepthChart(x) = CurDepthChart(x + 1)
                        CurDepthChart(x + 1) = TempPass
                    End If
                Next x
            Next i

            ' Clears the selection so another cut needs a fresh pick.
            CutPlayer = 0
            Call ShowRosterOption()
        End If

        fraCutWarning.Visible = False
    End Sub

    Private Sub CutPlayer_Click(sender As Object, e As EventArgs) Handles butCutPlayer.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        If CutPlayer > 0 Then
            fraCutWarning.Left = 311
            fraCutWarning.Top = 215
            fraCutWarning.Visible = True
            fraCutWarning.BringToFront()
            ' Copied here so that a new selection made while the warning is open does not change
            ' which player is cut.
            CutPlayerList = CutPlayer

            ' In a single-player league, or with no user loaded, the user may confirm the cut.
            ' Otherwise the text sends them to the commissioner and butCut is disabled, so
            ' Cut_Click cannot run.
            If (League.IsMPLeague = False) Or (UserLoaded = 0) Then
                If PlayerList.Item(CutPlayerList).Scholarship = True Then
                    labCut.Text = "Are you sure you want to cut " & PlayerList.Item(CutPlayer).GetFirstName & " " & PlayerList.Item(CutPlayer).GetLastName & "? This player is on scholarship so cutting him may cause a prestige hit to your school. To proceed press the 'continue' button. If you wish to cancel this operation, press 'cancel'."
                Else
                    labCut.Text = "Are you sure you want to cut " & PlayerList.Item(CutPlayer).GetFirstName & " " & PlayerList.Item(CutPlayer).GetLastName & "? To proceed press the 'continue' button. If you wish to cancel this operation, press 'cancel'."
                End If
                butCut.Enabled = True
            Else
                If PlayerList.Item(CutPlayerList).Scholarship = True Then
                    labCut.Text = "Are you sure you want to cut " & PlayerList.Item(CutPlayer).GetFirstName & " " & PlayerList.Item(CutPlayer).GetLastName & "? This player is on scholarship so cutting him may cause a prestige hit to your school. To proceed email your commissioner and ask him to cut this player. Press 'cancel' to return to your roster."
                Else
                    labCut.Text = "Are you sure you want to cut " & PlayerList.Item(CutPlayer).GetFirstName & " " & PlayerList.Item(CutPlayer).GetLastName & "? To proceed email your commissioner and ask him to cut this player. Press 'cancel' to return to your roster."
                End If
                butCut.Enabled = False
            End If
        End If
    End Sub

    Private Sub butInjury_Click(sender As Object, e As EventArgs) Handles butInjury.Click
        Dim NewEndurance As Short
        Dim NewScoring As Short
        Dim i As Short

        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Lists injured players from the current roster, each with a remaining effect percentage
        ' and the days injured so far.
        labInjuries.Text = ""
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            With PlayerList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i))
                If .InjuryID > 0 Then
                    ' Once the injury is at least half over, or past 30 days, the base effect is
                    ' shown as Int(EffEndurance / 2) + Int(EffScoring / 2). For example, 60 and 40
                    ' give 30 + 20 = 50%.
                    If (.TimeInjured / .InjuryLength >= 0.5) Or (.TimeInjured > 30) Then
                        labInjuries.Text = labInjuries.Text & .GetFirstName & " " & .GetLastName & " - " & InjuryList.Item(.InjuryID).GetInjuryName & " (" & CStr(Int((100 * (InjuryList.Item(.InjuryID).EffEndurance / 100)) / 2) + Int(InjuryList.Item(.InjuryID).EffScoring / 2)) & "% - " & .TimeInjured & " days)" & vbNewLine
                    Else
                        ' Earlier on, each value is interpolated from 100 down to its base,
                        ' reaching the base at half the length. For example, length 20, 5 days in
                        ' and EffEndurance 60 give 40 * (5 / 10) + 60 = 80.
                        NewEndurance = Int((100 - InjuryList.Item(.InjuryID).EffEndurance) * ((.InjuryLength / 2 - .TimeInjured) / (.InjuryLength / 2))) + InjuryList.Item(.InjuryID).EffEndurance
                        NewScoring = Int((100 - InjuryList.Item(.InjuryID).EffScoring) * ((.InjuryLength / 2 - .TimeInjured) / (.InjuryLength / 2))) + InjuryList.Item(.InjuryID).EffScoring

                        labInjuries.Text = labInjuries.Text & .GetFirstName & " " & .GetLastName & " - " & InjuryList.Item(.InjuryID).GetInjuryName & " (" & CStr(Int((100 * (NewEndurance / 100)) / 2) + Int(NewScoring / 2)) & "% - " & .TimeInjured & " days)" & vbNewLine
                    End If
                End If
            End With
        Next i

        ' Hides every grid and the strategies panel so that the injury frame is the only content
        ' shown.
        GeneralGrid.Visible = False
        RatingsGrid.Visible = False
        StatsGrid1.Visible = False
        StatsGrid2.Visible = False
        StatsGrid3.Visible = False
        TeamStatsGrid.Visible = False
        fraStrategies.Visible = False
        fraInjuryReport.Visible = True

        ' ClearRosterButtons runs first, then this button is hidden, the same pattern the view
        ' buttons use.
        Call ClearRosterButtons()
        butInjury.Visible = False
    End Sub

    Private Sub NoCut_Click(sender As Object, e As EventArgs) Handles butNoCut.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        CutPlayer = 0
        fraCutWarning.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the shared selection, because redshirt uses CutPlayer as its selection too.
    ''' </summary>
    Private Sub NoRedshirt_Click(sender As Object, e As EventArgs) Handles butNoRedshirt.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        CutPlayer = 0
        fraRedshirtWarning.Visible = False
    End Sub

    Private Sub Redshirt_Click(sender As Object, e As EventArgs) Handles butRedshirt.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Redshirt works on the same selection as cut, copied into RedshirtPlayer for
        ' RedshirtOK_Click.
        If CutPlayer > 0 Then
            fraRedshirtWarning.Left = 311
            fraRedshirtWarning.Top = 215
            fraRedshirtWarning.Visible = True
            fraRedshirtWarning.BringToFront()
            RedshirtPlayer = CutPlayer
        End If
    End Sub

    Private Sub RedshirtOK_Click(sender As Object, e As EventArgs) Handles butRedshirtOK.Click
        Dim SR As New CRosterSetup

        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Sets both redshirt flags and adds one to the team's redshirt count, then rebuilds the
        ' roster setup and redraws the strategies, depth chart and current view.
        If RedshirtPlayer > 0 Then
            PlayerList.Item(RedshirtPlayer).Redshirt = True
            PlayerList.Item(RedshirtPlayer).RedshirtUsed = True
            TeamList.Item(League.TeamLoaded).NumRedshirt = TeamList.Item(League.TeamLoaded).NumRedshirt + 1
            SR.Initialize(TeamList.Item(League.TeamLoaded).TeamID, False)
            Call PopulateStrategies()
            Call RefreshDepthChart()
            Call ShowRosterOption()
        End If
        fraRedshirtWarning.Visible = False
    End Sub

    Private Sub Roster_Click(sender As Object, e As EventArgs) Handles butRoster.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' View code 1 makes ShowRosterOption show the roster. The other view buttons use codes 2
        ' to 5.
        txtRosterOption.Text = "1"
        ShowRosterOption()
        Call ClearRosterButtons()
        butRoster.Visible = False
    End Sub

    Private Sub Ratings_Click(sender As Object, e As EventArgs) Handles butRatings.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        txtRosterOption.Text = "2"
        ShowRosterOption()
        Call ClearRosterButtons()
        butRatings.Visible = False
    End Sub

    Private Sub Stats_Click(sender As Object, e As EventArgs) Handles butStats.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        txtRosterOption.Text = "3"
        ShowRosterOption()
        Call ClearRosterButtons()
        butStats.Visible = False
    End Sub

    Private Sub Strategy_Click(sender As Object, e As EventArgs) Handles butStrategy.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        txtRosterOption.Text = "4"
        ShowRosterOption()
        Call ClearRosterButtons()
        butStrategy.Visible = False
    End Sub

    Private Sub TeamStats_Click(sender As Object, e As EventArgs) Handles butTeamStats.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        txtRosterOption.Text = "5"
        ShowRosterOption()
        Call ClearRosterButtons()
        butTeamStats.Visible = False
    End Sub

    Private Sub butLock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butLock.Click
        Dim x As Short
        Dim y As Short

        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Snapshots the whole 5 by 22 substitution matrix into the locked matrix, which
        ' butRestore_Click later copies back.
        For x = 1 To 5
            For y = 1 To 22
                TeamList.Item(League.TeamLoaded).SetLockedMatrix(TeamList.Item(League.TeamLoaded).GetSubMatrix(x, y), x, y)
            Next y
        Next x
    End Sub

    Private Sub butRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRestore.Click
        Dim x As Short
        Dim y As Short

        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Copies the locked snapshot back over every cell of the substitution matrix, then redraws
        ' the depth chart to match.
        For x = 1 To 5
            For y = 1 To 22
                TeamList.Item(League.TeamLoaded).SetSubMatrix(TeamList.Item(League.TeamLoaded).GetLockedMatrix(x, y), x, y)
            Next y
        Next x

        Call RefreshDepthChart()
    End Sub

End Class
