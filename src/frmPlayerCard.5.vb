' Fills a player card form for the player whose key is in txtPID.Text. ShowCard reads that
' player's record from PlayerList and writes identity, scholarship, injury, team branding, photo
' and season averages to the form's controls. It then calls ShowRatings and the other Show and
' Fill routines, and makes the form visible only after they have all run. ShowRatings sizes
' fifteen current and fifteen potential rating bars from the same record, scaled to the league's
' display mode. ClearImage disposes a picture box's old image before a new one is loaded, so
' repeated showings release the image files that Image.FromFile keeps open.
Imports System.Windows.Forms

Partial Public Class frmPlayerCard
    Inherits LoadOnceForm

    Dim intCheckStart As Short           'the position to set the arrow at
    Dim bCheckOrder As Boolean           'order status

    Dim intPlayerID As Integer           'the player being shown

    'this array holds the bars displaying offense/defense ratings, for use in the loop below
    Dim bars As PictureBox()
    'this array holds the ratings labels, for use in a loop below
    Dim labs As Label()

    'this array holds the bars displaying offense/defense ratings, for use in the loop below
    Dim potbars As PictureBox()
    'this array holds the ratings labels, for use in a loop below
    Dim potlabs As Label()

    ''' <summary>
    ''' Precondition: txtPID.Text must be a key present in both PlayerList and CurrentStatsList,
    ''' because every lookup here and in ShowRatings uses that text rather than intPlayerID. The two
    ''' arguments are only stored in the fields above; nothing in this routine draws from them.
    ''' </summary>
    Public Sub ShowCard(ByVal intStart As Short, ByVal bOrder As Boolean)
        intCheckStart = intStart
        bCheckOrder = bOrder

        Dim intEndurance As Short
        Dim intTeamID As Short = PlayerList.Item(txtPID.Text).TeamID
        Dim intScoring As Short

        With PlayerList.Item(txtPID.Text)
            ' Keeps the player's unique id in the field while the rest of the card goes on reading
            ' the record through the text key.
            intPlayerID = .UniquePID
            labPlayerName.Text = .GetFirstName & " " & .GetLastName
            labPosNum.Text = ConvertPosition(.Position) & " #" & .JerseyNum
            labHeight.Text = .GetDisplayHeight
            labWeight.Text = .Weight & " lbs"
            labAge.Text = CStr(.Age)
            labExp.Text = ConvertToYear(.Experience)
            labHometown.Text = .GetHomeTown & ", " & .GetHomeState
            labHighSchool.Text = .GetHighSchool
            labGPA.Text = Format(.GPA, "0.0")
            ' The offer button appears only for a player without a scholarship, and only when two
            ' things hold. First, the loaded team's coach at index 1 is the loaded user, or no
            ' user is loaded (UserLoaded = 0). Second, that team has at least one scholarship
            ' left.
            If .Scholarship Then
                labGPA.Text = labGPA.Text & "  - on scholarship"
                butOfferScholarship.Visible = False
            ElseIf (TeamList.Item(League.TeamLoaded).GetCoachID(1) = UserLoaded Or UserLoaded = 0) AndAlso TeamList.Item(League.TeamLoaded).ScholarshipsAvail > 0 Then
                butOfferScholarship.Visible = True
            Else
                butOfferScholarship.Visible = False
            End If

            'injury status
            If .InjuryID > 0 Then
                labStatus.ForeColor = Color.Red
                ' Once at least half of InjuryLength has passed, or more than 30 days, the card
                ' shows the injury's base effects as Int(EffEndurance/2) + Int(EffScoring/2). For
                ' example, 60 and 40 give 30 + 20 = 50%.
                If .TimeInjured / .InjuryLength >= 0.5 Or .TimeInjured > 30 Then
                    labStatus.Text = InjuryList.Item(.InjuryID).GetInjuryName & " (" & Int(100 * (InjuryList.Item(.InjuryID).EffEndurance / 100) / 2) + Int(InjuryList.Item(.InjuryID).EffScoring / 2) & "% - " & .TimeInjured & " days)"
                Else
                    ' Earlier in the injury, each effect moves linearly from 100 at day 0 down to
                    ' the base effect at the halfway point. With InjuryLength 20, TimeInjured 5
                    ' and EffEndurance 60: half is 10, the factor is (10-5)/10 = 0.5, and 40*0.5 +
                    ' 60 = 80. EffScoring 40 gives 60*0.5 + 40 = 70. The label then reads 40 + 35
                    ' = 75%.
                    intEndurance = Int((100 - InjuryList.Item(.InjuryID).EffEndurance) * ((.InjuryLength / 2 - .TimeInjured) / (.InjuryLength / 2))) + InjuryList.Item(.InjuryID).EffEndurance
                    intScoring = Int((100 - InjuryList.Item(.InjuryID).EffScoring) * ((.InjuryLength / 2 - .TimeInjured) / (.InjuryLength / 2))) + InjuryList.Item(.InjuryID).EffScoring
                    labStatus.Text = InjuryList.Item(.InjuryID).GetInjuryName & " (" & Int(100 * (intEndurance / 100) / 2) + Int(intScoring / 2) & "% - " & .TimeInjured & " days)"
                End If
            Else
                labStatus.ForeColor = Color.White
                labStatus.Text = "OK"
            End If

            ' Lays the labels out left to right with 5-pixel gaps using their current widths, so
            ' this has to come after labPlayerName and labPosNum get their text.
            labPosNum.Left = labPlayerName.Left + labPlayerName.Width + 5
            labTeamName.Left = labPosNum.Left + labPosNum.Width + 5

            'logos and colors
            ClearImage(imgLogo0)
            ClearImage(imgLogo1)
            ' A player with a team gets that team's logo and primary colour. Otherwise the league
            ' logo comes from the "assn/" subfolder on a black header. Each box loads its own
            ' Image from the file, so ClearImage can dispose each one independently later.
            If .TeamID > 0 Then
                If fileExists(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath) Then
                    imgLogo0.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath)
                    imgLogo1.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath)
                Else
                    imgLogo0.Image = Nothing
                    imgLogo1.Image = Nothing
                End If
                imgHeaderL.BackColor = ColorTranslator.FromOle(TeamList.Item(.TeamID).PrimeColor)
            Else
                If fileExists(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath) Then
                    imgLogo0.Image = Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                    imgLogo1.Image = Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                Else
                    imgLogo0.Image = Nothing
                    imgLogo1.Image = Nothing
                End If
                imgHeaderL.BackColor = Color.Black
            End If

            'player photo
            ClearImage(imgPlayer)
            ' A missing photo file leaves the box empty instead of raising an error from
            ' Image.FromFile.
            If fileExists(League.GetPhotoPath & .GetPhoto) Then
                imgPlayer.Image = Image.FromFile(League.GetPhotoPath & .GetPhoto)
            Else
                imgPlayer.Image = Nothing
            End If

            ' Team names and the dial button are filled only when the player has a team and a
            ' coach is loaded. Otherwise both labels are blanked and the dial is disabled.
            If .TeamID > 0 And League.CoachLoaded > 0 Then
                labTeamName.Text = TeamList.Item(.TeamID).GetSchoolName & " " & TeamList.Item(.TeamID).GetMascotName
                labTeam.Text = TeamList.Item(.TeamID).GetSchoolName
                ' The school name on the background form is shown only when that form is wider
                ' than 1018 pixels plus the label's width. It is then right-aligned 4 pixels from
                ' the form's right edge.
                If My.Forms.frmBackground.Width > 1018 + labTeam.Width Then
                    labTeam.ForeColor = ColorTranslator.FromOle(TeamList.Item(.TeamID).SecondColor)
                    labTeam.Left = My.Forms.frmBackground.Width - labTeam.Width - 4
                    labTeam.Visible = True
                Else
                    labTeam.Visible = False
                End If
                ' Only the coach at index 1 of the player's team gets an enabled dial button, with
                ' image 0. Everyone else gets image 2 on a disabled button.
                If TeamList.Item(.TeamID).GetCoachID(1) = League.CoachLoaded Then
                    butDial.Enabled = True
                    butDial.Image = CallImages.Images(0)
                Else
                    butDial.Enabled = False
                    butDial.Image = CallImages.Images(2)
                End If
            Else
                labTeamName.Text = ""
                labTeam.Text = ""
                labTeam.Visible = False
                butDial.Enabled = False
                butDial.Image = CallImages.Images(2)
            End If

            'season averages
            labPPG.Text = Format(CurrentStatsList.Item(txtPID.Text).PPG, "0.0")
            ' Each average is read from CurrentStatsList under the same text key and formatted to
            ' one decimal place.
            labAPG.Text = Format(CurrentStatsList.Item(txtPID.Text).APG, "0.0")
            labRPG.Text = Format(CurrentStatsList.Item(txtPID.Text).RPG, "0.0")
            labBPG.Text = Format(CurrentStatsList.Item(txtPID.Text).BPG, "0.0")
            labSPG.Text = Format(CurrentStatsList.Item(txtPID.Text).SPG, "0.0")
        End With

        ' These routines run after the header is filled, and the form is made visible only when
        ' all of them have finished.
        ShowRatings()
        FillCareerStats()
        ShowGameLog()
        ShowAwards()
        ShowTransactions()
        ShowInterest()
        ShowMorale()
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' The labs and bars arrays take the values fetched with argument 3, and potlabs and potbars
    ''' take those fetched with argument 4. Index 0 to 14 maps to the same rating in both sets, in
    ''' the order of the comments below.
    ''' </summary>
    Private Sub ShowRatings()
        Dim i As Short
        Dim intLevel As Short

        'first, hide all the labels
        If League.NoRatings = True Then
            ' The NoRatings setting only toggles this image; the bars below are still filled and
            ' shown either way.
            imgNoRatings.Visible = True
        Else
            imgNoRatings.Visible = False
        End If
        'set highest value for ratings to be displayed
        If League.DisplayMode = 0 Then intLevel = 10 Else intLevel = 100
        ' Resets all thirty rows to hidden at the full width of 75 before any values are written.
        For i = 0 To 14
            labs(i).Visible = False
            bars(i).Visible = False
            bars(i).Width = 75

            potlabs(i).Visible = False
            potbars(i).Visible = False
            potbars(i).Width = 75
        Next i

        'now recalculate bar and text pictures
        With PlayerList.Item(txtPID.Text)
            'set labels

            'FG I
            labs(0).Text = .GetFGI(3).ToString
            'set bars
            'divide value by 10, multiply by 75
            bars(0).Width = Int((.GetFGI(3) / intLevel) * 75)

            'FG J
            'set labels
            labs(1).Text = .GetFGJ(3).ToString
            'set bars
            'divide value by 10, multiply by 75
            bars(1).Width = Int((.GetFGJ(3) / intLevel) * 75)

            'FT
            labs(2).Text = .GetFT(3).ToString
            bars(2).Width = Int((.GetFT(3) / intLevel) * 75)
            'scoring
            labs(3).Text = .GetScoring(3).ToString
            bars(3).Width = Int((.GetScoring(3) / intLevel) * 75)
            'passing
            labs(4).Text = .GetPassing(3).ToString
            bars(4).Width = Int((.GetPassing(3) / intLevel) * 75)
            'handling
            labs(5).Text = .GetHandling(3).ToString
            bars(5).Width = Int((.GetHandling(3) / intLevel) * 75)
            'o. reb
            labs(6).Text = .GetOReb(3).ToString
            bars(6).Width = Int((.GetOReb(3) / intLevel) * 75)
            'd. reb
            labs(7).Text = .GetDReb(3).ToString
            bars(7).Width = Int((.GetDReb(3) / intLevel) * 75)
            'defense
            labs(8).Text = .GetDefender(3).ToString
            bars(8).Width = Int((.GetDefender(3) / intLevel) * 75)
            'block
            labs(9).Text = .GetBlock(3).ToString
            bars(9).Width = Int((.GetBlock(3) / intLevel) * 75)
            'steal
            labs(10).Text = .GetSteal(3).ToString
            bars(10).Width = Int((.GetSteal(3) / intLevel) * 75)
            'dfl
            labs(11).Text = .GetDrawFoul(3).ToString
            bars(11).Width = Int((.GetDrawFoul(3) / intLevel) * 75)
            'disc
            labs(12).Text = .GetDiscipline(3).ToString
            bars(12).Width = Int((.GetDiscipline(3) / intLevel) * 75)
            'iq
            labs(13).Text = .GetBballIQ(3).ToString
            bars(13).Width = Int((.GetBballIQ(3) / intLevel) * 75)
            'ath
            labs(14).Text = .GetAthletic(3).ToString
            bars(14).Width = Int((.GetAthletic(3) / intLevel) * 75)

            'set labels

            'FG I
            potlabs(0).Text = .GetFGI(4).ToString
            'set potbars
            'divide value by 10, multiply by 75
            potbars(0).Width = Int((.GetFGI(4) / intLevel) * 75)

            'FG J
            'set labels
            potlabs(1).Text = .GetFGJ(4).ToString
            'set potbars
            'divide value by 10, multiply by 75
            potbars(1).Width = Int((.GetFGJ(4) / intLevel) * 75)

            'FT
            potlabs(2).Text = .GetFT(4).ToString
            ' From here on, each potential bar uses the same intLevel scale as its current bar, so
            ' the two sets stay directly comparable.
            potbars(2).Width = Int((.GetFT(4) / intLevel) * 75)
            'scoring
            potlabs(3).Text = .GetScoring(4).ToString
            potbars(3).Width = Int((.GetScoring(4) / intLevel) * 75)
            'passing
            potlabs(4).Text = .GetPassing(4).ToString
            potbars(4).Width = Int((.GetPassing(4) / intLevel) * 75)
            'handling
            potlabs(5).Text = .GetHandling(4).ToString
            potbars(5).Width = Int((.GetHandling(4) / intLevel) * 75)
            'o. reb
            potlabs(6).Text = .GetOReb(4).ToString
            potbars(6).Width = Int((.GetOReb(4) / intLevel) * 75)
            'd. reb
            potlabs(7).Text = .GetDReb(4).ToString
            potbars(7).Width = Int((.GetDReb(4) / intLevel) * 75)
            'defense
            potlabs(8).Text = .GetDefender(4).ToString
            potbars(8).Width = Int((.GetDefender(4) / intLevel) * 75)
            'block
            potlabs(9).Text = .GetBlock(4).ToString
            potbars(9).Width = Int((.GetBlock(4) / intLevel) * 75)
            'steal
            potlabs(10).Text = .GetSteal(4).ToString
            potbars(10).Width = Int((.GetSteal(4) / intLevel) * 75)
            'dfl
            potlabs(11).Text = .GetDrawFoul(4).ToString
            potbars(11).Width = Int((.GetDrawFoul(4) / intLevel) * 75)
            'disc
            potlabs(12).Text = .GetDiscipline(4).ToString
            potbars(12).Width = Int((.GetDiscipline(4) / intLevel) * 75)
            'iq
            potlabs(13).Text = .GetBballIQ(4).ToString
            potbars(13).Width = Int((.GetBballIQ(4) / intLevel) * 75)
            'ath
            potlabs(14).Text = .GetAthletic(4).ToString
            potbars(14).Width = Int((.GetAthletic(4) / intLevel) * 75)

        End With

        'now, set only the needed number visible
        For i = 0 To 14
            ' All fifteen rows in both sets are shown again once every width and label is set.
            labs(i).Visible = True
            bars(i).Visible = True

            potlabs(i).Visible = True
            potbars(i).Visible = True
        Next i

    End Sub

    ''' <summary>
    ''' Detaches the image before disposing it, so the box never holds a disposed Image. An empty
    ''' box is left as it is.
    ''' </summary>
    Private Sub ClearImage(ByVal box As PictureBox)
        If box.Image IsNot Nothing Then
            Dim old As Image = box.Image
            box.Image = Nothing
            old.Dispose()
        End If
    End Sub

End Class
