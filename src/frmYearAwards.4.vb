' Fills the year-awards form for the award picked by C7AA1. Winner keys come from the form's
' scalars and arrays, and the details come from PlayerList, TeamList, CoachList, CurrentStatsList,
' ConferenceList and League. BAAAA first records the image in every box that AwardPictures lists,
' stops AwardTimer, blanks the sixth team slot and hides the three award frames. One branch then
' loads pictures from disk, fills the labels of one frame and shows it: values 1 to 8 show
' league-wide winners from a scalar, element 0 or column 0, and 11 to 16 show winners for
' conference B7AAA read at that index. The method ends by disposing each recorded image that no
' listed box still shows, so the snapshot must come before any box changes and the comparison
' after all are set.
Option Strict Off
Option Explicit On
Imports DAO
Partial Public Class frmYearAwards
    Inherits LoadOnceForm

    ''' <summary>
    ''' Redraws the awards panel from form fields alone: C7AA1 picks the branch, B7AAA picks the
    ''' conference, and the winner fields supply the keys. Callers must set these before calling.
    ''' Every call starts from the same state (timer off, InfoCount zero, all frames hidden) and
    ''' ends with at most one frame visible. Keys read from the winner fields go straight into Item
    ''' lookups with no range check, so a key a list does not hold stops the method partway through
    ''' a branch.
    ''' </summary>
    Private Sub BAAAA()
        ' Images shown before this call are kept so that any the chosen award replaces can be
        ' released at the end.
        Dim oldImages As New System.Collections.Generic.List(Of System.Drawing.Image)
        ' AwardPictures builds a fresh array on each call. This loop and the one after the
        ' branches both read it, so they cover the same eighteen boxes. A box with no image adds
        ' Nothing, which the disposal loop skips.
        For Each pic As System.Windows.Forms.PictureBox In AwardPictures()
            oldImages.Add(pic.Image)
        Next
        ' Stopping the timer first means only the five-winner branches (C7AA1 of 7, 8, 15 or 16)
        ' leave it running. Single-player and coach awards, or a C7AA1 with no branch, leave it
        ' off.
        AwardTimer.Enabled = False
        ' InfoCount goes back to zero on every call, before any branch can turn the timer on again.
        InfoCount = 0
        ' The _2_5 slot is blanked here because no branch below writes to it; five-winner awards
        ' fill slots _2_0 to _2_4 only, so after this method the sixth slot always shows empty
        ' labels and no pictures. Controls of the other slots and frames are not cleared and keep
        ' what an earlier call put in them, hidden while their frame stays hidden.
        labPlayerName2_5.Text = ""
        labTeamName2_5.Text = ""
        labInfo2_5.Text = ""
        labPPG2_5.Text = ""
        labAPG2_5.Text = ""
        labRPG2_5.Text = ""
        labSPG2_5.Text = ""
        labBPG2_5.Text = ""
        ' Dropping the two _2_5 images puts them among the old images that no listed box still
        ' shows, so the loop at the end disposes them unless another listed box refers to the same
        ' image object.
        imgPlayer2_5.Image = Nothing
        imgTeamLogo2_5.Image = Nothing
        ' Each branch below makes exactly one frame visible: fraAward1 for single-player awards,
        ' fraAward3 for coach awards and fraAward2 for five-player awards. A C7AA1 of 9, 10 or
        ' above 16 matches no branch, so every frame stays hidden, and imgAward and imgConfLogo
        ' keep the images from the previous call.
        fraAward1.Visible = False
        fraAward2.Visible = False
        fraAward3.Visible = False
        ' The heading comes from cmbAward's current text, not from C7AA1, so the two must agree
        ' for the heading to match the content shown.
        labAwardName.Text = cmbAward.Text
        ' Right-aligns the heading 10 pixels left of the award graphic. With imgAward.Left at 400
        ' and a heading 150 pixels wide, Left becomes 400 - 150 - 10 = 240. The text is set first
        ' so that Width is read after it changes, which matters if the label sizes itself to its
        ' text.
        labAwardName.Left = imgAward.Left - labAwardName.Width - 10
        ' Zero or a negative value skips every branch, leaving only the cleared state and the
        ' heading.
        If C7AA1 > 0 Then
            ' Single-player awards follow one pattern: award graphic, league association logo and
            ' name, then the winner's team logo, photo, school, name, info line and five per-game
            ' averages. All of these are keyed by one player key that indexes both PlayerList and
            ' CurrentStatsList; here that key is gww.
            If C7AA1 = 1 Then 'norton award
                ' Award graphics are read from graphics/resource under the application folder.
                ' Image.FromFile raises an exception for a missing or unreadable file, and only
                ' the team logos are checked first. A missing graphic or photo therefore stops the
                ' method before its frame is shown and before the disposal loop runs.
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_norton.png")
                ' League-wide awards show the association logo from the assn folder under the
                ' league logo path, with the league name. The conference branches take both from
                ' ConferenceList.Item(B7AAA) instead.
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                ' The team is reached through the player's TeamID. When fileExists finds no logo
                ' file, the box is set to Nothing instead of raising, and the logo it held before
                ' is disposed at the end.
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gww).TeamID).GetLogoPath) Then
                    ' The same path string is built for the check and for the load, so both
                    ' expressions must change together.
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gww).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                ' No separator is added between GetPhotoPath and GetPhoto, so the base path must
                ' already end with one for the joined string to name the file.
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gww).GetPhoto)
                ' The school name comes from the same TeamList entry as the logo, so logo and name
                ' always describe one team.
                labTeamName.Text = TeamList.Item(PlayerList.Item(gww).TeamID).GetSchoolName
                ' First and last names are joined by a single space.
                labPlayerName.Text = PlayerList.Item(gww).GetFirstName & " " & PlayerList.Item(gww).GetLastName
                ' The info line joins jersey number, position and year with three spaces between
                ' each. For JerseyNum 23 it reads "#23", three spaces, the ConvertPosition result,
                ' three spaces, then the ConvertFullYear result.
                labInfo.Text = "#" & PlayerList.Item(gww).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gww).Position) & "   " & ConvertFullYear(PlayerList.Item(gww).Experience)
                ' Each average is formatted to one decimal place with "0.0", so 18.46 shows as
                ' 18.5 and 7 shows as 7.0. The stats use the same key as the player, so PlayerList
                ' and CurrentStatsList must share keys.
                labPPG.Text = Format(CurrentStatsList.Item(gww).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gww).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gww).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gww).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gww).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 2 Then 'MVP award
                ' Branches differ here only by the graphic's file name; loading and layout match
                ' the first branch.
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_poy.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwy(0)).TeamID).GetLogoPath) Then
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwy(0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gwy(0)).GetPhoto)
                labTeamName.Text = TeamList.Item(PlayerList.Item(gwy(0)).TeamID).GetSchoolName
                labPlayerName.Text = PlayerList.Item(gwy(0)).GetFirstName & " " & PlayerList.Item(gwy(0)).GetLastName
                labInfo.Text = "#" & PlayerList.Item(gwy(0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gwy(0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gwy(0)).Experience)
                labPPG.Text = Format(CurrentStatsList.Item(gwy(0)).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gwy(0)).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gwy(0)).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gwy(0)).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gwy(0)).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 3 Then
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_mop.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwx).TeamID).GetLogoPath) Then
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwx).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gwx).GetPhoto)
                labTeamName.Text = TeamList.Item(PlayerList.Item(gwx).TeamID).GetSchoolName
                labPlayerName.Text = PlayerList.Item(gwx).GetFirstName & " " & PlayerList.Item(gwx).GetLastName
                labInfo.Text = "#" & PlayerList.Item(gwx).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gwx).Position) & "   " & ConvertFullYear(PlayerList.Item(gwx).Experience)
                labPPG.Text = Format(CurrentStatsList.Item(gwx).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gwx).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gwx).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gwx).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gwx).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 4 Then 'FOY award
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_foy.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxb(0)).TeamID).GetLogoPath) Then
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxb(0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxb(0)).GetPhoto)
                labTeamName.Text = TeamList.Item(PlayerList.Item(gxb(0)).TeamID).GetSchoolName
                labPlayerName.Text = PlayerList.Item(gxb(0)).GetFirstName & " " & PlayerList.Item(gxb(0)).GetLastName
                labInfo.Text = "#" & PlayerList.Item(gxb(0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxb(0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxb(0)).Experience)
                labPPG.Text = Format(CurrentStatsList.Item(gxb(0)).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gxb(0)).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gxb(0)).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gxb(0)).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gxb(0)).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 5 Then 'DPOY award
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_dpoy.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwz(0)).TeamID).GetLogoPath) Then
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwz(0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gwz(0)).GetPhoto)
                labTeamName.Text = TeamList.Item(PlayerList.Item(gwz(0)).TeamID).GetSchoolName
                labPlayerName.Text = PlayerList.Item(gwz(0)).GetFirstName & " " & PlayerList.Item(gwz(0)).GetLastName
                labInfo.Text = "#" & PlayerList.Item(gwz(0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gwz(0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gwz(0)).Experience)
                labPPG.Text = Format(CurrentStatsList.Item(gwz(0)).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gwz(0)).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gwz(0)).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gwz(0)).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gwz(0)).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 6 Then 'coach of the year award
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_coy.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                ' The logo path comes from the team's own GetLogoPath, with no player lookup in
                ' between.
                If fileExists(League.GetLogoPath & TeamList.Item(gxa(0)).GetLogoPath) Then
                    imgTeamLogo3.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(gxa(0)).GetLogoPath)
                Else
                    imgTeamLogo3.Image = Nothing
                End If
                ' Coach photos come from League.GetCoachPhotoPath, a separate folder from player
                ' photos, and are loaded without an existence check.
                imgCoach.Image = System.Drawing.Image.FromFile(League.GetCoachPhotoPath & CoachList.Item(TeamList.Item(gxa(0)).GetCoachID(1)).GetCoachPhoto)
                ' labTeamName3 shows the school of the same gxa(0) team whose logo was just
                ' loaded.
                labTeamName3.Text = TeamList.Item(gxa(0)).GetSchoolName
                ' CoachList is looked up twice, once for each name part, using the same
                ' GetCoachID(1) key both times.
                labCoachName.Text = CoachList.Item(TeamList.Item(gxa(0)).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(gxa(0)).GetCoachID(1)).GetLastName
                ' Wins and Losses go to Text without Format. With Option Strict Off, any
                ' conversion the values need happens implicitly at run time.
                labWins.Text = TeamList.Item(gxa(0)).Wins
                labLosses.Text = TeamList.Item(gxa(0)).Losses
                ' WinPct is divided by 1000 and shown with three decimals, so a stored 750 becomes
                ' 0.75 and shows as 0.750, and 1000 shows as 1.000. The / operator yields a
                ' Double, so no integer division truncates the result.
                labPct.Text = Format(TeamList.Item(gxa(0)).WinPct / 1000, "0.000")
                fraAward3.Visible = True
            ElseIf C7AA1 = 7 Then 'all-american first team
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allamer1.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                ' Each slot repeats the single-player pattern with its own controls. A change to
                ' one slot's fields has to be made in all five slots and in all four five-player
                ' branches.
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(1, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_0.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(1, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_0.Image = Nothing
                End If
                ' The slot photo is loaded with no existence check, as in the single-player
                ' branches.
                imgPlayer2_0.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(1, 0)).GetPhoto)
                labTeamName2_0.Text = TeamList.Item(PlayerList.Item(gxc(1, 0)).TeamID).GetSchoolName
                labPlayerName2_0.Text = PlayerList.Item(gxc(1, 0)).GetFirstName & " " & PlayerList.Item(gxc(1, 0)).GetLastName
                labInfo2_0.Text = "#" & PlayerList.Item(gxc(1, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(1, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(1, 0)).Experience)
                ' Averages for slot _2_0 come from CurrentStatsList at the same gxc(1, 0) key as
                ' the player.
                labPPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, 0)).PPG, "0.0")
                labAPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, 0)).APG, "0.0")
                labRPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, 0)).RPG, "0.0")
                labSPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, 0)).SPG, "0.0")
                labBPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, 0)).BPG, "0.0")
                ' Slot _2_1 takes row 2.
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(2, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_1.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(2, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_1.Image = Nothing
                End If
                imgPlayer2_1.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(2, 0)).GetPhoto)
                labTeamName2_1.Text = TeamList.Item(PlayerList.Item(gxc(2, 0)).TeamID).GetSchoolName
                labPlayerName2_1.Text = PlayerList.Item(gxc(2, 0)).GetFirstName & " " & PlayerList.Item(gxc(2, 0)).GetLastName
                labInfo2_1.Text = "#" & PlayerList.Item(gxc(2, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(2, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(2, 0)).Experience)
                labPPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, 0)).PPG, "0.0")
                labAPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, 0)).APG, "0.0")
                labRPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, 0)).RPG, "0.0")
                labSPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, 0)).SPG, "0.0")
                labBPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, 0)).BPG, "0.0")
                ' Slot _2_2 takes row 3.
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(3, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_2.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(3, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_2.Image = Nothing
                End If
                imgPlayer2_2.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(3, 0)).GetPhoto)
                labTeamName2_2.Text = TeamList.Item(PlayerList.Item(gxc(3, 0)).TeamID).GetSchoolName
                labPlayerName2_2.Text = PlayerList.Item(gxc(3, 0)).GetFirstName & " " & PlayerList.Item(gxc(3, 0)).GetLastName
                labInfo2_2.Text = "#" & PlayerList.Item(gxc(3, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(3, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(3, 0)).Experience)
                labPPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, 0)).PPG, "0.0")
                labAPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, 0)).APG, "0.0")
                labRPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, 0)).RPG, "0.0")
                labSPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, 0)).SPG, "0.0")
                labBPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, 0)).BPG, "0.0")
                ' Slot _2_3 takes row 4.
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(4, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_3.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(4, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_3.Image = Nothing
                End If
                imgPlayer2_3.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(4, 0)).GetPhoto)
                labTeamName2_3.Text = TeamList.Item(PlayerList.Item(gxc(4, 0)).TeamID).GetSchoolName
                labPlayerName2_3.Text = PlayerList.Item(gxc(4, 0)).GetFirstName & " " & PlayerList.Item(gxc(4, 0)).GetLastName
                labInfo2_3.Text = "#" & PlayerList.Item(gxc(4, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(4, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(4, 0)).Experience)
                labPPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, 0)).PPG, "0.0")
                labAPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, 0)).APG, "0.0")
                labRPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, 0)).RPG, "0.0")
                labSPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, 0)).SPG, "0.0")
                labBPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, 0)).BPG, "0.0")
                ' Slot _2_4 takes row 5, the last row read; slot _2_5 stays blank.
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(5, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_4.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(5, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_4.Image = Nothing
                End If
                imgPlayer2_4.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(5, 0)).GetPhoto)
                labTeamName2_4.Text = TeamList.Item(PlayerList.Item(gxc(5, 0)).TeamID).GetSchoolName
                labPlayerName2_4.Text = PlayerList.Item(gxc(5, 0)).GetFirstName & " " & PlayerList.Item(gxc(5, 0)).GetLastName
                labInfo2_4.Text = "#" & PlayerList.Item(gxc(5, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(5, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(5, 0)).Experience)
                labPPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, 0)).PPG, "0.0")
                labAPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, 0)).APG, "0.0")
                labRPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, 0)).RPG, "0.0")
                labSPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, 0)).SPG, "0.0")
                labBPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, 0)).BPG, "0.0")
                ' The timer starts only after all five slots are filled, with InfoCount already
                ' reset to zero at the top. No single-player or coach branch turns it on.
                AwardTimer.Enabled = True
                ' Showing the frame last means it appears with every slot already filled.
                fraAward2.Visible = True
            ElseIf C7AA1 = 8 Then 'all-american second team
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allamer2.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
                labConfName.Text = League.GetLeagueName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(1, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_0.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(1, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_0.Image = Nothing
                End If
                imgPlayer2_0.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(1, 0)).GetPhoto)
                labTeamName2_0.Text = TeamList.Item(PlayerList.Item(gxd(1, 0)).TeamID).GetSchoolName
                labPlayerName2_0.Text = PlayerList.Item(gxd(1, 0)).GetFirstName & " " & PlayerList.Item(gxd(1, 0)).GetLastName
                labInfo2_0.Text = "#" & PlayerList.Item(gxd(1, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(1, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(1, 0)).Experience)
                labPPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, 0)).PPG, "0.0")
                labAPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, 0)).APG, "0.0")
                labRPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, 0)).RPG, "0.0")
                labSPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, 0)).SPG, "0.0")
                labBPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, 0)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(2, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_1.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(2, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_1.Image = Nothing
                End If
                imgPlayer2_1.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(2, 0)).GetPhoto)
                labTeamName2_1.Text = TeamList.Item(PlayerList.Item(gxd(2, 0)).TeamID).GetSchoolName
                labPlayerName2_1.Text = PlayerList.Item(gxd(2, 0)).GetFirstName & " " & PlayerList.Item(gxd(2, 0)).GetLastName
                labInfo2_1.Text = "#" & PlayerList.Item(gxd(2, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(2, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(2, 0)).Experience)
                labPPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, 0)).PPG, "0.0")
                labAPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, 0)).APG, "0.0")
                labRPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, 0)).RPG, "0.0")
                labSPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, 0)).SPG, "0.0")
                labBPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, 0)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(3, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_2.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(3, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_2.Image = Nothing
                End If
                imgPlayer2_2.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(3, 0)).GetPhoto)
                labTeamName2_2.Text = TeamList.Item(PlayerList.Item(gxd(3, 0)).TeamID).GetSchoolName
                labPlayerName2_2.Text = PlayerList.Item(gxd(3, 0)).GetFirstName & " " & PlayerList.Item(gxd(3, 0)).GetLastName
                labInfo2_2.Text = "#" & PlayerList.Item(gxd(3, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(3, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(3, 0)).Experience)
                labPPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, 0)).PPG, "0.0")
                labAPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, 0)).APG, "0.0")
                labRPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, 0)).RPG, "0.0")
                labSPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, 0)).SPG, "0.0")
                labBPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, 0)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(4, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_3.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(4, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_3.Image = Nothing
                End If
                imgPlayer2_3.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(4, 0)).GetPhoto)
                labTeamName2_3.Text = TeamList.Item(PlayerList.Item(gxd(4, 0)).TeamID).GetSchoolName
                labPlayerName2_3.Text = PlayerList.Item(gxd(4, 0)).GetFirstName & " " & PlayerList.Item(gxd(4, 0)).GetLastName
                labInfo2_3.Text = "#" & PlayerList.Item(gxd(4, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(4, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(4, 0)).Experience)
                labPPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, 0)).PPG, "0.0")
                labAPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, 0)).APG, "0.0")
                labRPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, 0)).RPG, "0.0")
                labSPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, 0)).SPG, "0.0")
                labBPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, 0)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(5, 0)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_4.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(5, 0)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_4.Image = Nothing
                End If
                imgPlayer2_4.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(5, 0)).GetPhoto)
                labTeamName2_4.Text = TeamList.Item(PlayerList.Item(gxd(5, 0)).TeamID).GetSchoolName
                labPlayerName2_4.Text = PlayerList.Item(gxd(5, 0)).GetFirstName & " " & PlayerList.Item(gxd(5, 0)).GetLastName
                labInfo2_4.Text = "#" & PlayerList.Item(gxd(5, 0)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(5, 0)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(5, 0)).Experience)
                labPPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, 0)).PPG, "0.0")
                labAPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, 0)).APG, "0.0")
                labRPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, 0)).RPG, "0.0")
                labSPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, 0)).SPG, "0.0")
                labBPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, 0)).BPG, "0.0")
                ' The timer is turned on only here and in the branches for 7, 15 and 16.
                AwardTimer.Enabled = True
                fraAward2.Visible = True
            ElseIf C7AA1 = 11 Then 'Conference MVP award
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_cpoy.png")
                ' Conference logos sit in the same assn folder as the league association logo.
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(B7AAA).GetLogoPath)
                labConfName.Text = ConferenceList.Item(B7AAA).GetConfName
                ' The conference winner's team is reached through the TeamID of the gwy(B7AAA)
                ' player.
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwy(B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwy(B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gwy(B7AAA)).GetPhoto)
                labTeamName.Text = TeamList.Item(PlayerList.Item(gwy(B7AAA)).TeamID).GetSchoolName
                labPlayerName.Text = PlayerList.Item(gwy(B7AAA)).GetFirstName & " " & PlayerList.Item(gwy(B7AAA)).GetLastName
                labInfo.Text = "#" & PlayerList.Item(gwy(B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gwy(B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gwy(B7AAA)).Experience)
                labPPG.Text = Format(CurrentStatsList.Item(gwy(B7AAA)).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gwy(B7AAA)).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gwy(B7AAA)).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gwy(B7AAA)).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gwy(B7AAA)).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 12 Then 'Conference freshman of the year award
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_cfoy.png")
                ' Every conference branch reads this logo from ConferenceList at B7AAA.
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(B7AAA).GetLogoPath)
                labConfName.Text = ConferenceList.Item(B7AAA).GetConfName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxb(B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxb(B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxb(B7AAA)).GetPhoto)
                labTeamName.Text = TeamList.Item(PlayerList.Item(gxb(B7AAA)).TeamID).GetSchoolName
                labPlayerName.Text = PlayerList.Item(gxb(B7AAA)).GetFirstName & " " & PlayerList.Item(gxb(B7AAA)).GetLastName
                labInfo.Text = "#" & PlayerList.Item(gxb(B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxb(B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxb(B7AAA)).Experience)
                labPPG.Text = Format(CurrentStatsList.Item(gxb(B7AAA)).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gxb(B7AAA)).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gxb(B7AAA)).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gxb(B7AAA)).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gxb(B7AAA)).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 13 Then 'Conference defensive player of the year award
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_cdpoy.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(B7AAA).GetLogoPath)
                labConfName.Text = ConferenceList.Item(B7AAA).GetConfName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwz(B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gwz(B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo.Image = Nothing
                End If
                imgPlayer.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gwz(B7AAA)).GetPhoto)
                labTeamName.Text = TeamList.Item(PlayerList.Item(gwz(B7AAA)).TeamID).GetSchoolName
                labPlayerName.Text = PlayerList.Item(gwz(B7AAA)).GetFirstName & " " & PlayerList.Item(gwz(B7AAA)).GetLastName
                labInfo.Text = "#" & PlayerList.Item(gwz(B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gwz(B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gwz(B7AAA)).Experience)
                labPPG.Text = Format(CurrentStatsList.Item(gwz(B7AAA)).PPG, "0.0")
                labAPG.Text = Format(CurrentStatsList.Item(gwz(B7AAA)).APG, "0.0")
                labRPG.Text = Format(CurrentStatsList.Item(gwz(B7AAA)).RPG, "0.0")
                labSPG.Text = Format(CurrentStatsList.Item(gwz(B7AAA)).SPG, "0.0")
                labBPG.Text = Format(CurrentStatsList.Item(gwz(B7AAA)).BPG, "0.0")
                fraAward1.Visible = True
            ElseIf C7AA1 = 14 Then
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_ccoy.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(B7AAA).GetLogoPath)
                labConfName.Text = ConferenceList.Item(B7AAA).GetConfName
                ' The team logo of gxa(B7AAA) goes to imgTeamLogo3 and is checked with fileExists
                ' like the other team logos.
                If fileExists(League.GetLogoPath & TeamList.Item(gxa(B7AAA)).GetLogoPath) Then
                    imgTeamLogo3.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(gxa(B7AAA)).GetLogoPath)
                Else
                    imgTeamLogo3.Image = Nothing
                End If
                imgCoach.Image = System.Drawing.Image.FromFile(League.GetCoachPhotoPath & CoachList.Item(TeamList.Item(gxa(B7AAA)).GetCoachID(1)).GetCoachPhoto)
                labTeamName3.Text = TeamList.Item(gxa(B7AAA)).GetSchoolName
                labCoachName.Text = CoachList.Item(TeamList.Item(gxa(B7AAA)).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(gxa(B7AAA)).GetCoachID(1)).GetLastName
                labWins.Text = TeamList.Item(gxa(B7AAA)).Wins
                labLosses.Text = TeamList.Item(gxa(B7AAA)).Losses
                ' Same scale as the league coach award: a WinPct of 625 shows as 0.625.
                labPct.Text = Format(TeamList.Item(gxa(B7AAA)).WinPct / 1000, "0.000")
                fraAward3.Visible = True
            ElseIf C7AA1 = 15 Then 'all-conference first team
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allconf1.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(B7AAA).GetLogoPath)
                labConfName.Text = ConferenceList.Item(B7AAA).GetConfName
                ' Team logo of the first listed conference winner, gxc(1, B7AAA).
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(1, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_0.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(1, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_0.Image = Nothing
                End If
                imgPlayer2_0.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(1, B7AAA)).GetPhoto)
                labTeamName2_0.Text = TeamList.Item(PlayerList.Item(gxc(1, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_0.Text = PlayerList.Item(gxc(1, B7AAA)).GetFirstName & " " & PlayerList.Item(gxc(1, B7AAA)).GetLastName
                labInfo2_0.Text = "#" & PlayerList.Item(gxc(1, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(1, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(1, B7AAA)).Experience)
                labPPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, B7AAA)).PPG, "0.0")
                labAPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, B7AAA)).APG, "0.0")
                labRPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, B7AAA)).RPG, "0.0")
                labSPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, B7AAA)).SPG, "0.0")
                labBPG2_0.Text = Format(CurrentStatsList.Item(gxc(1, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(2, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_1.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(2, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_1.Image = Nothing
                End If
                imgPlayer2_1.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(2, B7AAA)).GetPhoto)
                labTeamName2_1.Text = TeamList.Item(PlayerList.Item(gxc(2, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_1.Text = PlayerList.Item(gxc(2, B7AAA)).GetFirstName & " " & PlayerList.Item(gxc(2, B7AAA)).GetLastName
                labInfo2_1.Text = "#" & PlayerList.Item(gxc(2, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(2, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(2, B7AAA)).Experience)
                labPPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, B7AAA)).PPG, "0.0")
                labAPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, B7AAA)).APG, "0.0")
                labRPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, B7AAA)).RPG, "0.0")
                labSPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, B7AAA)).SPG, "0.0")
                labBPG2_1.Text = Format(CurrentStatsList.Item(gxc(2, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(3, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_2.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(3, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_2.Image = Nothing
                End If
                imgPlayer2_2.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(3, B7AAA)).GetPhoto)
                labTeamName2_2.Text = TeamList.Item(PlayerList.Item(gxc(3, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_2.Text = PlayerList.Item(gxc(3, B7AAA)).GetFirstName & " " & PlayerList.Item(gxc(3, B7AAA)).GetLastName
                labInfo2_2.Text = "#" & PlayerList.Item(gxc(3, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(3, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(3, B7AAA)).Experience)
                labPPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, B7AAA)).PPG, "0.0")
                labAPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, B7AAA)).APG, "0.0")
                labRPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, B7AAA)).RPG, "0.0")
                labSPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, B7AAA)).SPG, "0.0")
                labBPG2_2.Text = Format(CurrentStatsList.Item(gxc(3, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(4, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_3.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(4, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_3.Image = Nothing
                End If
                imgPlayer2_3.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(4, B7AAA)).GetPhoto)
                labTeamName2_3.Text = TeamList.Item(PlayerList.Item(gxc(4, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_3.Text = PlayerList.Item(gxc(4, B7AAA)).GetFirstName & " " & PlayerList.Item(gxc(4, B7AAA)).GetLastName
                labInfo2_3.Text = "#" & PlayerList.Item(gxc(4, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(4, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(4, B7AAA)).Experience)
                labPPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, B7AAA)).PPG, "0.0")
                labAPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, B7AAA)).APG, "0.0")
                labRPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, B7AAA)).RPG, "0.0")
                labSPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, B7AAA)).SPG, "0.0")
                labBPG2_3.Text = Format(CurrentStatsList.Item(gxc(4, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(5, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_4.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxc(5, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_4.Image = Nothing
                End If
                imgPlayer2_4.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxc(5, B7AAA)).GetPhoto)
                labTeamName2_4.Text = TeamList.Item(PlayerList.Item(gxc(5, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_4.Text = PlayerList.Item(gxc(5, B7AAA)).GetFirstName & " " & PlayerList.Item(gxc(5, B7AAA)).GetLastName
                labInfo2_4.Text = "#" & PlayerList.Item(gxc(5, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxc(5, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxc(5, B7AAA)).Experience)
                labPPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, B7AAA)).PPG, "0.0")
                labAPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, B7AAA)).APG, "0.0")
                labRPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, B7AAA)).RPG, "0.0")
                labSPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, B7AAA)).SPG, "0.0")
                labBPG2_4.Text = Format(CurrentStatsList.Item(gxc(5, B7AAA)).BPG, "0.0")
                AwardTimer.Enabled = True
                fraAward2.Visible = True
            ElseIf C7AA1 = 16 Then 'all-conference second team
                imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allconf2.png")
                imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(B7AAA).GetLogoPath)
                labConfName.Text = ConferenceList.Item(B7AAA).GetConfName
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(1, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_0.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(1, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_0.Image = Nothing
                End If
                imgPlayer2_0.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(1, B7AAA)).GetPhoto)
                labTeamName2_0.Text = TeamList.Item(PlayerList.Item(gxd(1, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_0.Text = PlayerList.Item(gxd(1, B7AAA)).GetFirstName & " " & PlayerList.Item(gxd(1, B7AAA)).GetLastName
                labInfo2_0.Text = "#" & PlayerList.Item(gxd(1, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(1, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(1, B7AAA)).Experience)
                labPPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, B7AAA)).PPG, "0.0")
                labAPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, B7AAA)).APG, "0.0")
                labRPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, B7AAA)).RPG, "0.0")
                labSPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, B7AAA)).SPG, "0.0")
                labBPG2_0.Text = Format(CurrentStatsList.Item(gxd(1, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(2, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_1.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(2, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_1.Image = Nothing
                End If
                imgPlayer2_1.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(2, B7AAA)).GetPhoto)
                labTeamName2_1.Text = TeamList.Item(PlayerList.Item(gxd(2, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_1.Text = PlayerList.Item(gxd(2, B7AAA)).GetFirstName & " " & PlayerList.Item(gxd(2, B7AAA)).GetLastName
                labInfo2_1.Text = "#" & PlayerList.Item(gxd(2, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(2, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(2, B7AAA)).Experience)
                labPPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, B7AAA)).PPG, "0.0")
                labAPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, B7AAA)).APG, "0.0")
                labRPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, B7AAA)).RPG, "0.0")
                labSPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, B7AAA)).SPG, "0.0")
                labBPG2_1.Text = Format(CurrentStatsList.Item(gxd(2, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(3, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_2.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(3, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_2.Image = Nothing
                End If
                imgPlayer2_2.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(3, B7AAA)).GetPhoto)
                labTeamName2_2.Text = TeamList.Item(PlayerList.Item(gxd(3, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_2.Text = PlayerList.Item(gxd(3, B7AAA)).GetFirstName & " " & PlayerList.Item(gxd(3, B7AAA)).GetLastName
                labInfo2_2.Text = "#" & PlayerList.Item(gxd(3, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(3, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(3, B7AAA)).Experience)
                labPPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, B7AAA)).PPG, "0.0")
                labAPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, B7AAA)).APG, "0.0")
                labRPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, B7AAA)).RPG, "0.0")
                labSPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, B7AAA)).SPG, "0.0")
                labBPG2_2.Text = Format(CurrentStatsList.Item(gxd(3, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(4, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_3.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(4, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_3.Image = Nothing
                End If
                imgPlayer2_3.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(4, B7AAA)).GetPhoto)
                labTeamName2_3.Text = TeamList.Item(PlayerList.Item(gxd(4, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_3.Text = PlayerList.Item(gxd(4, B7AAA)).GetFirstName & " " & PlayerList.Item(gxd(4, B7AAA)).GetLastName
                labInfo2_3.Text = "#" & PlayerList.Item(gxd(4, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(4, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(4, B7AAA)).Experience)
                labPPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, B7AAA)).PPG, "0.0")
                labAPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, B7AAA)).APG, "0.0")
                labRPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, B7AAA)).RPG, "0.0")
                labSPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, B7AAA)).SPG, "0.0")
                labBPG2_3.Text = Format(CurrentStatsList.Item(gxd(4, B7AAA)).BPG, "0.0")
                If fileExists(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(5, B7AAA)).TeamID).GetLogoPath) Then
                    imgTeamLogo2_4.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(PlayerList.Item(gxd(5, B7AAA)).TeamID).GetLogoPath)
                Else
                    imgTeamLogo2_4.Image = Nothing
                End If
                imgPlayer2_4.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & PlayerList.Item(gxd(5, B7AAA)).GetPhoto)
                labTeamName2_4.Text = TeamList.Item(PlayerList.Item(gxd(5, B7AAA)).TeamID).GetSchoolName
                labPlayerName2_4.Text = PlayerList.Item(gxd(5, B7AAA)).GetFirstName & " " & PlayerList.Item(gxd(5, B7AAA)).GetLastName
                labInfo2_4.Text = "#" & PlayerList.Item(gxd(5, B7AAA)).JerseyNum & "   " & ConvertPosition(PlayerList.Item(gxd(5, B7AAA)).Position) & "   " & ConvertFullYear(PlayerList.Item(gxd(5, B7AAA)).Experience)
                labPPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, B7AAA)).PPG, "0.0")
                labAPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, B7AAA)).APG, "0.0")
                labRPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, B7AAA)).RPG, "0.0")
                labSPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, B7AAA)).SPG, "0.0")
                labBPG2_4.Text = Format(CurrentStatsList.Item(gxd(5, B7AAA)).BPG, "0.0")
                ' The last of the four places the timer is turned on.
                AwardTimer.Enabled = True
                fraAward2.Visible = True
            End If
        End If
        ' Taken after the branches finish, so it holds what each listed box shows now. That
        ' includes boxes in hidden frames that no branch touched this time.
        Dim shownImages As New System.Collections.Generic.List(Of System.Drawing.Image)
        For Each pic As System.Windows.Forms.PictureBox In AwardPictures()
            shownImages.Add(pic.Image)
        Next
        ' An old image is disposed only when no listed box still refers to it. Image does not
        ' override Equals, so Contains compares references. An untouched box keeps its image,
        ' which survives; an image replaced by a new FromFile load, such as the previous award
        ' graphic, is disposed. Nothing entries are skipped.
        For Each img As System.Drawing.Image In oldImages
            ' Dispose frees the image at once. Image.FromFile keeps its source file locked until
            ' the image is disposed, so disposing replaced images also releases their files.
            If img IsNot Nothing AndAlso Not shownImages.Contains(img) Then img.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Lists the eighteen picture boxes whose images BAAAA tracks: the award graphic, the
    ''' association logo, the single-player and coach boxes, and the team logo and photo of all six
    ''' slots. The disposal loop never sees a box left off this list, so any box BAAAA loads into
    ''' belongs here.
    ''' </summary>
    Private Function AwardPictures() As System.Windows.Forms.PictureBox()
        ' A new array is built on every call. BAAAA uses it only to collect images for membership
        ' checks, so the order of boxes does not matter.
        Return New System.Windows.Forms.PictureBox() {imgAward, imgConfLogo, imgTeamLogo, imgPlayer, imgTeamLogo3, imgCoach, _
            imgTeamLogo2_0, imgPlayer2_0, imgTeamLogo2_1, imgPlayer2_1, imgTeamLogo2_2, imgPlayer2_2, _
            imgTeamLogo2_3, imgPlayer2_3, imgTeamLogo2_4, imgPlayer2_4, imgTeamLogo2_5, imgPlayer2_5}
    End Function
End Class
