' Shows the loaded coach's profile and team on this form and on the shared top bar. DisplayCoach
' refreshes the top bar, then the coach's photo, contract figures, rating words and rating bars,
' and calls CheckEmail last. FillForm calls ShowNews and CheckMag, then shows the coach's team
' record, RPI and rank and calls LoadTeamStats, or blanks those labels when the coach has no team.
' Both methods index CoachList with League.CoachLoaded and replace each image by loading the new
' one first, then disposing the old one.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    Public Sub DisplayCoach()

        ' The top bar is updated only when a coach is loaded, but everything after this block
        ' still reads CoachList.Item(League.CoachLoaded) whatever its value.
        If League.CoachLoaded > 0 Then
            ' A TeamID above zero means the coach has a team, yet the figures below are read from
            ' League.TeamLoaded rather than from this TeamID.
            If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
                With frmTopBar
                    ' The old image is held so it can be disposed after the new one is in place;
                    ' disposing it while the PictureBox still shows it could fail on the next
                    ' paint, and an image from Bitmap.FromFile keeps its file open until disposed.
                    Dim oldLogo As System.Drawing.Image = .imgSmallLogo.Image
                    If fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath) Then
                        .imgSmallLogo.Image = System.Drawing.Bitmap.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
                    Else
                        .imgSmallLogo.Image = Nothing
                    End If
                    If oldLogo IsNot Nothing Then oldLogo.Dispose()
                    ' For 20-5 overall and 10-2 in conference this shows "(20-5, 10-2)".
                    .labRecord.Text = "(" & TeamList.Item(League.TeamLoaded).Wins & "-" & TeamList.Item(League.TeamLoaded).Losses & ", " & TeamList.Item(League.TeamLoaded).ConfWins & "-" & TeamList.Item(League.TeamLoaded).ConfLosses & ")"
                    .labRPI.Text = TeamList.Item(League.TeamLoaded).RPIRank
                    ' A rank of zero or below counts as unranked.
                    If TeamList.Item(League.TeamLoaded).Rank > 0 Then
                        .labRank.Text = "#" & TeamList.Item(League.TeamLoaded).Rank
                    Else
                        .labRank.Text = "N/R"
                    End If
                End With
            Else
                ' A coach with no team gets the league logo and empty record, RPI and rank labels.
                With frmTopBar
                    Dim oldLogo As System.Drawing.Image = .imgSmallLogo.Image
                    If fileExists(League.GetLeagueLogoPath) Then
                        .imgSmallLogo.Image = System.Drawing.Bitmap.FromFile(League.GetLeagueLogoPath)
                    Else
                        .imgSmallLogo.Image = Nothing
                    End If
                    If oldLogo IsNot Nothing Then oldLogo.Dispose()
                    .labRecord.Text = ""
                    .labRPI.Text = ""
                    .labRank.Text = ""
                End With
            End If
        End If

        With CoachList.Item(League.CoachLoaded)

            Dim oldPhoto As System.Drawing.Image = imgCoachPhoto.Image
            If fileExists(League.GetCoachPhotoPath & .GetCoachPhoto) Then
                imgCoachPhoto.Image = System.Drawing.Bitmap.FromFile(League.GetCoachPhotoPath & .GetCoachPhoto)
            Else
                imgCoachPhoto.Image = Nothing
            End If
            If oldPhoto IsNot Nothing Then oldPhoto.Dispose()

            labName.Text = .GetFirstName & vbNewLine & .GetLastName
            labAge.Text = .CoachAge
            labExperience.Text = .CoachExperience
            ' Salary figures get thousands separators, so 250000 shows as "$250,000".
            labContract.Text = "$" & Format(.ContractPerYear, "0,000")
            labContractYears.Text = .ContractYears
            labEarnings.Text = "$" & Format(.CareerEarnings, "0,000")

            ' The job security bar is 8 pixels per point, capped at 80 from 10 up; a rating of 6.5
            ' gives Int(52) = 52. At zero or below the width is left as it was.
            If .FireRating > 0 Then
                If .FireRating >= 10 Then
                    imgJobSecurity.Width = 80
                Else
                    imgJobSecurity.Width = Int(.FireRating * 8)
                End If
            End If

            ' Current and historical reputation are summed before banding; 45 + 30 = 75 gives
            ' "Good", and any sum under 10 gives "Unknown".
            If (.CurrentRep + .HistoricalRep) >= 90 Then
                labRating1.Text = "Excellent"
            ElseIf (.CurrentRep + .HistoricalRep) >= 80 Then
                labRating1.Text = "Very Good"
            ElseIf (.CurrentRep + .HistoricalRep) >= 65 Then
                labRating1.Text = "Good"
            ElseIf (.CurrentRep + .HistoricalRep) >= 50 Then
                labRating1.Text = "Average"
            ElseIf (.CurrentRep + .HistoricalRep) >= 30 Then
                labRating1.Text = "Below Avg."
            ElseIf (.CurrentRep + .HistoricalRep) >= 10 Then
                labRating1.Text = "Poor"
            Else
                labRating1.Text = "Unknown"
            End If

            ' Only exact values 2 to 5 get their own word; 1, 0 or anything above 5 falls through
            ' to "Very Low". Academics, Discipline and Integrity below follow the same rule.
            If .Ambition = 5 Then
                labRating2.Text = "Very High"
            ElseIf .Ambition = 4 Then
                labRating2.Text = "High"
            ElseIf .Ambition = 3 Then
                labRating2.Text = "Average"
            ElseIf .Ambition = 2 Then
                labRating2.Text = "Low"
            Else
                labRating2.Text = "Very Low"
            End If

            If .Academics = 5 Then
                labRating3.Text = "Very High"
            ElseIf .Academics = 4 Then
                labRating3.Text = "High"
            ElseIf .Academics = 3 Then
                labRating3.Text = "Average"
            ElseIf .Academics = 2 Then
                labRating3.Text = "Low"
            Else
                labRating3.Text = "Very Low"
            End If

            If .Discipline = 5 Then
                labRating4.Text = "Very High"
            ElseIf .Discipline = 4 Then
                labRating4.Text = "High"
            ElseIf .Discipline = 3 Then
                labRating4.Text = "Average"
            ElseIf .Discipline = 2 Then
                labRating4.Text = "Low"
            Else
                labRating4.Text = "Very Low"
            End If

            ' Temper is banded by thresholds instead of exact values, so 9 or more is "Very High",
            ' 7 to 8 "High", and 6 gives "Average".
            If .Temper >= 9 Then
                labRating5.Text = "Very High"
            ElseIf .Temper >= 7 Then
                labRating5.Text = "High"
            ElseIf .Temper >= 5 Then
                labRating5.Text = "Average"
            ElseIf .Temper >= 3 Then
                labRating5.Text = "Low"
            Else
                labRating5.Text = "Very Low"
            End If

            If .Integrity = 5 Then
                labRating6.Text = "Very High"
            ElseIf .Integrity = 4 Then
                labRating6.Text = "High"
            ElseIf .Integrity = 3 Then
                labRating6.Text = "Average"
            ElseIf .Integrity = 2 Then
                labRating6.Text = "Low"
            Else
                labRating6.Text = "Very Low"
            End If


            ' Skill bars reach 75 pixels at a skill of 100; an offensive skill of 80 gives Int(75
            ' * 0.8) = 60. Each getter is called with 1.
            imgRatingS1.Width = Int((75 * (.GetOffSkill(1) / 100)))
            imgRatingS2.Width = Int((75 * (.GetDefSkill(1) / 100)))
            imgRatingS3.Width = Int((75 * (.GetRecruiting(1) / 100)))
            imgRatingS4.Width = Int((75 * (.GetScouting(1) / 100)))
            imgRatingS5.Width = Int((75 * (.GetDevPlayer(1) / 100)))

            ' Style preferences sit on a 0 to 10 scale, so a Rotation of 4 gives Int(75 * 0.4) =
            ' 30 pixels.
            imgRatingP1.Width = Int((75 * (.Rotation / 10)))
            imgRatingP2.Width = Int((75 * (.PlayerPref / 10)))
            imgRatingP3.Width = Int((75 * (.DefIntesity / 10)))
            imgRatingP4.Width = Int((75 * (.CrashDefReb / 10)))
            imgRatingP5.Width = Int((75 * (.FullCtD / 10)))
            imgRatingP6.Width = Int((75 * (.ZoneD / 10)))
            imgRatingP7.Width = Int((75 * (.CrashOffReb / 10)))
            imgRatingP8.Width = Int((75 * (.OffPace / 10)))

        End With

        ' The mail check runs only after the whole profile has been drawn.
        CheckEmail()
    End Sub

    Public Sub FillForm()

        Dim CoachTeam As Short

        ShowNews()

        CheckMag()

        ' The team ID is used directly as the TeamList index below.
        CoachTeam = CoachList.Item(League.CoachLoaded).TeamID

        If CoachTeam > 0 Then
            Dim oldLogo As System.Drawing.Image = imgLogo.Image
            If fileExists(League.GetLogoPath & TeamList.Item(CoachTeam).GetLogoPath) Then
                imgLogo.Image = System.Drawing.Bitmap.FromFile(League.GetLogoPath & TeamList.Item(CoachTeam).GetLogoPath)
            Else
                imgLogo.Image = Nothing
            End If
            If oldLogo IsNot Nothing Then oldLogo.Dispose()
            labTeamName.Text = TeamList.Item(CoachTeam).GetSchoolName & " " & TeamList.Item(CoachTeam).GetMascotName
            labRecord.Text = TeamList.Item(CoachTeam).Wins & "-" & TeamList.Item(CoachTeam).Losses & " (" & TeamList.Item(CoachTeam).ConfWins & "-" & TeamList.Item(CoachTeam).ConfLosses & ")"
            ' WinPct is kept as thousandths, so 750 shows as ".750".
            labWinPct.Text = Format(TeamList.Item(CoachTeam).WinPct / 1000, ".000")
            ' A rank of 12 with an RPI of 0.6123 shows as "12 (0.6123)".
            labRPI.Text = TeamList.Item(CoachTeam).RPIRank & " (" & Format(TeamList.Item(CoachTeam).RPI, "0.0000") & ")"
            If TeamList.Item(CoachTeam).Rank > 0 Then
                labRank.Text = TeamList.Item(CoachTeam).Rank
            Else
                labRank.Text = "N/R"
            End If
            labHomeRecord.Text = TeamList.Item(CoachTeam).HomeWins & " - " & TeamList.Item(CoachTeam).HomeLosses
            labAwayRecord.Text = TeamList.Item(CoachTeam).AwayWins & " - " & TeamList.Item(CoachTeam).AwayLosses

            ' LoadTeamStats fills the leader and per-game labels that the no-team branch blanks.
            LoadTeamStats()

        Else
            ' With no team, both the top bar's small logo and this form's logo are captured first,
            ' then cleared, and only then disposed, so neither control keeps a disposed image.
            Dim oldSmallLogo As System.Drawing.Image = frmTopBar.imgSmallLogo.Image
            Dim oldLogo As System.Drawing.Image = imgLogo.Image
            frmTopBar.imgSmallLogo.Image = Nothing
            imgLogo.Image = Nothing
            If oldSmallLogo IsNot Nothing Then oldSmallLogo.Dispose()
            If oldLogo IsNot Nothing Then oldLogo.Dispose()
            labTeamName.Text = ""
            labTeamName.Text = ""
            labRecord.Text = ""
            labWinPct.Text = ""
            labHomeRecord.Text = ""
            labAwayRecord.Text = ""
            labRPI.Text = ""
            labRank.Text = ""
            labTeamPPGLeader.Text = ""
            labTeamAPGLeader.Text = ""
            labTeamRPGLeader.Text = ""
            labTeamBPGLeader.Text = ""
            labTeamSPGLeader.Text = ""
            labTeamTOPGLeader.Text = ""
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
        End If

    End Sub

End Class
