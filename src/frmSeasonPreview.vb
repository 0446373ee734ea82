' Shows a preseason preview for either the loaded coach's conference or the whole league, read
' from a preview table in a save database. ShowGuide must be called first: it binds the 25 team
' picture boxes and the bench labels, fixes the mode and the number of reachable ranks, then calls
' ShowPreviews. ShowPreviews fills the logo grid in rank order and shows rank 1 through GoToTeam.
' GoToTeam reloads one row by ConfRank = seasonLoop and fills the team, starter and bench labels.
' The Next and Previous buttons and double-clicks on a logo only change seasonLoop and call
' GoToTeam again.
Imports EVBEMEX.modGlobal
Imports DAO
Imports VB = Microsoft.VisualBasic
Public Class frmSeasonPreview

    ''' <summary>
    ''' 1-based rank of the team currently shown and the ConfRank value GoToTeam queries; the button
    ''' enabling at the end of GoToTeam keeps it between 1 and confNum.
    ''' </summary>
    Dim seasonLoop As Short
    ''' <summary>
    ''' 1 selects the conference view (coach's save file, ConfPrev table); any other value selects
    ''' the league view (commish.coa, SeasonPrev table).
    ''' </summary>
    Dim seasonType As Short
    ''' <summary>
    ''' Conference of the loaded coach's team, or 0 when the coach has no team; ShowGuide sizes
    ''' confNum from it and ShowPreviews picks the conference logo with it.
    ''' </summary>
    Dim confID As Short
    ''' <summary>
    ''' Highest rank navigation may reach: the conference's team count in conference mode, or 25 in
    ''' league mode, matching the 25 logo boxes.
    ''' </summary>
    Dim confNum As Short

    ''' <summary>
    ''' Bound in ShowGuide; index k shows the team ranked k + 1.
    ''' </summary>
    Dim imgTeam() As PictureBox
    ''' <summary>
    ''' Bound from the labBench controls, so the array name and the control names differ; GoToTeam
    ''' clears ten of these and fills one per nonzero bench player ID.
    ''' </summary>
    Dim labPlayer() As Label

    ''' <summary>
    ''' Entry point, where iType picks the mode. It must run before any button or double-click
    ''' handler, because those rely on the arrays and on confNum set here.
    ''' </summary>
    Public Sub ShowGuide(ByVal iType As Short)

        Dim i As Short

        imgTeam = ControlArrayUtils.getControlArray(Me, "imgTeam", "")
        labPlayer = ControlArrayUtils.getControlArray(Me, "labBench", "")

        ' Only boxes 0 to 24 get the handler, so the form needs at least 25 imgTeam controls.
        For i = 0 To 24
            AddHandler imgTeam(i).DoubleClick, AddressOf imgTeam_DoubleClick
        Next i

        seasonType = iType
        seasonLoop = 1

        ' A TeamID of 0 or less means the loaded coach has no team, so conference 0 is used
        ' instead.
        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            confID = TeamList.Item(CoachList.Item(League.CoachLoaded).TeamID).ConferenceID
        Else
            confID = 0
        End If


        ' Example: a 12-team conference gives confNum 12, so Next is disabled on rank 12 and
        ' double-clicks on boxes 12 to 24 are ignored.
        If seasonType = 1 Then
            confNum = ConferenceList.Item(confID).NumTeams
        Else
            confNum = 25
        End If

        ' The grid and the first team are filled while the form is still hidden by the Load
        ' handler.
        ShowPreviews()
        Me.Visible = True

    End Sub

    Private Sub frmSeasonPreview_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The form is hidden here; ShowGuide makes it visible only after the data is loaded.
        Me.MdiParent = frmBackground
        Me.Visible = False
        ' Centers the form on frmBackground, with Int dropping any fraction; e.g. a parent 1000
        ' wide and a form 640 wide give an offset of 180 added to the parent's Left.
        Me.Left = frmBackground.Left + Int((frmBackground.Width - Me.Width) / 2)
        Me.Top = frmBackground.Top + Int((frmBackground.Height - Me.Height) / 2)

    End Sub

    ''' <summary>
    ''' Maps a double-clicked logo back to its rank and shows that team.
    ''' </summary>
    Private Sub imgTeam_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim j As Short
        Dim i As Short

        ' The box is found by comparing control names; if no name matches, j stays 0 and rank 1 is
        ' shown.
        For i = 0 To 24
            If imgTeam(i).Name = eventSender.name Then j = i
        Next i
        ' Ranks start at 1 and box indexes at 0, hence the + 1.
        ' Boxes past the last reachable rank hold no team.
        If j + 1 > confNum Then Exit Sub
        seasonLoop = j + 1

        GoToTeam()

    End Sub

    Private Sub butClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butClose.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()

    End Sub

    ''' <summary>
    ''' There is no bound check here, because GoToTeam disables this button when seasonLoop equals
    ''' confNum.
    ''' </summary>
    Private Sub butNextTeam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butNextTeam.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        seasonLoop = seasonLoop + 1
        GoToTeam()

    End Sub

    ''' <summary>
    ''' There is no bound check here, because GoToTeam disables this button when seasonLoop is 1.
    ''' </summary>
    Private Sub butPrevTeam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butPrevTeam.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        seasonLoop = seasonLoop - 1
        GoToTeam()

    End Sub

    ''' <summary>
    ''' Loads the header logo and the logo grid, then shows rank 1. Both branches walk the preview
    ''' table in ConfRank order and put the nth row into box n - 1, so a box's position matches its
    ''' rank. Boxes past the last row keep whatever image they already had.
    ''' </summary>
    Private Sub ShowPreviews()

        Dim i As Integer
        Dim dbSaves As Database
        Dim conSaves As Recordset

        If seasonType = 1 Then ' conference

            ' Conference logos live under the assn/ subfolder of the league logo path; when the
            ' file is missing, the image is cleared rather than loaded with FromFile.
            If fileExists(League.GetLogoPath & "assn/" & ConferenceList.Item(confID).GetLogoPath()) Then
                imgConf.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & ConferenceList.Item(confID).GetLogoPath)
            Else
                imgConf.Image = Nothing
            End If

            i = 0
            ' The conference preview comes from the loaded coach's own save file, named from the
            ' coach's first and last name plus .coa.
            dbSaves = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName() & " " & CoachList.Item(League.CoachLoaded).GetLastName() & ".coa", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
            conSaves = dbSaves.OpenRecordset("SELECT * FROM ConfPrev ORDER BY ConfRank")

            ' Example: the third row read goes into imgTeam(2).
            Do While conSaves.EOF = False
                i = i + 1

                ' A team without a logo file gets an empty box, so no earlier image is left in
                ' that slot.
                If fileExists(League.GetLogoPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetLogoPath) Then
                    imgTeam(i - 1).Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetLogoPath)
                Else
                    imgTeam(i - 1).Image = Nothing
                End If

                conSaves.MoveNext()
            Loop

            conSaves.Close()
            dbSaves.Close()

        Else ' league
            If fileExists(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath()) Then
                imgConf.Image = System.Drawing.Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
            Else
                imgConf.Image = Nothing
            End If

            i = 0
            ' The league preview reads the shared commish.coa save rather than the coach's file.
            dbSaves = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
            conSaves = dbSaves.OpenRecordset("SELECT * FROM SeasonPrev ORDER BY ConfRank")

            Do While conSaves.EOF = False
                i = i + 1

                If fileExists(League.GetLogoPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetLogoPath) Then
                    imgTeam(i - 1).Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetLogoPath)
                Else
                    imgTeam(i - 1).Image = Nothing
                End If

                conSaves.MoveNext()
            Loop

            conSaves.Close()
            dbSaves.Close()

        End If

        ' confNum was already derived from confID in ShowGuide, so resetting confID here does not
        ' change the navigation range.
        confID = 1
        seasonLoop = 1
        GoToTeam()

    End Sub

    ''' <summary>
    ''' Shows the team whose ConfRank equals seasonLoop, reopening the save database on every call.
    ''' The first matching record is read without an EOF check, so the table must hold a row for
    ''' every rank from 1 to confNum.
    ''' </summary>
    Private Sub GoToTeam()

        Dim dbSaves As Database
        Dim conSaves As Recordset
        Dim strPlayer As String
        Dim i As Integer

        ' Example: SeasonID 10 gives "(with 9-10 season stats)".
        labYear.Text = "(with " & League.SeasonID - 1 & "-" & League.SeasonID & " season stats)"


        If seasonType = 1 Then ' conference

            dbSaves = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName() & " " & CoachList.Item(League.CoachLoaded).GetLastName() & ".coa", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
            ' seasonLoop is concatenated straight into the SQL as a number, e.g. ConfRank = 4.
            conSaves = dbSaves.OpenRecordset("SELECT * FROM ConfPrev WHERE ConfRank = " & seasonLoop & " ORDER BY ConfRank")

        Else ' league

            dbSaves = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
            conSaves = dbSaves.OpenRecordset("SELECT * FROM SeasonPrev WHERE ConfRank = " & seasonLoop & " ORDER BY ConfRank")

        End If

        ' The old image is disposed before it is replaced, releasing its resources; if the new
        ' file is missing, the previous team's logo stays on screen.
        If fileExists(League.GetLogoPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetLogoPath) Then
            If imgTeamLogo.Image IsNot Nothing Then imgTeamLogo.Image.Dispose()
            imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetLogoPath)
        End If

        ' Same pattern as the logo, but using the court path folder.
        If fileExists(League.GetCourtPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetCourtPath) Then
            If imgCourt.Image IsNot Nothing Then imgCourt.Image.Dispose()
            imgCourt.Image = System.Drawing.Image.FromFile(League.GetCourtPath & TeamList.Item(conSaves.Fields("TeamID").Value).GetCourtPath)
        End If

        labTeam.Text = TeamList.Item(conSaves.Fields("TeamID").Value).GetSchoolName() & " " & TeamList.Item(conSaves.Fields("TeamID").Value).GetMascotName()

        ' A DivRank of 0 or less is shown as NR; a value such as 7 shows as "7".
        If conSaves.Fields("DivRank").Value > 0 Then
            labRank.Text = conSaves.Fields("DivRank").Value
        Else
            labRank.Text = "NR"
        End If

        labConfName.Text = ConferenceList.Item(TeamList.Item(conSaves.Fields("TeamID").Value).ConferenceID).GetConfName()

        ' Conference rank is shown only in conference mode; league mode leaves the label blank.
        If seasonType = 1 Then ' conference
            labConfRank.Text = conSaves.Fields("ConfRank").Value
        Else
            labConfRank.Text = ""
        End If

        labRecord.Text = conSaves.Fields("Wins").Value & "-" & conSaves.Fields("Losses").Value
        ' Each total is followed by its rank in parentheses, e.g. 2450 and 3 give "2450 (3)".
        labPtsFor.Text = conSaves.Fields("PtsScored").Value & " (" & conSaves.Fields("PtsScoredRank").Value & ")"
        labPtsAgainst.Text = conSaves.Fields("PtsAllowed").Value & " (" & conSaves.Fields("PtsAllowedRank").Value & ")"
        labCoach.Text = CoachList.Item(conSaves.Fields("CoachID").Value).GetFirstName() & " " & CoachList.Item(conSaves.Fields("CoachID").Value).GetLastName()

        ' Starters 1 to 5 get fixed position labels (PG, SG, SF, PF and C) by slot, not from the
        ' player's stored Position. Per-game stats use "0.0", so 12.34 shows 12.3, and shooting
        ' rates use ".000", so 0.4567 shows .457.
        labPlayer1.Text = PlayerList.Item(conSaves.Fields("PlayerID1").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID1").Value).GetLastName() & " (" & ConvertToYear(PlayerList.Item(conSaves.Fields("PlayerID1").Value).Experience) & ")"
        labPos1.Text = "PG"
        labPPG1.Text = Format(conSaves.Fields("PPG1").Value, "0.0")
        labRPG1.Text = Format(conSaves.Fields("RPG1").Value, "0.0")
        labAPG1.Text = Format(conSaves.Fields("APG1").Value, "0.0")
        labBPG1.Text = Format(conSaves.Fields("BPG1").Value, "0.0")
        labSPG1.Text = Format(conSaves.Fields("SPG1").Value, "0.0")
        labFG1.Text = Format(conSaves.Fields("FG1").Value, ".000")
        labFT1.Text = Format(conSaves.Fields("FT1").Value, ".000")

        labPlayer2.Text = PlayerList.Item(conSaves.Fields("PlayerID2").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID2").Value).GetLastName() & " (" & ConvertToYear(PlayerList.Item(conSaves.Fields("PlayerID2").Value).Experience) & ")"
        labPos2.Text = "SG"
        labPPG2.Text = Format(conSaves.Fields("PPG2").Value, "0.0")
        labRPG2.Text = Format(conSaves.Fields("RPG2").Value, "0.0")
        labAPG2.Text = Format(conSaves.Fields("APG2").Value, "0.0")
        labBPG2.Text = Format(conSaves.Fields("BPG2").Value, "0.0")
        labSPG2.Text = Format(conSaves.Fields("SPG2").Value, "0.0")
        labFG2.Text = Format(conSaves.Fields("FG2").Value, ".000")
        labFT2.Text = Format(conSaves.Fields("FT2").Value, ".000")


        labPlayer3.Text = PlayerList.Item(conSaves.Fields("PlayerID3").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID3").Value).GetLastName() & " (" & ConvertToYear(PlayerList.Item(conSaves.Fields("PlayerID3").Value).Experience) & ")"
        labPos3.Text = "SF"
        labPPG3.Text = Format(conSaves.Fields("PPG3").Value, "0.0")
        labRPG3.Text = Format(conSaves.Fields("RPG3").Value, "0.0")
        labAPG3.Text = Format(conSaves.Fields("APG3").Value, "0.0")
        labBPG3.Text = Format(conSaves.Fields("BPG3").Value, "0.0")
        labSPG3.Text = Format(conSaves.Fields("SPG3").Value, "0.0")
        labFG3.Text = Format(conSaves.Fields("FG3").Value, ".000")
        labFT3.Text = Format(conSaves.Fields("FT3").Value, ".000")


        labPlayer4.Text = PlayerList.Item(conSaves.Fields("PlayerID4").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID4").Value).GetLastName() & " (" & ConvertToYear(PlayerList.Item(conSaves.Fields("PlayerID4").Value).Experience) & ")"
        labPos4.Text = "PF"
        labPPG4.Text = Format(conSaves.Fields("PPG4").Value, "0.0")
        labRPG4.Text = Format(conSaves.Fields("RPG4").Value, "0.0")
        labAPG4.Text = Format(conSaves.Fields("APG4").Value, "0.0")
        labBPG4.Text = Format(conSaves.Fields("BPG4").Value, "0.0")
        labSPG4.Text = Format(conSaves.Fields("SPG4").Value, "0.0")
        labFG4.Text = Format(conSaves.Fields("FG4").Value, ".000")
        labFT4.Text = Format(conSaves.Fields("FT4").Value, ".000")


        labPlayer5.Text = PlayerList.Item(conSaves.Fields("PlayerID5").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID5").Value).GetLastName() & " (" & ConvertToYear(PlayerList.Item(conSaves.Fields("PlayerID5").Value).Experience) & ")"
        labPos5.Text = "C"
        labPPG5.Text = Format(conSaves.Fields("PPG5").Value, "0.0")
        labRPG5.Text = Format(conSaves.Fields("RPG5").Value, "0.0")
        labAPG5.Text = Format(conSaves.Fields("APG5").Value, "0.0")
        labBPG5.Text = Format(conSaves.Fields("BPG5").Value, "0.0")
        labSPG5.Text = Format(conSaves.Fields("SPG5").Value, "0.0")
        labFG5.Text = Format(conSaves.Fields("FG5").Value, ".000")
        labFT5.Text = Format(conSaves.Fields("FT5").Value, ".000")


        ' All ten bench labels are cleared first so that a team with fewer bench players does not
        ' show the previous team's lines; only slots 0 to 6 are filled below.
        For i = 0 To 9
            labPlayer(i).Text = ""
        Next i

        ' A PlayerID of 0 marks an empty bench slot. Bench IDs 6 to 12 map to labPlayer(0) to
        ' labPlayer(6). Unlike the starters, the position comes from the player's own Position
        ' through ConvertPosition, and shooting rates are left out.
        If conSaves.Fields("PlayerID6").Value <> 0 Then
            strPlayer = PlayerList.Item(conSaves.Fields("PlayerID6").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID6").Value).GetLastName()
            labPlayer(0).Text = ConvertPosition(PlayerList.Item(conSaves.Fields("PlayerID6").Value).Position) & " " & strPlayer & "   " & Format(conSaves.Fields("PPG6").Value, "0.0") & " PPG  -  " & Format(conSaves.Fields("RPG6").Value, "0.0") & " RPG  -  " & Format(conSaves.Fields("APG6").Value, "0.0") & " APG  -  " & Format(conSaves.Fields("BPG6").Value, "0.0") & " BPG  -  " & Format(conSaves.Fields("SPG6").Value, "0.0") & " SPG"
        End If

        If conSaves.Fields("PlayerID7").Value <> 0 Then
            strPlayer = PlayerList.Item(conSaves.Fields("PlayerID7").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID7").Value).GetLastName()
            labPlayer(1).Text = ConvertPosition(PlayerList.Item(conSaves.Fields("PlayerID7").Value).Position) & " " & strPlayer & "   " & Format(conSaves.Fields("PPG7").Value, "0.0") & " PPG  -  " & Format(conSaves.Fields("RPG7").Value, "0.0") & " RPG  -  " & Format(conSaves.Fields("APG7").Value, "0.0") & " APG  -  " & Format(conSaves.Fields("BPG7").Value, "0.0") & " BPG  -  " & Format(conSaves.Fields("SPG7").Value, "0.0") & " SPG"
        End If

        If conSaves.Fields("PlayerID8").Value <> 0 Then
            strPlayer = PlayerList.Item(conSaves.Fields("PlayerID8").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID8").Value).GetLastName()
            labPlayer(2).Text = ConvertPosition(PlayerList.Item(conSaves.Fields("PlayerID8").Value).Position) & " " & strPlayer & "   " & Format(conSaves.Fields("PPG8").Value, "0.0") & " PPG  -  " & Format(conSaves.Fields("RPG8").Value, "0.0") & " RPG  -  " & Format(conSaves.Fields("APG8").Value, "0.0") & " APG  -  " & Format(conSaves.Fields("BPG8").Value, "0.0") & " BPG  -  " & Format(conSaves.Fields("SPG8").Value, "0.0") & " SPG"
        End If

        If conSaves.Fields("PlayerID9").Value <> 0 Then
            strPlayer = PlayerList.Item(conSaves.Fields("PlayerID9").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID9").Value).GetLastName()
            labPlayer(3).Text = ConvertPosition(PlayerList.Item(conSaves.Fields("PlayerID9").Value).Position) & " " & strPlayer & "   " & Format(conSaves.Fields("PPG9").Value, "0.0") & " PPG  -  " & Format(conSaves.Fields("RPG9").Value, "0.0") & " RPG  -  " & Format(conSaves.Fields("APG9").Value, "0.0") & " APG  -  " & Format(conSaves.Fields("BPG9").Value, "0.0") & " BPG  -  " & Format(conSaves.Fields("SPG9").Value, "0.0") & " SPG"
        End If

        If conSaves.Fields("PlayerID10").Value <> 0 Then
            strPlayer = PlayerList.Item(conSaves.Fields("PlayerID10").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID10").Value).GetLastName()
            labPlayer(4).Text = ConvertPosition(PlayerList.Item(conSaves.Fields("PlayerID10").Value).Position) & " " & strPlayer & "   " & Format(conSaves.Fields("PPG10").Value, "0.0") & " PPG  -  " & Format(conSaves.Fields("RPG10").Value, "0.0") & " RPG  -  " & Format(conSaves.Fields("APG10").Value, "0.0") & " APG  -  " & Format(conSaves.Fields("BPG10").Value, "0.0") & " BPG  -  " & Format(conSaves.Fields("SPG10").Value, "0.0") & " SPG"
        End If

        If conSaves.Fields("PlayerID11").Value <> 0 Then
            strPlayer = PlayerList.Item(conSaves.Fields("PlayerID11").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID11").Value).GetLastName()
            labPlayer(5).Text = ConvertPosition(PlayerList.Item(conSaves.Fields("PlayerID11").Value).Position) & " " & strPlayer & "   " & Format(conSaves.Fields("PPG11").Value, "0.0") & " PPG  -  " & Format(conSaves.Fields("RPG11").Value, "0.0") & " RPG  -  " & Format(conSaves.Fields("APG11").Value, "0.0") & " APG  -  " & Format(conSaves.Fields("BPG11").Value, "0.0") & " BPG  -  " & Format(conSaves.Fields("SPG11").Value, "0.0") & " SPG"
        End If

        If conSaves.Fields("PlayerID12").Value <> 0 Then
            strPlayer = PlayerList.Item(conSaves.Fields("PlayerID12").Value).GetFirstName() & " " & PlayerList.Item(conSaves.Fields("PlayerID12").Value).GetLastName()
            labPlayer(6).Text = ConvertPosition(PlayerList.Item(conSaves.Fields("PlayerID12").Value).Position) & " " & strPlayer & "   " & Format(conSaves.Fields("PPG12").Value, "0.0") & " PPG  -  " & Format(conSaves.Fields("RPG12").Value, "0.0") & " RPG  -  " & Format(conSaves.Fields("APG12").Value, "0.0") & " APG  -  " & Format(conSaves.Fields("BPG12").Value, "0.0") & " BPG  -  " & Format(conSaves.Fields("SPG12").Value, "0.0") & " SPG"
        End If

        ' Closed before the button updates, so every field read has to come before this point.
        conSaves.Close()
        dbSaves.Close()

        ' Previous is off on rank 1 and Next is off on rank confNum; e.g. with confNum 25, Next
        ' turns off on the 25th team.
        If seasonLoop = 1 Then
            butPrevTeam.Enabled = False
        Else
            butPrevTeam.Enabled = True
        End If


        If seasonLoop = confNum Then
            butNextTeam.Enabled = False
        Else
            butNextTeam.Enabled = True
        End If

    End Sub

End Class
