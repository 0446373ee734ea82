' Drives the awards and records tabs of frmAlmanac. Choosing an awards conference rebuilds
' awardsSourceTable with national (ids 1-8) or conference (ids 9-14) award rows. Grid clicks and
' selection changes turn the chosen row into an award id (cc) and a team slot (cg), and
' DisplayAwards looks that award up for the selected season in the working save database and shows
' the winner, school and logo. The records tab keeps its conference in ce and rebuilds the
' category list when the record type changes, and dk fills playerRecSourceTable from in-memory
' league or conference record lists. While validForm is False, the conference handlers skip
' rebuilding the award list and the player records table.
Imports DAO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.DBNull
Imports EVBEMEX.modGlobal
Partial Public Class frmAlmanac
    Inherits LoadOnceForm

    ''' <summary>
    ''' Award id of the selected grid row: 1-8 national, 9-14 conference. 0 means none, and
    ''' DisplayAwards is only called while it is above 0.
    ''' </summary>
    Private cc As Int16
    ''' <summary>
    ''' Conference chosen for awards, 0 meaning the national list. DisplayAwards builds conference
    ''' award names from it, so it must match the list currently shown in the grid.
    ''' </summary>
    Private cd As Int16
    ''' <summary>
    ''' Conference chosen for records, 0 meaning league-wide. Both the player and the coach
    ''' conference handlers write it, so it holds whichever of the two changed last.
    ''' </summary>
    Private ce As Int16
    ''' <summary>
    ''' 1-based position within a five-row team award, or 0 for a single-winner award. DisplayAwards
    ''' shows the cg-th matching record.
    ''' </summary>
    Private cg As Int16
    ''' <summary>
    ''' Opened and released inside each DisplayAwards call; it is not kept open between calls.
    ''' </summary>
    Private cq As DAO.Database
    Private cr As DAO.Recordset

    ''' <summary>
    ''' Runs when the awards conference changes. It rebuilds the award list and blanks the winner
    ''' display.
    ''' </summary>
    Private Sub dd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAwardsConferences.SelectedIndexChanged
        ' Clearing cc drops the previous award, so the call at the end only happens if cc has
        ' become positive again by then.
        cc = 0
        cd = cmbAwardsConferences.SelectedValue
        ' While validForm is False the list is not rebuilt; the display below is still cleared.
        If validForm = True Then
            ' Rebuilding from scratch fixes the row layout. National rows 0-5 hold ids 1-6, rows
            ' 6-10 id 7 and rows 11-15 id 8. Conference rows 0-3 hold ids 9-12, rows 4-8 id 13 and
            ' rows 9-13 id 14. The slot arithmetic in de and df depends on this layout.
            awardsSourceTable.Clear()

            Dim slot As Integer

            ' Ids 1-8 are national and 9-14 conference. DisplayAwards maps each id back to the AwardName
            ' stored in the database, so ids here must match that mapping. Each team award gets
            ' five rows, one per slot.
            If cd = 0 Then
                awardsSourceTable.Rows.Add("Norton Award", 1)
                awardsSourceTable.Rows.Add("WS Player of the Year", 2)
                awardsSourceTable.Rows.Add(League.GetMainTourn() & " Tournament MOP", 3)
                awardsSourceTable.Rows.Add("WS Defensive Player of the Year", 4)
                awardsSourceTable.Rows.Add("WS Freshman of the Year", 5)
                awardsSourceTable.Rows.Add("WS Coach of the Year", 6)
                For slot = 1 To 5
                    awardsSourceTable.Rows.Add("All-American 1st Team", 7)
                Next
                For slot = 1 To 5
                    awardsSourceTable.Rows.Add("All-American 2nd Team", 8)
                Next
            Else
                ' ConferenceList is indexed by the combo's SelectedValue, so any non-zero cd must
                ' be a valid conference key here.
                awardsSourceTable.Rows.Add(ConferenceList(cd).GetConfAbbrev & " Player of the Year", 9)
                awardsSourceTable.Rows.Add(ConferenceList(cd).GetConfAbbrev & " Defensive Player of the Year", 10)
                awardsSourceTable.Rows.Add(ConferenceList(cd).GetConfAbbrev & " Freshman of the Year", 11)
                awardsSourceTable.Rows.Add(ConferenceList(cd).GetConfAbbrev & " Coach of the Year", 12)

                For slot = 1 To 5
                    awardsSourceTable.Rows.Add("All-Conference 1st Team", 13)
                Next
                For slot = 1 To 5
                    awardsSourceTable.Rows.Add("All-Conference 2nd Team", 14)
                Next
            End If
        End If
        ' The previous winner's image, logo and labels are removed so nothing from another
        ' conference stays on screen.
        imgAward.Visible = False
        imgAwardTeamLogo.Image = Nothing

        labAwardPlayer.Text = " "
        labAwardSchool.Text = " "

        If cmbAwardsYear.SelectedIndex >= 0 And cc > 0 Then Call DisplayAwards()
    End Sub
    ''' <summary>
    ''' Turns a clicked grid row into an award id from column 1 and a team slot, then shows the
    ''' winner if a year is chosen.
    ''' </summary>
    Private Sub de(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AwardsGrid.CellClick
        ' Header clicks report RowIndex -1 and are ignored.
        If e.RowIndex > -1 Then
            cc = AwardsGrid.Item(1, e.RowIndex).Value
            If cd = 0 Then
                If cc >= 7 Then
                    If cc = 7 Then
                        ' First team rows are 6-10, so row 6 gives slot 1 and row 10 gives slot 5.
                        cg = AwardsGrid.CurrentRow.Index - 5
                    ElseIf cc = 8 Then
                        ' Second team rows 11-15 map to slots 1-5, for example row 13 minus 10
                        ' gives slot 3.
                        cg = AwardsGrid.CurrentRow.Index - 10
                    End If
                Else
                    ' Slot 0 makes DisplayAwards show the first matching record instead of counting rows.
                    cg = 0
                End If
            Else
                If cc >= 13 Then
                    If cc = 13 Then
                        ' Conference first team rows 4-8 map to slots 1-5, for example row 4 minus
                        ' 3 gives slot 1.
                        cg = AwardsGrid.CurrentRow.Index - 3
                    ElseIf cc = 14 Then
                        ' Conference second team rows 9-13 map to slots 1-5, for example row 13
                        ' minus 8 gives slot 5.
                        cg = AwardsGrid.CurrentRow.Index - 8
                    End If
                Else
                    cg = 0
                End If
            End If
            If cmbAwardsYear.SelectedIndex >= 0 And cc > 0 Then Call DisplayAwards()
        End If
    End Sub
    ''' <summary>
    ''' Applies the same id and slot mapping as de, but reads the grid's current row whenever the
    ''' selection changes.
    ''' </summary>
    Private Sub df(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwardsGrid.SelectionChanged
        ' Guards the CurrentRow read, because an empty grid has no current row.
        If AwardsGrid.RowCount > 0 Then
            If AwardsGrid.CurrentRow.Index >= 0 Then
                cc = AwardsGrid.Item(1, AwardsGrid.CurrentRow.Index).Value
                If cd = 0 Then
                    If cc >= 7 Then
                        If cc = 7 Then
                            cg = AwardsGrid.CurrentRow.Index - 5
                        ElseIf cc = 8 Then
                            cg = AwardsGrid.CurrentRow.Index - 10
                        End If
                    Else
                        cg = 0
                    End If
                Else
                    If cc >= 13 Then
                        If cc = 13 Then
                            cg = AwardsGrid.CurrentRow.Index - 3
                        ElseIf cc = 14 Then
                            cg = AwardsGrid.CurrentRow.Index - 8
                        End If
                    Else
                        cg = 0
                    End If
                End If
                If cmbAwardsYear.SelectedIndex >= 0 And cc > 0 Then Call DisplayAwards()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Maps cc back to the AwardName stored in the database and its image, then queries the Awards
    ''' table for the chosen season and fills the winner labels and logo.
    ''' </summary>
    Private Sub DisplayAwards()
        Dim i, rowNumber As Int16
        Dim currentAward As String = ""
        ' Season value from the year combo. It is put into the SQL unquoted, as a number.
        i = cmbAwardsYear.SelectedValue

        ' An id outside 1-14 leaves currentAward empty and the previous award image in place.
        If cc = 1 Then
            currentAward = "Norton Award"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_norton.png")

        ElseIf cc = 2 Then
            currentAward = "WS Player of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_poy.png")

        ElseIf cc = 3 Then
            currentAward = League.GetMainTourn() & " Tournament MOP"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_mop.png")

        ElseIf cc = 4 Then
            currentAward = "WS Defensive Player of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_dpoy.png")

        ElseIf cc = 5 Then
            currentAward = "WS Freshman of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_foy.png")

        ElseIf cc = 6 Then
            currentAward = "WS Coach of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_coy.png")

        ElseIf cc = 7 Then
            currentAward = "All-American 1st Team"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allamer1.png")

        ElseIf cc = 8 Then
            currentAward = "All-American 2nd Team"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allamer2.png")

        ElseIf cc = 9 Then
            currentAward = ConferenceList(cd).GetConfAbbrev & " Player of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_cpoy.png")

        ElseIf cc = 10 Then
            currentAward = ConferenceList(cd).GetConfAbbrev & " Defensive Player of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_cdpoy.png")

        ElseIf cc = 11 Then
            currentAward = ConferenceList(cd).GetConfAbbrev & " Freshman of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_cfoy.png")

        ElseIf cc = 12 Then
            currentAward = ConferenceList(cd).GetConfAbbrev & " Coach of the Year"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_ccoy.png")

        ElseIf cc = 13 Then
            ' Unlike the grid text, stored conference team award names carry the conference
            ' abbreviation as a prefix.
            currentAward = ConferenceList(cd).GetConfAbbrev & " All-Conference 1st Team"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allconf1.png")

        ElseIf cc = 14 Then
            currentAward = ConferenceList(cd).GetConfAbbrev & " All-Conference 2nd Team"
            imgAward.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/award_allconf2.png")

        End If
        imgAward.Visible = True

        ' The working save is opened on each call with the read-only flag set, and closed and
        ' released at the end.
        cq = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath & "\saves\working.cbb"), True, True)
        ' A single-winner award shows the first matching record, and an empty result blanks the
        ' display.
        If cg = 0 Then
            ' Doubling apostrophes keeps the award name a valid SQL string literal when a
            ' conference abbreviation or tournament name contains a quote.
            cr = cq.OpenRecordset("SELECT * FROM Awards Where Season = " & i & " AND AwardName = '" & Replace(currentAward, "'", "''") & "'")
            ' RecordCount is used only as a non-empty test, and the fields read are those of the
            ' first record.
            If cr.RecordCount > 0 Then
                labAwardPlayer.Text = cr.Fields("PlayerName").Value
                ' TeamID is the key into TeamList for both the school name and the logo path.
                labAwardSchool.Text = TeamList.Item(cr.Fields("TeamID").Value).GetSchoolName
                ' The logo is loaded only when the file exists under the league logo folder;
                ' otherwise the picture is cleared.
                If fileExists(League.GetLogoPath() & TeamList.Item(cr.Fields("TeamID").Value).GetLogoPath) Then imgAwardTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamList.Item(cr.Fields("TeamID").Value).GetLogoPath) Else imgAwardTeamLogo.Image = Nothing
            Else
                labAwardPlayer.Text = ""
                labAwardSchool.Text = ""
                imgAwardTeamLogo.Image = Nothing
            End If
            cr.Close()
            ' ReleaseComObject frees the COM wrapper right after Close instead of waiting for
            ' garbage collection.
            ReleaseComObject(cr)
        Else
            rowNumber = 0
            ' For a team award, every matching record is walked and counted from 1, and the cg-th
            ' in recordset order is shown. For example, cg 3 shows the third record. If fewer than
            ' cg records match, the labels keep whatever was shown before.
            cr = cq.OpenRecordset("SELECT * FROM Awards Where Season = " & i & " AND AwardName = '" & Replace(currentAward, "'", "''") & "'")
            Do Until cr.EOF
                rowNumber += 1
                If rowNumber = cg Then
                    labAwardPlayer.Text = cr.Fields("PlayerName").Value
                    labAwardSchool.Text = TeamList.Item(cr.Fields("TeamID").Value).GetSchoolName
                    If fileExists(League.GetLogoPath() & TeamList.Item(cr.Fields("TeamID").Value).GetLogoPath) Then imgAwardTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamList.Item(cr.Fields("TeamID").Value).GetLogoPath) Else imgAwardTeamLogo.Image = Nothing
                End If
                cr.MoveNext()
            Loop
            cr.Close()
            ReleaseComObject(cr)
        End If
        cq.Close()
        ' The database is released last, after its recordset has been closed and released in
        ' either branch.
        ReleaseComObject(cq)
    End Sub
    ''' <summary>
    ''' Switches the player records conference. It swaps the logo and rebuilds the table once the
    ''' form is valid.
    ''' </summary>
    Private Sub dh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlayerRecordsConferences.SelectedIndexChanged
        ce = cmbPlayerRecordsConferences.SelectedValue
        ' The old image is held so it can be disposed only after the new one is assigned.
        ' Disposing it first would leave the picture box pointing at a disposed image.
        Dim oldLogo As System.Drawing.Image = imgConfLogo.Image
        If ce = 0 Then
            ' Conference 0 shows the league's own logo from the same assn folder.
            imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & "assn/" & League.GetLeagueLogoPath())
        Else
            imgConfLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & "assn/" & ConferenceList(ce).GetLogoPath())
        End If
        If oldLogo IsNot Nothing Then oldLogo.Dispose()
        ' The validForm gate prevents dk from running while the form is still being set up.
        If validForm = True Then dk()
    End Sub
    ''' <summary>
    ''' A category change always rebuilds the records table. dj reaches this handler when it sets
    ''' SelectedIndex.
    ''' </summary>
    Private Sub di(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlayerRecordsCategory.SelectedIndexChanged
        dk()
    End Sub
    ''' <summary>
    ''' Rebuilds the category list for the record type and keeps the previous category when it still
    ''' exists.
    ''' </summary>
    Private Sub dj(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlayerRecordsType.SelectedIndexChanged
        Dim previousIndex As Int16

        ' Taken before the list is cleared, because clearing resets the selection.
        previousIndex = cmbPlayerRecordsCategory.SelectedIndex
        ' Detaching any DataSource first is needed because a bound combo's Items cannot be cleared
        ' or added to.
        cmbPlayerRecordsCategory.DataSource = Nothing
        cmbPlayerRecordsCategory.Items.Clear()

        ' Type index 0 is single game, 1 season and 2 career. Only season and career add Double
        ' Doubles, Triple Doubles and Games, giving 17 categories.
        If cmbPlayerRecordsType.SelectedIndex > 0 Then
            cmbPlayerRecordsCategory.Items.Add("Field Goals Made")
            cmbPlayerRecordsCategory.Items.Add("Field Goals Attempted")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Made")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Attempted")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Made")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Attempted")
            cmbPlayerRecordsCategory.Items.Add("Field Goal Pct.")
            cmbPlayerRecordsCategory.Items.Add("Free Throw Pct.")
            cmbPlayerRecordsCategory.Items.Add("3 Point Pct.")
            cmbPlayerRecordsCategory.Items.Add("Points")
            cmbPlayerRecordsCategory.Items.Add("Assists")
            cmbPlayerRecordsCategory.Items.Add("Rebounds")
            cmbPlayerRecordsCategory.Items.Add("Steals")
            cmbPlayerRecordsCategory.Items.Add("Blocks")
            cmbPlayerRecordsCategory.Items.Add("Double Doubles")
            cmbPlayerRecordsCategory.Items.Add("Triple Doubles")
            cmbPlayerRecordsCategory.Items.Add("Games")

            ' Setting SelectedIndex fires the category handler, which rebuilds the records table.
            If previousIndex <= 0 Then
                cmbPlayerRecordsCategory.SelectedIndex = 0
            Else
                cmbPlayerRecordsCategory.SelectedIndex = previousIndex
            End If
        Else
            cmbPlayerRecordsCategory.Items.Add("Field Goals Made")
            cmbPlayerRecordsCategory.Items.Add("Field Goals Attempted")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Made")
            cmbPlayerRecordsCategory.Items.Add("Free Throws Attempted")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Made")
            cmbPlayerRecordsCategory.Items.Add("3 Pointers Attempted")
            cmbPlayerRecordsCategory.Items.Add("Field Goal Pct.")
            cmbPlayerRecordsCategory.Items.Add("Free Throw Pct.")
            cmbPlayerRecordsCategory.Items.Add("3 Point Pct.")
            cmbPlayerRecordsCategory.Items.Add("Points")
            cmbPlayerRecordsCategory.Items.Add("Assists")
            cmbPlayerRecordsCategory.Items.Add("Rebounds")
            cmbPlayerRecordsCategory.Items.Add("Steals")
            cmbPlayerRecordsCategory.Items.Add("Blocks")

            ' Single-game mode has indices 0-13 only, so a previous index of 14 or more falls back
            ' to 0. For example, Games at index 16 becomes Field Goals Made.
            If previousIndex <= 0 Or previousIndex >= 14 Then
                cmbPlayerRecordsCategory.SelectedIndex = 0
            Else
                cmbPlayerRecordsCategory.SelectedIndex = previousIndex
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills playerRecSourceTable with up to 30 ranked entries for the chosen conference (0 = league), record type
    ''' and category. Ranks whose value is 0 or less are skipped, so empty slots give no row.
    ''' </summary>
    Private Sub dk()
        Dim recordText As String
        Dim gameRank, seasonRank, careerRank, confGameRank, confSeasonRank, confCareerRank As Integer
        playerRecSourceTable.Clear()

        ' Conference 0 reads the league record arrays. Any other value reads that conference's
        ' entry in the Conf record lists.
        If ce = 0 Then
            If cmbPlayerRecordsType.SelectedIndex = 0 Then
                For gameRank = 1 To 30
                    ' The category number is SelectedIndex plus 1, and frmTeamHistory.GetBoxName
                    ' turns it into the key each record lookup takes.
                    If LeagueGameRecord(gameRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                        ' Categories 7-9 are the three percentage stats. They are shown with three
                        ' decimals, so 0.5 becomes ".500". Other values are shown as plain text.
                        If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                            recordText = Format(LeagueGameRecord(gameRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                        Else
                            recordText = LeagueGameRecord(gameRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))
                        End If
                        ' Row columns are rank label, player name, school, value, year, opponent
                        ' school and numeric rank. Only game records fill the opponent.
                        playerRecSourceTable.Rows.Add("  " & CStr(gameRank) & ".", LeagueGameRecord(gameRank).GetRecordFullName(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(LeagueGameRecord(gameRank).GetRecordTeam(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName(), recordText, LeagueGameRecord(gameRank).GetRecordYear(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(LeagueGameRecord(gameRank).GetRecordOpp(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName(), gameRank)
                    End If
                Next
            ElseIf cmbPlayerRecordsType.SelectedIndex = 1 Then
                For seasonRank = 1 To 30
                    If LeagueSeasonRecord(seasonRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                        If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                            recordText = Format(LeagueSeasonRecord(seasonRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                        Else
                            recordText = LeagueSeasonRecord(seasonRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))
                        End If
                        ' Season records have no opponent, so that column gets a single space.
                        playerRecSourceTable.Rows.Add("  " & CStr(seasonRank) & ".", LeagueSeasonRecord(seasonRank).GetRecordFullName(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(LeagueSeasonRecord(seasonRank).GetRecordTeam(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName(), recordText, LeagueSeasonRecord(seasonRank).GetRecordYear(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), " ", seasonRank)
                    End If
                Next
            ElseIf cmbPlayerRecordsType.SelectedIndex = 2 Then
                For careerRank = 1 To 30
                    If LeagueCareerRecord(careerRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                        If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                            recordText = Format(LeagueCareerRecord(careerRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                        Else
                            recordText = LeagueCareerRecord(careerRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))
                        End If
                        ' Career records leave the school column empty as well as the opponent.
                        playerRecSourceTable.Rows.Add("  " & CStr(careerRank) & ".", LeagueCareerRecord(careerRank).GetRecordFullName(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), "", recordText, LeagueCareerRecord(careerRank).GetRecordYear(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), " ", careerRank)
                    End If
                Next
            End If
        Else
            If cmbPlayerRecordsType.SelectedIndex = 0 Then
                For confGameRank = 1 To 30
                    ' Conference lists are indexed first by conference ce, then by rank 1-30.
                    If ConfGameRecordList.Item(ce)(confGameRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                        If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                            recordText = Format(ConfGameRecordList.Item(ce)(confGameRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                        Else
                            recordText = ConfGameRecordList.Item(ce)(confGameRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))
                        End If
                        playerRecSourceTable.Rows.Add("  " & CStr(confGameRank) & ".", ConfGameRecordList.Item(ce)(confGameRank).GetRecordFullName(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(ConfGameRecordList.Item(ce)(confGameRank).GetRecordTeam(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName(), recordText, ConfGameRecordList.Item(ce)(confGameRank).GetRecordYear(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(ConfGameRecordList.Item(ce)(confGameRank).GetRecordOpp(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName(), confGameRank)
                    End If
                Next
            ElseIf cmbPlayerRecordsType.SelectedIndex = 1 Then
                For confSeasonRank = 1 To 30
                    If ConfSeasonRecordList.Item(ce)(confSeasonRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                        If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                            recordText = Format(ConfSeasonRecordList.Item(ce)(confSeasonRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                        Else
                            recordText = ConfSeasonRecordList.Item(ce)(confSeasonRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))
                        End If
                        playerRecSourceTable.Rows.Add("  " & CStr(confSeasonRank) & ".", ConfSeasonRecordList.Item(ce)(confSeasonRank).GetRecordFullName(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), TeamList.Item(ConfSeasonRecordList.Item(ce)(confSeasonRank).GetRecordTeam(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))).GetSchoolName(), recordText, ConfSeasonRecordList.Item(ce)(confSeasonRank).GetRecordYear(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), " ", confSeasonRank)
                    End If
                Next
            ElseIf cmbPlayerRecordsType.SelectedIndex = 2 Then
                For confCareerRank = 1 To 30
                    If ConfCareerRecordList.Item(ce)(confCareerRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)) > 0 Then
                        If cmbPlayerRecordsCategory.SelectedIndex + 1 > 6 And cmbPlayerRecordsCategory.SelectedIndex + 1 < 10 Then
                            recordText = Format(ConfCareerRecordList.Item(ce)(confCareerRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), ".000")
                        Else
                            recordText = ConfCareerRecordList.Item(ce)(confCareerRank).GetRecordValue(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1))
                        End If
                        playerRecSourceTable.Rows.Add("  " & CStr(confCareerRank) & ".", ConfCareerRecordList.Item(ce)(confCareerRank).GetRecordFullName(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), "", recordText, ConfCareerRecordList.Item(ce)(confCareerRank).GetRecordYear(frmTeamHistory.GetBoxName(cmbPlayerRecordsCategory.SelectedIndex + 1)), " ", confCareerRank)
                    End If
                Next
            End If
        End If
    End Sub
    ''' <summary>
    ''' Coach records counterpart of dh. It writes the same ce field and swaps the second conference
    ''' logo the same way.
    ''' </summary>
    Private Sub dl(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoachRecordsConferences.SelectedIndexChanged
        ce = cmbCoachRecordsConferences.SelectedValue
        Dim oldLogo As System.Drawing.Image = imgConfLogo2.Image
        If ce = 0 Then
            imgConfLogo2.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & "assn/" & League.GetLeagueLogoPath())
        Else
            imgConfLogo2.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & "assn/" & ConferenceList(ce).GetLogoPath())
        End If
        If oldLogo IsNot Nothing Then oldLogo.Dispose()
        ' C0AA1 is called only when the form is valid, matching the player records gate.
        If validForm = True Then C0AA1()
    End Sub
    ''' <summary>
    ''' A category change calls C0AA1 with no validForm check.
    ''' </summary>
    Private Sub cmbCoachRecordsCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoachRecordsCategory.SelectedIndexChanged
        C0AA1()
    End Sub
End Class
