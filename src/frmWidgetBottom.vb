' Shows a strip inside frmBackground that summarizes the loaded team: logo, colors, record, win
' percentage, RPI, poll rank, home and away splits, twelve per-game team and opponent averages
' with a league rank for each, and the roster's per-game leaders in six stats. SetupWidget must
' run first. It sizes the strip against frmTopBar and the shared iMidFormHt, moves every display
' control into picGradient, then calls UpdateBottomWidget. UpdateBottomWidget is public and can be
' called again to refresh. It lays out the team and opponent columns, reads the team from TeamList
' by League.TeamLoaded, fills the header labels and hands off to UpdateTeamStats, which reads
' TeamStatsList, CurrentStatsList and PlayerList. Key presses on the strip are passed to whichever
' card or recruiting form the shared sActiveForm string names.
Option Strict Off
Option Explicit On
Public Class frmWidgetBottom
    ''' <summary>
    ''' Routes the key code to the PassedKey method of the form whose name sActiveForm holds, so a
    ''' key pressed while this strip has focus still reaches the card or recruiting screen in use;
    ''' any other value of sActiveForm drops the key.
    ''' </summary>
    Private Sub frmWidgetBottom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If sActiveForm = "PlayerCard" Then
            frmPlayerCard.PassedKey(eventArgs.KeyCode)
        ElseIf sActiveForm = "RecruitCard" Then
            frmRecruitCard.PassedKey(eventArgs.KeyCode)
        ElseIf sActiveForm = "CoachCard" Then
            frmCoachCard.PassedKey(eventArgs.KeyCode)
        ElseIf sActiveForm = "Recruiting" Then
            frmRecruiting.PassedKey(eventArgs.KeyCode)
        End If
    End Sub
    ''' <summary>
    ''' Making the form an MDI child of frmBackground keeps it inside that window, so the Top and
    ''' Left that SetupWidget assigns are measured within the parent's client area rather than on
    ''' the screen.
    ''' </summary>
    Private Sub frmWidgetBottom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
    End Sub

    ''' <summary>
    ''' Lays the strip out and then fills it, in a fixed order: the form is sized first, the
    ''' controls are moved into picGradient next, and only then does UpdateBottomWidget set column
    ''' positions, which by that point are relative to picGradient.
    ''' </summary>
    Public Sub SetupWidget()
        ' Switching Visible off and back on leaves the form shown whatever its prior state, before
        ' its bounds are set.
        Me.Visible = False
        Me.Visible = True
        ' Top is the top bar's height plus the shared iMidFormHt, less 130; for example a 90-pixel
        ' bar and an iMidFormHt of 600 put the strip at 560.
        Me.Top = frmTopBar.Height + iMidFormHt - 130
        Me.Left = 0
        ' The strip spans the top bar's full width and picGradient is stretched to match, so the
        ' reparented controls sit on a surface as wide as the form; UpdateBottomWidget later reads
        ' this width to choose its layout.
        Me.Width = frmTopBar.Width : picGradient.Width = Me.Width
        ' Each line converts the control's Location from form coordinates to picGradient
        ' coordinates by way of screen coordinates, then makes picGradient its parent, so the
        ' control keeps its on-screen spot once it is drawn inside the gradient box. Location must
        ' be converted before Parent changes, and the conversion reads Location as form-relative,
        ' so it only holds while the control is still a direct child of the form.
        imgLogo.Location = picGradient.PointToClient(Me.PointToScreen(imgLogo.Location)) : imgLogo.Parent = picGradient
        picInfo.Location = picGradient.PointToClient(Me.PointToScreen(picInfo.Location)) : picInfo.Parent = picGradient
        picLeaders.Location = picGradient.PointToClient(Me.PointToScreen(picLeaders.Location)) : picLeaders.Parent = picGradient
        picTeam.Location = picGradient.PointToClient(Me.PointToScreen(picTeam.Location)) : picTeam.Parent = picGradient
        picOpponent.Location = picGradient.PointToClient(Me.PointToScreen(picOpponent.Location)) : picOpponent.Parent = picGradient

        ' The header labels and the twelve team and opponent average labels get the same
        ' conversion and reparenting; from here on the Left that UpdateBottomWidget gives the
        ' average labels is measured inside picGradient.
        labTeamName.Location = picGradient.PointToClient(Me.PointToScreen(labTeamName.Location)) : labTeamName.Parent = picGradient
        labRecord.Location = picGradient.PointToClient(Me.PointToScreen(labRecord.Location)) : labRecord.Parent = picGradient
        labWinPct.Location = picGradient.PointToClient(Me.PointToScreen(labWinPct.Location)) : labWinPct.Parent = picGradient
        labRPI.Location = picGradient.PointToClient(Me.PointToScreen(labRPI.Location)) : labRPI.Parent = picGradient
        labRank.Location = picGradient.PointToClient(Me.PointToScreen(labRank.Location)) : labRank.Parent = picGradient
        labHomeRecord.Location = picGradient.PointToClient(Me.PointToScreen(labHomeRecord.Location)) : labHomeRecord.Parent = picGradient
        labAwayRecord.Location = picGradient.PointToClient(Me.PointToScreen(labAwayRecord.Location)) : labAwayRecord.Parent = picGradient
        labTeamPPG.Location = picGradient.PointToClient(Me.PointToScreen(labTeamPPG.Location)) : labTeamPPG.Parent = picGradient
        labTeamAPG.Location = picGradient.PointToClient(Me.PointToScreen(labTeamAPG.Location)) : labTeamAPG.Parent = picGradient
        labTeamRPG.Location = picGradient.PointToClient(Me.PointToScreen(labTeamRPG.Location)) : labTeamRPG.Parent = picGradient
        labTeamSPG.Location = picGradient.PointToClient(Me.PointToScreen(labTeamSPG.Location)) : labTeamSPG.Parent = picGradient
        labTeamBPG.Location = picGradient.PointToClient(Me.PointToScreen(labTeamBPG.Location)) : labTeamBPG.Parent = picGradient
        labTeamTOPG.Location = picGradient.PointToClient(Me.PointToScreen(labTeamTOPG.Location)) : labTeamTOPG.Parent = picGradient
        labOppPPG.Location = picGradient.PointToClient(Me.PointToScreen(labOppPPG.Location)) : labOppPPG.Parent = picGradient
        labOppAPG.Location = picGradient.PointToClient(Me.PointToScreen(labOppAPG.Location)) : labOppAPG.Parent = picGradient
        labOppRPG.Location = picGradient.PointToClient(Me.PointToScreen(labOppRPG.Location)) : labOppRPG.Parent = picGradient
        labOppSPG.Location = picGradient.PointToClient(Me.PointToScreen(labOppSPG.Location)) : labOppSPG.Parent = picGradient
        labOppBPG.Location = picGradient.PointToClient(Me.PointToScreen(labOppBPG.Location)) : labOppBPG.Parent = picGradient
        labOppTOPG.Location = picGradient.PointToClient(Me.PointToScreen(labOppTOPG.Location)) : labOppTOPG.Parent = picGradient

        ' The six per-game leader labels are moved the same way, completing the set that
        ' UpdateBottomWidget and UpdateTeamStats fill.
        labTeamPPGLeader.Location = picGradient.PointToClient(Me.PointToScreen(labTeamPPGLeader.Location)) : labTeamPPGLeader.Parent = picGradient
        labTeamAPGLeader.Location = picGradient.PointToClient(Me.PointToScreen(labTeamAPGLeader.Location)) : labTeamAPGLeader.Parent = picGradient
        labTeamRPGLeader.Location = picGradient.PointToClient(Me.PointToScreen(labTeamRPGLeader.Location)) : labTeamRPGLeader.Parent = picGradient
        labTeamSPGLeader.Location = picGradient.PointToClient(Me.PointToScreen(labTeamSPGLeader.Location)) : labTeamSPGLeader.Parent = picGradient
        labTeamBPGLeader.Location = picGradient.PointToClient(Me.PointToScreen(labTeamBPGLeader.Location)) : labTeamBPGLeader.Parent = picGradient
        labTeamTOPGLeader.Location = picGradient.PointToClient(Me.PointToScreen(labTeamTOPGLeader.Location)) : labTeamTOPGLeader.Parent = picGradient
        ' Filling the labels last means the first display already has team data and the column
        ' layout for the new width.
        UpdateBottomWidget()
    End Sub
    ''' <summary>
    ''' Positions the team and opponent stat columns for the current form width. It then either
    ''' fills every label from the loaded team, or blanks them all when no team is loaded.
    ''' </summary>
    Public Sub UpdateBottomWidget()
        ' ltTemp is the loaded team, read once from TeamList and used for all header labels.
        Dim ltTemp As clsTeam

        ' At exactly 1014 pixels wide the columns use fixed positions: the team block at 591 with
        ' its values at 740, and the opponent block at 806 with its values at 954.
        If Me.Width = 1014 Then
            picTeam.Left = 591
            labTeamPPG.Left = 740
            labTeamAPG.Left = 740
            labTeamRPG.Left = 740
            labTeamBPG.Left = 740
            labTeamSPG.Left = 740
            labTeamTOPG.Left = 740
            picOpponent.Left = 806
            labOppPPG.Left = 954
            labOppAPG.Left = 954
            labOppRPG.Left = 954
            labOppBPG.Left = 954
            labOppSPG.Left = 954
            labOppTOPG.Left = 954
        Else
            ' At any other width both blocks shift right by a share of the width, truncated by
            ' Int. At 1280 wide, picTeam goes to Int(64) + 591 = 655 with values at 805, and
            ' picOpponent to Int(128) + 806 = 934 with values at 1084. Without the 1014 branch,
            ' that width would give 641 and 907.
            picTeam.Left = Int(Me.Width * 0.05) + 591
            labTeamPPG.Left = picTeam.Left + 150
            labTeamAPG.Left = picTeam.Left + 150
            labTeamRPG.Left = picTeam.Left + 150
            labTeamBPG.Left = picTeam.Left + 150
            labTeamSPG.Left = picTeam.Left + 150
            labTeamTOPG.Left = picTeam.Left + 150
            picOpponent.Left = Int(Me.Width * 0.1) + 806
            labOppPPG.Left = picOpponent.Left + 150
            labOppAPG.Left = picOpponent.Left + 150
            labOppRPG.Left = picOpponent.Left + 150
            labOppBPG.Left = picOpponent.Left + 150
            labOppSPG.Left = picOpponent.Left + 150
            labOppTOPG.Left = picOpponent.Left + 150
        End If

        ' TeamLoaded is used as an index into TeamList and TeamStatsList, so only a positive value
        ' counts as a loaded team; zero or less falls to the branch that blanks the strip.
        If League.TeamLoaded > 0 Then
            ltTemp = TeamList.Item(League.TeamLoaded)

            ' PrimeColor and SecondColor are OLE colors, converted with ColorTranslator.FromOle
            ' before use as the form and label colors.
            Me.BackColor = System.Drawing.ColorTranslator.FromOle(ltTemp.PrimeColor)
            ' The current logo is kept aside so it can be disposed after the new one is in place,
            ' since an image from Bitmap.FromFile holds its file open until disposed.
            Dim imgOld As System.Drawing.Image = imgLogo.Image
            ' The logo path is the league's logo path joined directly to the team's logo path,
            ' with no separator added here; a missing file leaves the logo empty instead of
            ' letting FromFile raise.
            If fileExists(League.GetLogoPath & ltTemp.GetLogoPath) = True Then
                imgLogo.Image = System.Drawing.Bitmap.FromFile(League.GetLogoPath & ltTemp.GetLogoPath)
            Else
                imgLogo.image = Nothing
            End If
            ' Only an image that was shown before and is no longer shown is disposed, so a reload
            ' never disposes the picture now on screen.
            If imgOld IsNot Nothing AndAlso imgOld IsNot imgLogo.Image Then imgOld.Dispose()
            labTeamName.Text = ltTemp.GetSchoolName & " " & ltTemp.GetMascotName
            labTeamName.ForeColor = System.Drawing.ColorTranslator.FromOle(ltTemp.SecondColor)

            ' Overall record followed by conference record in parentheses; 20 wins, 8 losses and
            ' an 11-5 conference mark show as 20-8 (11-5).
            labRecord.Text = CStr(ltTemp.Wins) & "-" & CStr(ltTemp.Losses) & " (" & CStr(ltTemp.ConfWins) & "-" & CStr(ltTemp.ConfLosses) & ")"
            ' WinPct is divided by 1000 before formatting, so a stored 714 shows as .714 and 1000
            ' as 1.000; the format has no leading zero.
            labWinPct.Text = Format(ltTemp.WinPct / 1000, ".000")
            ' RPI rank first, then the RPI value to four places, for example 12 (0.5873).
            labRPI.Text = CStr(ltTemp.RPIRank) & " (" & Format(ltTemp.RPI, "0.0000") & ")"

            ' A Rank of zero or less shows as N/R instead of a number.
            If ltTemp.Rank > 0 Then
                labRank.Text = CStr(ltTemp.Rank)
            Else
                labRank.Text = "N/R"
            End If
            labHomeRecord.Text = CStr(ltTemp.HomeWins) & " - " & CStr(ltTemp.HomeLosses)
            labAwayRecord.Text = CStr(ltTemp.AwayWins) & " - " & CStr(ltTemp.AwayLosses)

            ' UpdateTeamStats reads the team again through League.TeamLoaded, so it is called only
            ' inside this branch, where that index is positive.
            ltTemp = Nothing
            UpdateTeamStats()
        Else
            ' With no team loaded every label is cleared and the logo removed; the leader labels
            ' are left empty here, whereas UpdateTeamStats writes N/A for a leader it cannot find.
            Me.BackColor = Color.Black
            imgLogo.Image = Nothing
            labTeamName.Text = "none"
            labRecord.Text = ""
            labWinPct.Text = ""
            labRPI.Text = ""
            labRank.Text = ""
            labHomeRecord.Text = ""
            labAwayRecord.Text = ""

            labTeamPPG.Text = ""
            labTeamAPG.Text = ""
            labTeamRPG.Text = ""
            labTeamBPG.Text = ""
            labTeamSPG.Text = ""
            labTeamTOPG.Text = ""

            labOppPPG.Text = ""
            labOppAPG.Text = ""
            labOppRPG.Text = ""
            labOppBPG.Text = ""
            labOppSPG.Text = ""
            labOppTOPG.Text = ""

            labTeamPPGLeader.Text = ""
            labTeamAPGLeader.Text = ""
            labTeamRPGLeader.Text = ""
            labTeamSPGLeader.Text = ""
            labTeamBPGLeader.Text = ""
            labTeamTOPGLeader.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills the twelve average labels for the loaded team and its opponents, appends the team's
    ''' league rank in each category, then names the roster's leader in six per-game stats. Each
    ''' rank is found the same way: compute every team's per-game value, sort team numbers alongside
    ''' the values, and read off the loaded team's position. League.TeamLoaded must be a valid
    ''' positive team index.
    ''' </summary>
    Private Sub UpdateTeamStats()
        Dim mpcount As Short, iNumTeams As Short, i As Short
        Dim mplayer As Integer
        Dim msortsec, iStart As Short
        ' Both arrays have slots 0 to 352 and only 1 to NumTeams is used, so a league of more than
        ' 352 teams would index past the end. The value array is Object, so comparisons and
        ' assignments on it are late-bound under Option Strict Off.
        Dim balTeamSorted(352) As Object
        Dim msort As Object
        Dim balTeamListOrder(352) As Short
        Dim mpindex As Short
        Dim maxppg As Object

        ' Team numbers start at 1, matching the indexes read from TeamStatsList in the loops
        ' below.
        iStart = 1
        iNumTeams = League.NumTeams
        ' Every average divides a season total by the team's games played, TeamG, and the opponent
        ' totals use the same divisor; 1540 points in 20 games shows as 77.0.
        If TeamStatsList.Item(League.TeamLoaded).TeamG <> 0 Then
            labTeamPPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamPoints / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamAPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamAssists / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            ' Rebounds per game combine offensive and defensive rebounds before dividing.
            labTeamRPG.Text = Format((TeamStatsList.Item(League.TeamLoaded).TeamOffRebounds + TeamStatsList.Item(League.TeamLoaded).TeamDefRebounds) / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamBPG.Text = Format((TeamStatsList.Item(League.TeamLoaded).TeamBlocks) / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamSPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamSteals / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labTeamTOPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).TeamTurnovers / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppPPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentPoints / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppAPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentAssists / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppRPG.Text = Format((TeamStatsList.Item(League.TeamLoaded).OpponentOffRebounds + TeamStatsList.Item(League.TeamLoaded).OpponentDefRebounds) / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppBPG.Text = Format((TeamStatsList.Item(League.TeamLoaded).OpponentBlocks) / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppSPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentSteals / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
            labOppTOPG.Text = Format(TeamStatsList.Item(League.TeamLoaded).OpponentTurnovers / TeamStatsList.Item(League.TeamLoaded).TeamG, "0.0")
        Else
            ' With no games played every average shows 0.0, avoiding a division by zero; the rank
            ' suffixes are still appended below.
            labTeamPPG.Text = "0.0"
            labTeamAPG.Text = "0.0"
            labTeamRPG.Text = "0.0"
            labTeamBPG.Text = "0.0"
            labTeamSPG.Text = "0.0"
            labTeamTOPG.Text = "0.0"
            labOppPPG.Text = "0.0"
            labOppAPG.Text = "0.0"
            labOppRPG.Text = "0.0"
            labOppBPG.Text = "0.0"
            labOppSPG.Text = "0.0"
            labOppTOPG.Text = "0.0"
        End If

        ' Points per game for every team, with 0 for a team with no games. balTeamListOrder holds
        ' each slot's team number so it can follow its value through the sort.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).TeamPoints / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        ' A bubble sort into descending order: NumTeams full passes, each swapping adjacent pairs
        ' whose left value is smaller and moving the team number with it. Swaps happen only on
        ' strict inequality, so tied teams keep their team-number order: if teams 3 and 7 both
        ' average 70.0, team 3 ranks ahead.
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) < balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        ' mpcount rises in step with i, so it equals the sorted position; a loaded team in
        ' position 5 gets (5) appended, as in 77.0 (5). If NumTeams is zero no suffix is added.
        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labTeamPPG.Text = labTeamPPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Assists per game, ranked highest first by the same fill, sort and lookup.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).TeamAssists / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) < balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labTeamAPG.Text = labTeamAPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Rebounds per game, offensive plus defensive, ranked highest first.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = (TeamStatsList.Item(i).TeamOffRebounds + TeamStatsList.Item(i).TeamDefRebounds) / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) < balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labTeamRPG.Text = labTeamRPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Blocks per game, ranked highest first.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = (TeamStatsList.Item(i).TeamBlocks) / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) < balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labTeamBPG.Text = labTeamBPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Steals per game, ranked highest first.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).TeamSteals / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) < balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labTeamSPG.Text = labTeamSPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Turnovers per game are ranked the other way, so the team with the fewest turnovers is 1;
        ' a team with no games counts as 0 and sorts to the top of this list.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).TeamTurnovers / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                ' Greater-than here turns the sort ascending; the tie rule is the same, with lower
                ' team numbers first.
                If balTeamSorted(msortsec) > balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labTeamTOPG.Text = labTeamTOPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Points allowed per game, ranked ascending, so the team allowing the fewest points is 1.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).OpponentPoints / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) > balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labOppPPG.Text = labOppPPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Opponent assists per game, ranked ascending.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).OpponentAssists / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) > balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labOppAPG.Text = labOppAPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Opponent rebounds per game, offensive plus defensive, ranked ascending.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = (TeamStatsList.Item(i).OpponentOffRebounds + TeamStatsList.Item(i).OpponentDefRebounds) / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) > balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labOppRPG.Text = labOppRPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Opponent blocks per game, ranked ascending.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = (TeamStatsList.Item(i).OpponentBlocks) / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) > balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labOppBPG.Text = labOppBPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Opponent steals per game, ranked ascending.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).OpponentSteals / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) > balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labOppSPG.Text = labOppSPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Opponent turnovers per game go back to descending order, so the team whose opponents
        ' turn the ball over most is 1.
        For i = iStart To iNumTeams
            If TeamStatsList.Item(i).TeamG > 0 Then
                balTeamSorted(i) = TeamStatsList.Item(i).OpponentTurnovers / TeamStatsList.Item(i).TeamG
            Else
                balTeamSorted(i) = 0
            End If
            balTeamListOrder(i) = i
        Next
        For i = iStart To iNumTeams
            For msortsec = iStart To iNumTeams - 1
                If balTeamSorted(msortsec) < balTeamSorted(msortsec + 1) Then
                    msort = balTeamSorted(msortsec)
                    balTeamSorted(msortsec) = balTeamSorted(msortsec + 1)
                    balTeamSorted(msortsec + 1) = msort
                    mpindex = balTeamListOrder(msortsec)
                    balTeamListOrder(msortsec) = balTeamListOrder(msortsec + 1)
                    balTeamListOrder(msortsec + 1) = mpindex
                End If
            Next msortsec
        Next i

        mpcount = 0
        For i = iStart To iNumTeams
            mpcount = mpcount + 1
            If balTeamListOrder(i) = League.TeamLoaded Then
                labOppTOPG.Text = labOppTOPG.Text & " (" & CStr(mpcount) & ")"
            End If
        Next

        ' Leader search: walks roster slots 1 to NumPlayers, maps each slot to a player number
        ' with GetCurrentPlayers, and reads that player's PPG from CurrentStatsList. maxppg starts
        ' at 0 and is reused as the running best for all six stats below.
        maxppg = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            ' Only a strictly higher value replaces the best, so among tied players the one in the
            ' earlier roster slot wins, and a player at 0 is never chosen.
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).PPG > maxppg Then
                maxppg = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).PPG
                mplayer = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i
        ' A best above 0 means mplayer was assigned in this same loop, so the PlayerList lookup
        ' names this stat's leader even though mplayer is not reset between stats; otherwise the
        ' label shows N/A. The text is first name, last name, then the value, ending for example
        ' in - 18.4.
        If maxppg > 0 Then
            labTeamPPGLeader.Text = PlayerList.Item(mplayer).GetFirstName & " " & PlayerList.Item(mplayer).GetLastName & " - " & Format(maxppg, "0.0")
        Else
            labTeamPPGLeader.Text = "N/A"
        End If

        ' Assists per game leader, by the same rule.
        maxppg = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).APG > maxppg Then
                maxppg = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).APG
                mplayer = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i
        If maxppg > 0 Then
            labTeamAPGLeader.Text = PlayerList.Item(mplayer).GetFirstName & " " & PlayerList.Item(mplayer).GetLastName & " - " & Format(maxppg, "0.0")
        Else
            labTeamAPGLeader.Text = "N/A"
        End If

        ' Rebounds per game leader.
        maxppg = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).RPG > maxppg Then
                maxppg = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).RPG
                mplayer = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i
        If maxppg > 0 Then
            labTeamRPGLeader.Text = PlayerList.Item(mplayer).GetFirstName & " " & PlayerList.Item(mplayer).GetLastName & " - " & Format(maxppg, "0.0")
        Else
            labTeamRPGLeader.Text = "N/A"
        End If

        ' Blocks per game leader.
        maxppg = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).BPG > maxppg Then
                maxppg = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).BPG
                mplayer = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i
        If maxppg > 0 Then
            labTeamBPGLeader.Text = PlayerList.Item(mplayer).GetFirstName & " " & PlayerList.Item(mplayer).GetLastName & " - " & Format(maxppg, "0.0")
        Else
            labTeamBPGLeader.Text = "N/A"
        End If

        ' Steals per game leader.
        maxppg = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).SPG > maxppg Then
                maxppg = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).SPG
                mplayer = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i
        If maxppg > 0 Then
            labTeamSPGLeader.Text = PlayerList.Item(mplayer).GetFirstName & " " & PlayerList.Item(mplayer).GetLastName & " - " & Format(maxppg, "0.0")
        Else
            labTeamSPGLeader.Text = "N/A"
        End If

        ' The turnovers per game leader also takes the highest value, unlike the turnover ranking
        ' above, which puts the lowest first.
        maxppg = 0
        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).TOPG > maxppg Then
                maxppg = CurrentStatsList.Item(TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)).TOPG
                mplayer = TeamList.Item(League.TeamLoaded).GetCurrentPlayers(i)
            End If
        Next i
        If maxppg > 0 Then
            labTeamTOPGLeader.Text = PlayerList.Item(mplayer).GetFirstName & " " & PlayerList.Item(mplayer).GetLastName & " - " & Format(maxppg, "0.0")
        Else
            labTeamTOPGLeader.Text = "N/A"
        End If
    End Sub

End Class
