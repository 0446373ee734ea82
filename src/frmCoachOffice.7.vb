' Drives the media pages of the coach office form: a day-by-day news page read from the working
' save database, a strip of report tabs (news, polls, Norton, awards, injuries, bubble, signings)
' and cards opened from the report grids. Choosing a day in cmbNewsDay resets the paging fields
' and calls UpdateNews. UpdateNews opens working.cbb, fills the headline labels and, when a team
' is loaded, the conference story labels, then closes the database. Each tab image hides itself,
' shows the other tab images and hides every report frame, and every tab but news then calls the
' routine that fills its report. Awards, injuries and signings share intReportConf, which each tab
' reloads from its own combo before building its data.
Option Strict Off
Option Explicit On

Imports DAO
Imports ESELLERATECONTROL365Lib
Partial Public Class frmCoachOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' Redraws the news page for the day chosen in cmbNewsDay. It sets the paging buttons and then
    ''' fills two label lists from MediaNews. The paging windows (nEndWeek/nStartWeek and
    ''' nEndDay/nStartDay) and the page counters must already hold their values, because this method
    ''' only reads them.
    ''' </summary>
    Private Sub UpdateNews()

        ' nNewsDay comes from the item's value, not its index. The paging buttons rely on the two
        ' agreeing as day = index + 1.
        nNewsDay = CShort(cmbNewsDay.SelectedValue)

        ' Day 1 has no earlier day, so the back button is disabled there; otherwise
        ' butLastDay_Click would select index -1.
        If nNewsDay = 1 Then
            butLastDay.Enabled = False
        Else
            butLastDay.Enabled = True
        End If

        ' Paging forward stops at League.GameDate. For example, with GameDate 12, day 12 disables
        ' the button and day 11 enables it.
        If nNewsDay >= League.GameDate Then
            butNextDay.Enabled = False
        Else
            butNextDay.Enabled = True
        End If

        ' The back-page controls for the two lists show only when their counter is above 1.
        ' cmbNewsDay_SelectedIndexChanged puts both counters back to 1, so a new day always starts
        ' with them hidden.
        If nEmailCounter = 1 Then
            butLastC.Visible = False
            imgLastC.Visible = False
        Else
            butLastC.Visible = True
            imgLastC.Visible = True
        End If

        If nweekcounter = 1 Then
            butLastN.Visible = False
            imgLastN.Visible = False
        Else
            butLastN.Visible = True
            imgLastN.Visible = True
        End If

        Dim tDao As Database

        ' All 21 slots of both arrays are emptied first, starting at index 1. When a day or page
        ' returns fewer stories than before, no old titles are left in the lower labels.
        For [Loop] As Short = 1 To 21
            labHead(CInt([Loop])).Text = ""
        Next

        For [Loop] As Short = 1 To 21
            labStory(CInt([Loop])).Text = ""
        Next

        Dim CurrentStory As Short
        Dim CurrentRow As Short

        CurrentStory = 0
        CurrentRow = 0

        ' The database is opened exclusively and read-only under saves in the application folder.
        ' It is closed at the end of the method, so it is held only while the labels are filled.
        tDao = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)

        ' The day number is concatenated into the SQL. Sorting by StoryValue descending puts the
        ' highest-valued stories at the lowest positions, so the first page holds the top stories.
        Dim rsNews As Recordset = tDao.OpenRecordset("SELECT * FROM MediaNews WHERE Day = " & nNewsDay & " ORDER BY StoryValue Desc")

        Do Until rsNews.EOF = True
            ' Rows with a negative StoryValue are skipped and do not count as a position, so only
            ' non-negative stories are paged through the headline list.
            If rsNews.Fields("StoryValue").Value >= 0 Then
                CurrentStory = CurrentStory + 1
                ' The window is inclusive at both ends, and CurrentRow restarts at label 1 for
                ' each window. With the defaults 0 and 20, positions 1 to 20 fill labHead(1) to
                ' labHead(20). With a window of 21 to 40, position 21 goes to labHead(1).
                If CurrentStory >= nEndWeek And CurrentStory <= nStartWeek Then
                    CurrentRow = CurrentRow + 1
                    labHead(CInt(CurrentRow)).Text = rsNews.Fields("Title").Value
                End If
            End If
            rsNews.MoveNext()
        Loop

        ' The first recordset is closed and released before rsNews is reassigned, so its COM
        ' object is not left behind when the variable is reused.
        rsNews.Close()
        ReleaseComObject(rsNews)

        ' Position and row counting restart for the conference list, which is paged on its own
        ' with nEndDay and nStartDay.
        CurrentStory = 0
        CurrentRow = 0

        ' With no team loaded, this list stays as cleared above.
        If League.TeamLoaded > 0 Then

            ' A story matches the loaded team's conference through either Conf or Conf2, so a
            ' story tagged with two conferences appears for both. This query has no StoryValue
            ' filter, so negative-value rows are counted here.
            rsNews = tDao.OpenRecordset("SELECT * FROM MediaNews WHERE Day = " & nNewsDay & " AND (Conf = " & TeamList.Item(League.TeamLoaded).ConferenceID & " OR Conf2 = " & TeamList.Item(League.TeamLoaded).ConferenceID & ") ORDER BY StoryValue Desc")

            Do Until rsNews.EOF = True

                CurrentStory = CurrentStory + 1
                ' Uses the same inclusive window rule as the headline list: with the defaults 0
                ' and 20, the first 20 conference stories land in labStory(1) to labStory(20).
                If CurrentStory >= nEndDay And CurrentStory <= nStartDay Then
                    CurrentRow = CurrentRow + 1
                    labStory(CInt(CurrentRow)).Text = rsNews.Fields("Title").Value
                End If
                rsNews.MoveNext()
            Loop

            rsNews.Close()
            ReleaseComObject(rsNews)

        End If

        ' The database is closed and its COM reference released on every path through the method,
        ' including when no team is loaded.
        tDao.Close()
        ReleaseComObject(tDao)

    End Sub

    ''' <summary>
    ''' Hides all six pop-up frames at once, so whichever frame the close button sits on is
    ''' dismissed along with any others that are open.
    ''' </summary>
    Private Sub butCloseNewsFra_Click(sender As System.Object, e As System.EventArgs) Handles butCloseNewsFra.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraPhone.Visible = False
        fraEmail.Visible = False
        fraNews.Visible = False
        fraDates.Visible = False
        fraTeamInfo.Visible = False
        fraPhilosophy.Visible = False
    End Sub

    ''' <summary>
    ''' Changes the day in the combo and lets its change event do the redraw.
    ''' </summary>
    Private Sub butLastDay_Click(sender As System.Object, e As System.EventArgs) Handles butLastDay.Click
        ' Day d sits at combo index d - 1, so index nNewsDay - 2 is the previous day. For example,
        ' day 5 selects index 3, which is day 4. Changing the index fires
        ' cmbNewsDay_SelectedIndexChanged, which resets paging and redraws.
        cmbNewsDay.SelectedIndex = nNewsDay - 2
    End Sub

    Private Sub butNextDay_Click(sender As System.Object, e As System.EventArgs) Handles butNextDay.Click
        ' Index nNewsDay is the day after the shown one. For example, day 5 selects index 5, which
        ' is day 6. This only works while the combo lists days in order starting at day 1.
        cmbNewsDay.SelectedIndex = nNewsDay
    End Sub

    ''' <summary>
    ''' Each day change, including one made through butLastDay or butNextDay, resets both paging
    ''' windows to 0–20 and both counters to 1 before UpdateNews reads them. A new day therefore
    ''' always opens on its first page of each list.
    ''' </summary>
    Private Sub cmbNewsDay_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbNewsDay.SelectedIndexChanged
        nEndWeek = 0
        nStartWeek = 20
        nEndDay = 0
        nStartDay = 20
        nweekcounter = 1
        nEmailCounter = 1
        UpdateNews()
    End Sub

    Private Sub cmbAwardsConf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbAwardsConf.SelectedIndexChanged

        ' intReportConf is shared by the awards, injuries and signings tabs. Each tab reloads it from
        ' its own combo when opened, so a hidden tab only stores the value here.
        intReportConf = CShort(cmbAwardsConf.SelectedValue)
        ' The data set is rebuilt only while the awards frame is showing. When the frame is
        ' hidden, the new conference waits in intReportConf until the tab is opened.
        If fraAwards.Visible = True Then
            Call CreateAwardDataSet()
        End If

    End Sub

    ''' <summary>
    ''' Opens the player card for the row that was double-clicked. Header clicks (row -1) are
    ''' ignored. Columns 0 and 1 take the ID from column 1, and any later column takes it from
    ''' column 3. A row whose ID cell holds 10000 opens nothing.
    ''' </summary>
    Private Sub AwardsGrid_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles AwardsGrid.CellDoubleClick

        Dim CellX As Short

        If e.RowIndex > -1 Then
            If e.ColumnIndex <= 1 Then
                If AwardsGrid(1, e.RowIndex).Value <> 10000 Then
                    ' RecruitOrder is left with this one ID in slot 1 and zeros in slots 2 to
                    ' 1800, so no IDs from an earlier list remain after it.
                    RecruitOrder(1) = CShort(AwardsGrid(1, e.RowIndex).Value)
                    For CellX = 2 To 1800
                        RecruitOrder(CellX) = 0
                    Next
                    frmPlayerCard.txtPID.Text = AwardsGrid(1, e.RowIndex).Value
                    ' txtPID is set before the card is hidden, formatted and shown with
                    ' ShowCard(1, True). The same order is used for every grid in this form.
                    frmPlayerCard.Visible = False
                    frmPlayerCard.FormatCard()
                    frmPlayerCard.ShowCard(1, True)
                End If
            Else
                ' Cells to the right of column 1 are read against the ID in column 3, with the
                ' same 10000 check.
                If AwardsGrid(3, e.RowIndex).Value <> 10000 Then
                    RecruitOrder(1) = CShort(AwardsGrid(3, e.RowIndex).Value)
                    For CellX = 2 To 1800
                        RecruitOrder(CellX) = 0
                    Next
                    frmPlayerCard.txtPID.Text = AwardsGrid(3, e.RowIndex).Value
                    frmPlayerCard.Visible = False
                    frmPlayerCard.FormatCard()
                    frmPlayerCard.ShowCard(1, True)
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Same rule as the awards combo: intReportConf always changes, but the injury data is rebuilt
    ''' only while fraInjuries is visible.
    ''' </summary>
    Private Sub cmbInjuryConf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbInjuryConf.SelectedIndexChanged

        intReportConf = CShort(cmbInjuryConf.SelectedValue)
        If fraInjuries.Visible = True Then
            Call CreateInjuryDataSet()
        End If

    End Sub

    ''' <summary>
    ''' Injury rows take their ID only from column 1, whatever column was clicked. Header clicks and
    ''' rows holding 10000 are ignored.
    ''' </summary>
    Private Sub InjuryGrid_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles InjuryGrid.CellDoubleClick

        Dim CellY As Short

        If e.RowIndex > -1 Then
            If InjuryGrid(1, e.RowIndex).Value <> 10000 Then
                RecruitOrder(1) = CShort(InjuryGrid(1, e.RowIndex).Value)
                For CellY = 2 To 1800
                    RecruitOrder(CellY) = 0
                Next
                frmPlayerCard.txtPID.Text = InjuryGrid(1, e.RowIndex).Value
                frmPlayerCard.Visible = False
                frmPlayerCard.FormatCard()
                frmPlayerCard.ShowCard(1, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' The three poll buttons differ only in the PollsNum they set (1, 2 or 3) before UpdatePolls
    ''' redraws.
    ''' </summary>
    Private Sub butPoll0_Click(sender As System.Object, e As System.EventArgs) Handles butPoll0.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        PollsNum = 1
        Call UpdatePolls()
    End Sub

    Private Sub butPoll1_Click(sender As System.Object, e As System.EventArgs) Handles butPoll1.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        PollsNum = 2
        Call UpdatePolls()
    End Sub

    Private Sub butPoll2_Click(sender As System.Object, e As System.EventArgs) Handles butPoll2.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        PollsNum = 3
        Call UpdatePolls()
    End Sub

    ''' <summary>
    ''' Same rule as the other report combos: the signings list is rebuilt only while its frame is
    ''' visible.
    ''' </summary>
    Private Sub cmbSigningsConf_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSigningsConf.SelectedIndexChanged

        intReportConf = CShort(cmbSigningsConf.SelectedValue)
        If fraSignings.Visible = True Then
            Call ShowSignings()
        End If

    End Sub

    ''' <summary>
    ''' Works like the injury grid, but opens frmRecruitCard instead of frmPlayerCard, using the ID
    ''' in column 1.
    ''' </summary>
    Private Sub SigningsGrid_CellDoubleClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles SigningsGrid.CellDoubleClick

        Dim CellZ As Short

        If e.RowIndex > -1 Then

            If SigningsGrid(1, e.RowIndex).Value <> 10000 Then
                RecruitOrder(1) = CShort(SigningsGrid(1, e.RowIndex).Value)
                For CellZ = 2 To 1800
                    RecruitOrder(CellZ) = 0
                Next
                frmRecruitCard.txtPID.Text = SigningsGrid(1, e.RowIndex).Value
                frmRecruitCard.Visible = False
                frmRecruitCard.FormatCard()
                frmRecruitCard.ShowCard(1, True)
            End If
        End If

    End Sub



    ''' <summary>
    ''' Hides every report frame and refreshes nothing, so the news page shows whatever UpdateNews
    ''' last drew.
    ''' </summary>
    Private Sub imgNewsTabOff_Click(sender As System.Object, e As System.EventArgs) Handles imgNewsTabOff.Click

        imgNewsTabOff.Visible = False
        imgPollsTabOff.Visible = True
        imgNortonTabOff.Visible = True
        imgAwardsTabOff.Visible = True
        imgInjuriesTabOff.Visible = True
        imgBubbleTabOff.Visible = True
        imgSigningsTabOff.Visible = True

        fraPolls.Visible = False
        fraNorton.Visible = False
        fraAwards.Visible = False
        fraInjuries.Visible = False
        fraBubble.Visible = False
        fraSignings.Visible = False

    End Sub

    ''' <summary>
    ''' Like every tab handler here, it first hides all six frames and then leaves its own tab image
    ''' hidden. UpdatePolls then fills the polls view for the current PollsNum.
    ''' </summary>
    Private Sub imgPollsTabOff_Click(sender As System.Object, e As System.EventArgs) Handles imgPollsTabOff.Click

        imgNewsTabOff.Visible = True
        imgPollsTabOff.Visible = False
        imgNortonTabOff.Visible = True
        imgAwardsTabOff.Visible = True
        imgInjuriesTabOff.Visible = True
        imgBubbleTabOff.Visible = True
        imgSigningsTabOff.Visible = True

        fraPolls.Visible = False
        fraNorton.Visible = False
        fraAwards.Visible = False
        fraInjuries.Visible = False
        fraBubble.Visible = False
        fraSignings.Visible = False

        UpdatePolls()

    End Sub

    ''' <summary>
    ''' UpdateNortonOfWeek makes fraNorton visible itself after filling it.
    ''' </summary>
    Private Sub imgNortonTabOff_Click(sender As System.Object, e As System.EventArgs) Handles imgNortonTabOff.Click

        imgNewsTabOff.Visible = True
        imgPollsTabOff.Visible = True
        imgNortonTabOff.Visible = False
        imgAwardsTabOff.Visible = True
        imgInjuriesTabOff.Visible = True
        imgBubbleTabOff.Visible = True
        imgSigningsTabOff.Visible = True

        fraPolls.Visible = False
        fraNorton.Visible = False
        fraAwards.Visible = False
        fraInjuries.Visible = False
        fraBubble.Visible = False
        fraSignings.Visible = False

        UpdateNortonOfWeek()

    End Sub

    ''' <summary>
    ''' The conference is read from cmbInjuryConf before the data set is built, because another
    ''' tab's combo may have left a different value in the shared intReportConf.
    ''' </summary>
    Private Sub imgInjuriesTabOff_Click(sender As System.Object, e As System.EventArgs) Handles imgInjuriesTabOff.Click

        imgNewsTabOff.Visible = True
        imgPollsTabOff.Visible = True
        imgNortonTabOff.Visible = True
        imgAwardsTabOff.Visible = True
        imgInjuriesTabOff.Visible = False
        imgBubbleTabOff.Visible = True
        imgSigningsTabOff.Visible = True

        fraPolls.Visible = False
        fraNorton.Visible = False
        fraAwards.Visible = False
        fraInjuries.Visible = False
        fraBubble.Visible = False
        fraSignings.Visible = False

        intReportConf = CShort(cmbInjuryConf.SelectedValue)
        Call CreateInjuryDataSet()

    End Sub

    Private Sub imgAwardsTabOff_Click(sender As System.Object, e As System.EventArgs) Handles imgAwardsTabOff.Click

        imgNewsTabOff.Visible = True
        imgPollsTabOff.Visible = True
        imgNortonTabOff.Visible = True
        imgAwardsTabOff.Visible = False
        imgInjuriesTabOff.Visible = True
        imgBubbleTabOff.Visible = True
        imgSigningsTabOff.Visible = True

        fraPolls.Visible = False
        fraNorton.Visible = False
        fraAwards.Visible = False
        fraInjuries.Visible = False
        fraBubble.Visible = False
        fraSignings.Visible = False

        ' intReportConf must be set before CreateAwardDataSet, because another tab's combo may have left a
        ' different conference in it.
        intReportConf = CShort(cmbAwardsConf.SelectedValue)
        Call CreateAwardDataSet()

    End Sub

    ''' <summary>
    ''' Opens the bubble report with ShowBubble. No conference is set first, so this report does not
    ''' change intReportConf.
    ''' </summary>
    Private Sub imgBubbleTabOff_Click(sender As System.Object, e As System.EventArgs) Handles imgBubbleTabOff.Click

        imgNewsTabOff.Visible = True
        imgPollsTabOff.Visible = True
        imgNortonTabOff.Visible = True
        imgAwardsTabOff.Visible = True
        imgInjuriesTabOff.Visible = True
        imgBubbleTabOff.Visible = False
        imgSigningsTabOff.Visible = True

        fraPolls.Visible = False
        fraNorton.Visible = False
        fraAwards.Visible = False
        fraInjuries.Visible = False
        fraBubble.Visible = False
        fraSignings.Visible = False

        ShowBubble()

    End Sub

    ''' <summary>
    ''' Reloads intReportConf from the signings combo, for the same reason as the awards and
    ''' injuries tabs, before ShowSignings runs.
    ''' </summary>
    Private Sub imgSigningsTabOff_Click(sender As System.Object, e As System.EventArgs) Handles imgSigningsTabOff.Click

        imgNewsTabOff.Visible = True
        imgPollsTabOff.Visible = True
        imgNortonTabOff.Visible = True
        imgAwardsTabOff.Visible = True
        imgInjuriesTabOff.Visible = True
        imgBubbleTabOff.Visible = True
        imgSigningsTabOff.Visible = False

        fraPolls.Visible = False
        fraNorton.Visible = False
        fraAwards.Visible = False
        fraInjuries.Visible = False
        fraBubble.Visible = False
        fraSignings.Visible = False

        intReportConf = CShort(cmbSigningsConf.SelectedValue)
        Call ShowSignings()

    End Sub

    ''' <summary>
    ''' Fills five fixed slots from League.GetNortonList(1) to (5). A list entry above 0 is used as
    ''' a PlayerList key; anything else blanks that slot. The frame is shown at the end whichever
    ''' branch ran.
    ''' </summary>
    Private Sub UpdateNortonOfWeek()

        ' While GameDate is below 99, only the overlay is shown and the five slots keep whatever
        ' they last held.
        If League.GameDate < 99 Then
            imgNortonOverlay.Visible = True
        Else
            imgNortonOverlay.Visible = False
            ' The old images are disposed before new ones load. Image.FromFile keeps its file
            ' locked until the image is disposed, so repeated visits would otherwise keep piling
            ' up open images.
            ReleaseImage(imgNortonPlayer1)
            ReleaseImage(imgNortonLogo1)
            If League.GetNortonList(1) > 0 Then
                With PlayerList.Item(League.GetNortonList(1))
                    ' The photo is loaded without an existence check, while the logo is checked
                    ' with fileExists and left blank when its file is absent.
                    imgNortonPlayer1.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & .GetPhoto)
                    If fileExists(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath) = True Then
                        imgNortonLogo1.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath)
                    Else
                        imgNortonLogo1.Image = Nothing
                    End If
                    labPlayerName1.Text = .GetFirstName & " " & .GetLastName
                    labTeamName1.Text = TeamList.Item(.TeamID).GetSchoolName
                    labPosition1.Text = ConvertPosition(.Position) & " #" & .JerseyNum
                    ' Per-game stats are looked up by PlayerID in CurrentStatsList and shown to
                    ' one decimal; for example, 7.46 becomes "7.5".
                    labPPG1.Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0")
                    labRPG1.Text = Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0")
                    labAPG1.Text = Format(CurrentStatsList.Item(.PlayerID).APG, "0.0")
                    labBPG1.Text = Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0")
                    labSPG1.Text = Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0")
                End With
            Else
                ' With no player in this list position, every control in the slot is emptied, so
                ' none of the previous player's details stay on screen.
                imgNortonPlayer1.Image = Nothing
                imgNortonLogo1.Image = Nothing
                labPlayerName1.Text = ""
                labTeamName1.Text = ""
                labPosition1.Text = ""
                labPPG1.Text = ""
                labRPG1.Text = ""
                labAPG1.Text = ""
                labBPG1.Text = ""
                labSPG1.Text = ""
            End If
            ' Slots 2 to 5 repeat slot 1 exactly, each with its own numbered controls and its own
            ' GetNortonList position.
            ReleaseImage(imgNortonPlayer2)
            ReleaseImage(imgNortonLogo2)
            If League.GetNortonList(2) > 0 Then
                With PlayerList.Item(League.GetNortonList(2))
                    imgNortonPlayer2.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & .GetPhoto)
                    If fileExists(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath) = True Then
                        imgNortonLogo2.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath)
                    Else
                        imgNortonLogo2.Image = Nothing
                    End If
                    labPlayerName2.Text = .GetFirstName & " " & .GetLastName
                    labTeamName2.Text = TeamList.Item(.TeamID).GetSchoolName
                    labPosition2.Text = ConvertPosition(.Position) & " #" & .JerseyNum
                    labPPG2.Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0")
                    labRPG2.Text = Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0")
                    labAPG2.Text = Format(CurrentStatsList.Item(.PlayerID).APG, "0.0")
                    labBPG2.Text = Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0")
                    labSPG2.Text = Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0")
                End With
            Else
                imgNortonPlayer2.Image = Nothing
                imgNortonLogo2.Image = Nothing
                labPlayerName2.Text = ""
                labTeamName2.Text = ""
                labPosition2.Text = ""
                labPPG2.Text = ""
                labRPG2.Text = ""
                labAPG2.Text = ""
                labBPG2.Text = ""
                labSPG2.Text = ""
            End If
            ReleaseImage(imgNortonPlayer3)
            ReleaseImage(imgNortonLogo3)
            If League.GetNortonList(3) > 0 Then
                With PlayerList.Item(League.GetNortonList(3))
                    imgNortonPlayer3.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & .GetPhoto)
                    If fileExists(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath) = True Then
                        imgNortonLogo3.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath)
                    Else
                        imgNortonLogo3.Image = Nothing
                    End If
                    labPlayerName3.Text = .GetFirstName & " " & .GetLastName
                    labTeamName3.Text = TeamList.Item(.TeamID).GetSchoolName
                    labPosition3.Text = ConvertPosition(.Position) & " #" & .JerseyNum
                    labPPG3.Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0")
                    labRPG3.Text = Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0")
                    labAPG3.Text = Format(CurrentStatsList.Item(.PlayerID).APG, "0.0")
                    labBPG3.Text = Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0")
                    labSPG3.Text = Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0")
                End With
            Else
                imgNortonPlayer3.Image = Nothing
                imgNortonLogo3.Image = Nothing
                labPlayerName3.Text = ""
                labTeamName3.Text = ""
                labPosition3.Text = ""
                labPPG3.Text = ""
                labRPG3.Text = ""
                labAPG3.Text = ""
                labBPG3.Text = ""
                labSPG3.Text = ""
            End If
            ReleaseImage(imgNortonPlayer4)
            ReleaseImage(imgNortonLogo4)
            If League.GetNortonList(4) > 0 Then
                With PlayerList.Item(League.GetNortonList(4))
                    imgNortonPlayer4.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & .GetPhoto)
                    If fileExists(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath) = True Then
                        imgNortonLogo4.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath)
                    Else
                        imgNortonLogo4.Image = Nothing
                    End If
                    labPlayerName4.Text = .GetFirstName & " " & .GetLastName
                    labTeamName4.Text = TeamList.Item(.TeamID).GetSchoolName
                    labPosition4.Text = ConvertPosition(.Position) & " #" & .JerseyNum
                    labPPG4.Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0")
                    labRPG4.Text = Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0")
                    labAPG4.Text = Format(CurrentStatsList.Item(.PlayerID).APG, "0.0")
                    labBPG4.Text = Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0")
                    labSPG4.Text = Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0")
                End With
            Else
                imgNortonPlayer4.Image = Nothing
                imgNortonLogo4.Image = Nothing
                labPlayerName4.Text = ""
                labTeamName4.Text = ""
                labPosition4.Text = ""
                labPPG4.Text = ""
                labRPG4.Text = ""
                labAPG4.Text = ""
                labBPG4.Text = ""
                labSPG4.Text = ""
            End If
            ReleaseImage(imgNortonPlayer5)
            ReleaseImage(imgNortonLogo5)
            If League.GetNortonList(5) > 0 Then
                With PlayerList.Item(League.GetNortonList(5))
                    imgNortonPlayer5.Image = System.Drawing.Image.FromFile(League.GetPhotoPath & .GetPhoto)
                    If fileExists(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath) = True Then
                        imgNortonLogo5.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(.TeamID).GetLogoPath)
                    Else
                        imgNortonLogo5.Image = Nothing
                    End If
                    labPlayerName5.Text = .GetFirstName & " " & .GetLastName
                    labTeamName5.Text = TeamList.Item(.TeamID).GetSchoolName
                    labPosition5.Text = ConvertPosition(.Position) & " #" & .JerseyNum
                    labPPG5.Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0")
                    labRPG5.Text = Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0")
                    labAPG5.Text = Format(CurrentStatsList.Item(.PlayerID).APG, "0.0")
                    labBPG5.Text = Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0")
                    labSPG5.Text = Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0")
                End With
            Else
                imgNortonPlayer5.Image = Nothing
                imgNortonLogo5.Image = Nothing
                labPlayerName5.Text = ""
                labTeamName5.Text = ""
                labPosition5.Text = ""
                labPPG5.Text = ""
                labRPG5.Text = ""
                labAPG5.Text = ""
                labBPG5.Text = ""
                labSPG5.Text = ""
            End If
        End If

        ' Runs in both branches, so before game date 99 the frame is still shown, with the overlay
        ' covering it.
        fraNorton.Visible = True

    End Sub

    ''' <summary>
    ''' Takes the image out of the box before disposing it, so the PictureBox never holds a disposed
    ''' image. An empty box is left as it is.
    ''' </summary>
    Private Sub ReleaseImage(ByVal Box As System.Windows.Forms.PictureBox)
        Dim Old As System.Drawing.Image = Box.Image
        Box.Image = Nothing
        If Old IsNot Nothing Then Old.Dispose()
    End Sub

End Class
