' Shows one coach's profile card: name, team, contract, personality ratings, skill bars, a
' season-by-season history read from the working save database and career trophy totals. The coach
' shown is always the one whose ID is in txtCID; ShowCard reads it, and NextCoach and PrevCoach
' rewrite it before calling ShowCard again. Load moves the controls onto three header and base
' images, docks the form into frmBackground and leaves it hidden until ShowCard has filled every
' section. FormatCard must run once before any history is loaded, because GetHistory adds five
' values per row to the table it builds.
Imports System.Media
Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports DAO

Public Class frmCoachCard

    ''' <summary>
    ''' Opened fresh in each GetHistory call and closed again at the end of that call.
    ''' </summary>
    Private db As DAO.Database
    ''' <summary>
    ''' Holds this coach's CoachHistory rows, newest season first, while GetHistory copies them into
    ''' tblHistories.
    ''' </summary>
    Private rs As DAO.Recordset
    Private strPath As String
    ''' <summary>
    ''' 1-based position in RecruitOrder, used only when bIsOrdered is True; it stays between 1 and
    ''' 1800.
    ''' </summary>
    Private intIndex As Short
    ''' <summary>
    ''' Picks the navigation mode: False cycles through the four coach slots of the current coach's
    ''' team, and True walks the RecruitOrder list.
    ''' </summary>
    Private bIsOrdered As Boolean
    ''' <summary>
    ''' Stays False while Load reparents controls, so Resize events raised during setup (such as by
    ''' setting Dock) are ignored until the layout is ready.
    ''' </summary>
    Private bIsFormLoaded As Boolean
    ''' <summary>
    ''' FormatCard adds its columns and GetHistory refills its rows for every coach shown; the grid
    ''' is bound to it through HistoryGridSource.
    ''' </summary>
    Private tblHistories As DataTable = New DataTable
    '***************************************************************************************************
    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Clears the shared marker that Load set to "CoachCard".
        sActiveForm = ""
        Me.Close()

    End Sub

    Private Sub frmCoachCard_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' PassedKey is Public, so callers outside this form can drive the same shortcuts by
        ' passing a key code.
        PassedKey(e.KeyCode)

    End Sub

    Public Sub PassedKey(ByVal iKey As Short)

        ' 190, 188 and 88 are the Keys values for the period, comma and X keys; period and comma
        ' work only while the matching button is enabled.
        If iKey = 190 And butNext.Enabled = True Then

            ' The button is hidden and reshown around PSDoevents, as in butNext_Click, so the key
            ' and the click act alike; NextCoach plays the beep itself.
            butNext.Visible = False
            PSDoevents()
            butNext.Visible = True
            NextCoach()

        ElseIf iKey = 188 And butPrev.Enabled = True Then

            butPrev.Visible = False
            PSDoevents()
            butPrev.Visible = True
            PrevCoach()

        ElseIf iKey = 88 Then

            ' Closes the card like butClose but without the beep.
            sActiveForm = ""
            Me.Close()

        End If

    End Sub

    Private Sub frmCoachCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        sActiveForm = "CoachCard"
        bIsFormLoaded = False
        ' A control's Location is read in its parent's client coordinates, so each point is turned
        ' into screen coordinates from the form and back into the new parent's coordinates before
        ' the Parent changes, keeping the control where it was drawn.
        butClose.Location = imgHeaderT.PointToClient(Me.PointToScreen(butClose.Location))
        butClose.Parent = imgHeaderT
        butNext.Location = imgHeaderT.PointToClient(Me.PointToScreen(butNext.Location))
        butNext.Parent = imgHeaderT
        butPrev.Location = imgHeaderT.PointToClient(Me.PointToScreen(butPrev.Location))
        butPrev.Parent = imgHeaderT
        Button1.Location = imgHeaderT.PointToClient(Me.PointToScreen(Button1.Location))
        Button1.Parent = imgHeaderT
        Button2.Location = imgHeaderT.PointToClient(Me.PointToScreen(Button2.Location))
        Button2.Parent = imgHeaderT

        ' Coach photo, identity, contract and personality labels move onto imgHeaderL, so they are
        ' drawn inside it and follow it.
        imgCoach.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgCoach.Location))
        imgCoach.Parent = imgHeaderL
        labAge.Location = imgHeaderL.PointToClient(Me.PointToScreen(labAge.Location))
        labAge.Parent = imgHeaderL
        labExp.Location = imgHeaderL.PointToClient(Me.PointToScreen(labExp.Location))
        labExp.Parent = imgHeaderL
        labContract.Location = imgHeaderL.PointToClient(Me.PointToScreen(labContract.Location))
        labContract.Parent = imgHeaderL
        labYearsLeft.Location = imgHeaderL.PointToClient(Me.PointToScreen(labYearsLeft.Location))
        labYearsLeft.Parent = imgHeaderL
        labEarnings.Location = imgHeaderL.PointToClient(Me.PointToScreen(labEarnings.Location))
        labEarnings.Parent = imgHeaderL
        labAcademics.Location = imgHeaderL.PointToClient(Me.PointToScreen(labAcademics.Location))
        labAcademics.Parent = imgHeaderL
        labDiscipline.Location = imgHeaderL.PointToClient(Me.PointToScreen(labDiscipline.Location))
        labDiscipline.Parent = imgHeaderL
        labIntegrity.Location = imgHeaderL.PointToClient(Me.PointToScreen(labIntegrity.Location))
        labIntegrity.Parent = imgHeaderL
        labTemper.Location = imgHeaderL.PointToClient(Me.PointToScreen(labTemper.Location))
        labTemper.Parent = imgHeaderL
        labAmbition.Location = imgHeaderL.PointToClient(Me.PointToScreen(labAmbition.Location))
        labAmbition.Parent = imgHeaderL
        imgLogo.Location = imgHeaderL.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeaderL
        labWins.Location = imgHeaderL.PointToClient(Me.PointToScreen(labWins.Location))
        labWins.Parent = imgHeaderL
        labLosses.Location = imgHeaderL.PointToClient(Me.PointToScreen(labLosses.Location))
        labLosses.Parent = imgHeaderL
        labWinPct.Location = imgHeaderL.PointToClient(Me.PointToScreen(labWinPct.Location))
        labWinPct.Parent = imgHeaderL
        labNatTitles.Location = imgHeaderL.PointToClient(Me.PointToScreen(labNatTitles.Location))
        labNatTitles.Parent = imgHeaderL
        labConfTitles.Location = imgHeaderL.PointToClient(Me.PointToScreen(labConfTitles.Location))
        labConfTitles.Parent = imgHeaderL
        labCoachName.Location = imgHeaderL.PointToClient(Me.PointToScreen(labCoachName.Location))
        labCoachName.Parent = imgHeaderL
        labTeamName.Location = imgHeaderL.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeaderL
        labPosition.Location = imgHeaderL.PointToClient(Me.PointToScreen(labPosition.Location))
        labPosition.Parent = imgHeaderL

        ' Rating numbers and trophy labels move onto imgBase; the imgCurrentRating bars keep their
        ' parent.
        labCurrentRating0.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating0.Location))
        labCurrentRating0.Parent = imgBase
        labCurrentRating1.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating1.Location))
        labCurrentRating1.Parent = imgBase
        labCurrentRating2.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating2.Location))
        labCurrentRating2.Parent = imgBase
        labCurrentRating3.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating3.Location))
        labCurrentRating3.Parent = imgBase
        labCurrentRating4.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating4.Location))
        labCurrentRating4.Parent = imgBase
        labCurrentRating5.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating5.Location))
        labCurrentRating5.Parent = imgBase
        labCurrentRating6.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating6.Location))
        labCurrentRating6.Parent = imgBase
        labCurrentRating7.Location = imgBase.PointToClient(Me.PointToScreen(labCurrentRating7.Location))
        labCurrentRating7.Parent = imgBase
        labRecord.Location = imgBase.PointToClient(Me.PointToScreen(labRecord.Location))
        labRecord.Parent = imgBase
        labConferenceTitles.Location = imgBase.PointToClient(Me.PointToScreen(labConferenceTitles.Location))
        labConferenceTitles.Parent = imgBase
        labMainTournRec.Location = imgBase.PointToClient(Me.PointToScreen(labMainTournRec.Location))
        labMainTournRec.Parent = imgBase
        labSecondTournRec.Location = imgBase.PointToClient(Me.PointToScreen(labSecondTournRec.Location))
        labSecondTournRec.Parent = imgBase
        labThirdTournRecord.Location = imgBase.PointToClient(Me.PointToScreen(labThirdTournRecord.Location))
        labThirdTournRecord.Parent = imgBase
        labSweetSixteen.Location = imgBase.PointToClient(Me.PointToScreen(labSweetSixteen.Location))
        labSweetSixteen.Parent = imgBase
        labFinalFour.Location = imgBase.PointToClient(Me.PointToScreen(labFinalFour.Location))
        labFinalFour.Parent = imgBase
        labTwentyWin.Location = imgBase.PointToClient(Me.PointToScreen(labTwentyWin.Location))
        labTwentyWin.Parent = imgBase
        labConfCOY.Location = imgBase.PointToClient(Me.PointToScreen(labConfCOY.Location))
        labConfCOY.Parent = imgBase
        labNatCOY.Location = imgBase.PointToClient(Me.PointToScreen(labNatCOY.Location))
        labNatCOY.Parent = imgBase
        labAllConfPlayers.Location = imgBase.PointToClient(Me.PointToScreen(labAllConfPlayers.Location))
        labAllConfPlayers.Parent = imgBase
        labAllAmericanPlayers.Location = imgBase.PointToClient(Me.PointToScreen(labAllAmericanPlayers.Location))
        labAllAmericanPlayers.Parent = imgBase
        labNatPOY.Location = imgBase.PointToClient(Me.PointToScreen(labNatPOY.Location))
        labNatPOY.Parent = imgBase
        labDrafted.Location = imgBase.PointToClient(Me.PointToScreen(labDrafted.Location))
        labDrafted.Parent = imgBase
        labMainTourn.Location = imgBase.PointToClient(Me.PointToScreen(labMainTourn.Location))
        labMainTourn.Parent = imgBase
        labSecondTourn.Location = imgBase.PointToClient(Me.PointToScreen(labSecondTourn.Location))
        labSecondTourn.Parent = imgBase
        labThirdTourn.Location = imgBase.PointToClient(Me.PointToScreen(labThirdTourn.Location))
        labThirdTourn.Parent = imgBase

        ' The card becomes an MDI child of frmBackground and fills its client area.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        ' Run once here by hand, because the Resize handler skips work until the flag below is
        ' set.
        DisplayFormResize()
        bIsFormLoaded = True
        ' Stays hidden until ShowCard fills the data and makes it visible.
        Me.Visible = False
    End Sub

    Private Sub frmCoachCard_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        If bIsFormLoaded = True Then DisplayFormResize()

    End Sub

    Private Sub DisplayFormResize()
        Dim tmpHeight As Short
        DisplayWidgets()
        If Me.Height > 721 Then
            tmpHeight = Me.Height - 130
        Else
            tmpHeight = Me.Height
        End If
        ' Keeps the left header as wide as the form as it resizes.
        imgHeaderL.Width = Me.Width

    End Sub

    ''' <summary>
    ''' Called once per form; adding the same column names a second time makes DataTable throw a
    ''' DuplicateNameException.
    ''' </summary>
    Public Sub FormatCard()
        tblHistories.Columns.Add("Season", GetType(String))
        tblHistories.Columns.Add("Team", GetType(String))
        tblHistories.Columns.Add("Record", GetType(String))
        tblHistories.Columns.Add("Rank", GetType(String))
        tblHistories.Columns.Add("Postseason", GetType(String))
        HistoryGridSource.DataSource = tblHistories
        HistoryGrid.DataSource = HistoryGridSource
        ' Widths are set by index after binding, when the grid has generated its columns; indexes
        ' 0 to 4 follow the order the columns were added above.
        HistoryGrid.Columns(0).Width = 45
        HistoryGrid.Columns(1).Width = 200
        HistoryGrid.Columns(2).Width = 100
        HistoryGrid.Columns(3).Width = 50
        HistoryGrid.Columns(4).Width = 225
    End Sub


    ''' <summary>
    ''' intStart and bOrder are only stored for later navigation; the coach displayed comes from
    ''' txtCID, so callers set txtCID before calling.
    ''' </summary>
    Public Sub ShowCard(ByVal intStart As Short, ByVal bOrder As Boolean)
        Dim tmpCoach As clsCoach
        Dim intTeamIndex As Short
        intIndex = intStart
        bIsOrdered = bOrder

        'STEP THROUGH COACH INFO *******************************************

        tmpCoach = CoachList.Item(txtCID.Text)
        ' A TeamID of 0 or less marks a coach with no team, which takes the "Available Coach"
        ' branch below.
        intTeamIndex = tmpCoach.TeamID
        labCoachName.Text = tmpCoach.GetFirstName & " " & tmpCoach.GetLastName
        ' The old logo is disposed to free its file and memory; every branch below assigns a new
        ' image or Nothing, so the disposed image is never drawn.
        If imgLogo.Image IsNot Nothing Then imgLogo.Image.Dispose()
        If intTeamIndex > 0 Then
            ' Slot 1 of a team holds the head coach and slots 2 to 4 the assistants; if the ID is
            ' in none of them, labPosition keeps its earlier text.
            If TeamList.Item(intTeamIndex).GetCoachID(1) = CDbl(txtCID.Text) Then  'Head
                labPosition.Text = "Head Coach"
            ElseIf TeamList.Item(intTeamIndex).GetCoachID(2) = CDbl(txtCID.Text) Then  'Asst1
                labPosition.Text = "1st Assistant Coach"
            ElseIf TeamList.Item(intTeamIndex).GetCoachID(3) = CDbl(txtCID.Text) Then  'Asst2
                labPosition.Text = "2nd Assistant Coach"
            ElseIf TeamList.Item(intTeamIndex).GetCoachID(4) = CDbl(txtCID.Text) Then  'Asst3
                labPosition.Text = "3rd Assistant Coach"
            End If
            ' Four forced digits with a group separator: 85000 shows as "$85,000" and 500 as
            ' "$0,500".
            labContract.Text = Format(tmpCoach.ContractPerYear, "$0,000")
            labYearsLeft.Text = tmpCoach.ContractYears
            If fileExists(League.GetLogoPath & TeamList.Item(tmpCoach.TeamID).GetLogoPath) Then
                imgLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(tmpCoach.TeamID).GetLogoPath)
            Else
                imgLogo.Image = Nothing
            End If
            labTeamName.Text = TeamList.Item(tmpCoach.TeamID).GetSchoolName & " " & TeamList.Item(tmpCoach.TeamID).GetMascotName
            ' PrimeColor is stored as an OLE color value, so it is converted before use as the
            ' header background.
            imgHeaderL.BackColor = ColorTranslator.FromOle(TeamList.Item(tmpCoach.TeamID).PrimeColor)
        Else
            labPosition.Text = "Available Coach"
            labContract.Text = "-"
            labYearsLeft.Text = "-"
            ' There is no fileExists test on this path, so Image.FromFile throws if the league
            ' logo file is absent.
            imgLogo.Image = Image.FromFile(League.GetLogoPath & "assn/" & League.GetLeagueLogoPath)
            labTeamName.Text = ""
            imgHeaderL.BackColor = Color.Black
        End If

        ' Each label starts 5 pixels after the right edge of the one before it, using widths read
        ' after the new text is assigned.
        labPosition.Left = labCoachName.Left + labCoachName.Width + 5
        labTeamName.Left = labPosition.Left + labPosition.Width + 5

        labAge.Text = tmpCoach.CoachAge
        labExp.Text = tmpCoach.CoachExperience
        labEarnings.Text = Format(tmpCoach.CareerEarnings, "$0,000")
        ' Ambition, Academics, Discipline and Integrity use a 1 to 5 scale; any value other than 2
        ' to 5, including 0 or 6, shows "Very Low".
        If tmpCoach.Ambition = 5 Then
            labAmbition.Text = "Very High"
        ElseIf tmpCoach.Ambition = 4 Then
            labAmbition.Text = "High"
        ElseIf tmpCoach.Ambition = 3 Then
            labAmbition.Text = "Average"
        ElseIf tmpCoach.Ambition = 2 Then
            labAmbition.Text = "Low"
        Else
            labAmbition.Text = "Very Low"
        End If

        If tmpCoach.Academics = 5 Then
            labAcademics.Text = "Very High"
        ElseIf tmpCoach.Academics = 4 Then
            labAcademics.Text = "High"
        ElseIf tmpCoach.Academics = 3 Then
            labAcademics.Text = "Average"
        ElseIf tmpCoach.Academics = 2 Then
            labAcademics.Text = "Low"
        Else
            labAcademics.Text = "Very Low"
        End If

        If tmpCoach.Discipline = 5 Then
            labDiscipline.Text = "Very High"
        ElseIf tmpCoach.Discipline = 4 Then
            labDiscipline.Text = "High"
        ElseIf tmpCoach.Discipline = 3 Then
            labDiscipline.Text = "Average"
        ElseIf tmpCoach.Discipline = 2 Then
            labDiscipline.Text = "Low"
        Else
            labDiscipline.Text = "Very Low"
        End If

        If tmpCoach.Integrity = 5 Then
            labIntegrity.Text = "Very High"
        ElseIf tmpCoach.Integrity = 4 Then
            labIntegrity.Text = "High"
        ElseIf tmpCoach.Integrity = 3 Then
            labIntegrity.Text = "Average"
        ElseIf tmpCoach.Integrity = 2 Then
            labIntegrity.Text = "Low"
        Else
            labIntegrity.Text = "Very Low"
        End If

        ' Temper uses a 0 to 10 scale in steps of two: 10 or 9 is "Very High", 8 "High", 6
        ' "Average", 4 "Low" and 2 "Very Low".
        If tmpCoach.Temper >= 9 Then
            labTemper.Text = "Very High"
        ElseIf tmpCoach.Temper >= 7 Then
            labTemper.Text = "High"
        ElseIf tmpCoach.Temper >= 5 Then
            labTemper.Text = "Average"
        ElseIf tmpCoach.Temper >= 3 Then
            labTemper.Text = "Low"
        Else
            labTemper.Text = "Very Low"
        End If

        ' The old photo is disposed as the logo is above; a missing photo file leaves the box
        ' empty.
        If imgCoach.Image IsNot Nothing Then imgCoach.Image.Dispose()
        If fileExists(League.GetCoachPhotoPath & tmpCoach.GetCoachPhoto) Then
            imgCoach.Image = Image.FromFile(League.GetCoachPhotoPath & tmpCoach.GetCoachPhoto)
        Else
            imgCoach.Image = Nothing
        End If

        labWins.Text = tmpCoach.CoachWins
        labLosses.Text = tmpCoach.CoachLosses
        ' Guards against dividing by zero: 18 wins and 12 losses gives 18/30 = 0.6, shown as
        ' ".600", and 30-0 shows "1.000".
        If tmpCoach.CoachWins + tmpCoach.CoachLosses > 0 Then
            labWinPct.Text = Format(tmpCoach.CoachWins / (tmpCoach.CoachWins + tmpCoach.CoachLosses), ".000")
        Else
            labWinPct.Text = ".000"
        End If
        labNatTitles.Text = tmpCoach.Championships
        labConfTitles.Text = tmpCoach.ConfChamps

        ' Only the local reference is dropped; each helper below looks the coach up again through
        ' txtCID.
        tmpCoach = Nothing

        'GET TEAM RATINGS *******************************************
        GetCurrentInfo()
        'GET TEAM HISTORY *******************************************
        GetHistory()
        'GET TROPHY CASE *******************************************
        GetRecords()

        ' The card is shown only once all three sections are filled; the first call also ends the
        ' hidden state Load left.
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Each bar is 75 pixels at full scale and Int rounds down: an offensive skill of 80 gives 75 *
    ''' 0.8 = 60 pixels.
    ''' </summary>
    Private Sub GetCurrentInfo()
        Dim tmpCoach As clsCoach
        tmpCoach = CoachList.Item(txtCID.Text)

        'set skill widgets
        imgCurrentRating0.Width = Int(75 * (tmpCoach.GetOffSkill(1) / 100)) '75 pixels/100%
        imgCurrentRating1.Width = Int(75 * (tmpCoach.GetDefSkill(1) / 100)) '75 pixels/100%
        imgCurrentRating2.Width = Int(75 * (tmpCoach.GetRecruiting(1) / 100)) '75 pixels/100%
        imgCurrentRating3.Width = Int(75 * (tmpCoach.GetScouting(1) / 100)) '75 pixels/100%
        imgCurrentRating4.Width = Int(75 * (tmpCoach.GetDevPlayer(1) / 100)) '75 pixels/100%
        ' Reputation is CurrentRep plus HistoricalRep out of 100: 40 + 30 = 70 gives 52.5, so 52
        ' pixels.
        imgCurrentRating5.Width = Int(75 * (((tmpCoach.CurrentRep) + tmpCoach.HistoricalRep) / 100)) '75 pixels/100%
        imgCurrentRating6.Width = Int(75 * (tmpCoach.Temper / 10)) '75 pixels/10
        ' Fire ratings above 10 are capped at the full 75 pixels: 14 draws 75, and 6 draws 45.
        If tmpCoach.FireRating <= 10 Then '75 pixels/10
            imgCurrentRating7.Width = Int(75 * (tmpCoach.FireRating / 10))
        Else
            imgCurrentRating7.Width = 75
        End If

        labCurrentRating0.Text = tmpCoach.GetOffSkill(1)
        labCurrentRating1.Text = tmpCoach.GetDefSkill(1)
        labCurrentRating2.Text = tmpCoach.GetRecruiting(1)
        labCurrentRating3.Text = tmpCoach.GetScouting(1)
        labCurrentRating4.Text = tmpCoach.GetDevPlayer(1)
        labCurrentRating5.Text = tmpCoach.CurrentRep + tmpCoach.HistoricalRep
        labCurrentRating6.Text = tmpCoach.Temper
        ' The fire rating is shown only as a bar, with a blank label.
        labCurrentRating7.Text = " "

        tmpCoach = Nothing
    End Sub

    ''' <summary>
    ''' Rebuilds the history table from the working save each time a card is shown.
    ''' </summary>
    Private Sub GetHistory()
        Dim strPostSeason As String
        Dim iNum As Integer
        Dim strRank As String
        tblHistories.Clear()
        ' Opened by DAO with exclusive access and read-only; the database is closed at the end of
        ' this method, so the file is not held between cards.
        strPath = My.Application.Info.DirectoryPath & "\saves\working.cbb"

        'OPEN SAVE FILE
        db = DAODBEngine_definst.OpenDatabase(strPath, True, True)
        ' The ID is turned into a Long so it goes into the SQL text as a plain number; seasons
        ' come newest first.
        rs = db.OpenRecordset("SELECT * FROM CoachHistory WHERE CoachID = " & CLng(CoachList.Item(txtCID.Text).UniqueCID) & " ORDER BY Season DESC")

        While rs.EOF = False
            Dim strRecord As String = rs.Fields("Wins").Value & "-" & rs.Fields("Losses").Value
            ' 20 wins and 10 losses gives iNum = 30 and 20/30 = .6667, so "20-10 (.667)"; zero
            ' games skip the division and show ".000".
            If rs.Fields("Wins").Value + rs.Fields("Losses").Value > 0 Then
                iNum = rs.Fields("Wins").Value + rs.Fields("Losses").Value
                strRecord &= " (" & Format(rs.Fields("Wins").Value / iNum, ".000") & ")"
            Else
                strRecord &= "(.000)"
            End If
            ' A rank of 0 or less means unranked and shows "-".
            If rs.Fields("Rank").Value > 0 Then
                strRank = rs.Fields("Rank").Value
            Else
                strRank = "-"
            End If
            ' An empty postseason value becomes a single space.
            If rs.Fields("Postseason").Value <> "" Then
                strPostSeason = rs.Fields("Postseason").Value
            Else
                strPostSeason = " "
            End If
            ' Values go in the column order FormatCard set: Season, Team, Record, Rank,
            ' Postseason.
            tblHistories.Rows.Add(rs.Fields("Season").Value, rs.Fields("Team").Value, strRecord, strRank, strPostSeason)
            rs.MoveNext()
        End While
        rs.Close()

        db.Close()
    End Sub

    Private Sub GetRecords()
        Dim tmpCoach As clsCoach

        ' Labels are named from the league's three tournament names, each followed by " :".
        labMainTourn.Text = League.GetMainTourn & " :"
        labSecondTourn.Text = League.GetSecondTourn & " :"
        labThirdTourn.Text = League.GetThirdTourn & " :"
        tmpCoach = CoachList.Item(txtCID.Text)
        ' Same zero-game guard as ShowCard: 25-5 gives "25-5 (.833)", and a coach with no games
        ' shows "0-0 (.000)".
        If tmpCoach.CoachWins + tmpCoach.CoachLosses > 0 Then
            labRecord.Text = tmpCoach.CoachWins & "-" & tmpCoach.CoachLosses & " (" & Format(tmpCoach.CoachWins / (tmpCoach.CoachWins + tmpCoach.CoachLosses), ".000") & ")"
        Else
            labRecord.Text = "0-0 (.000)"
        End If
        labConferenceTitles.Text = tmpCoach.ConfChamps
        ' Each line is appearances / titles; the main tournament's titles come from Championships,
        ' the same value ShowCard puts in labNatTitles.
        labMainTournRec.Text = tmpCoach.MainTournAppear & " / " & tmpCoach.Championships
        labSecondTournRec.Text = tmpCoach.SecondTournAppear & " / " & tmpCoach.SecondTournChamps
        labThirdTournRecord.Text = tmpCoach.ThirdTournAppear & " / " & tmpCoach.ThirdTournChamps
        labSweetSixteen.Text = tmpCoach.Sweet16s
        labFinalFour.Text = tmpCoach.Final4s
        labTwentyWin.Text = tmpCoach.TwentyWinSeasons
        labConfCOY.Text = tmpCoach.ConfCOY
        labNatCOY.Text = tmpCoach.NationalCOY
        labAllConfPlayers.Text = tmpCoach.AllConfPlayers
        labAllAmericanPlayers.Text = tmpCoach.AllAmericanPlayers
        labNatPOY.Text = tmpCoach.NationalPOYs
        labDrafted.Text = tmpCoach.DraftedPlayers
        tmpCoach = Nothing
    End Sub

    Private Sub butNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNext.Click

        ' NextCoach plays the same beep again itself.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butNext.Visible = False
        PSDoevents()
        butNext.Visible = True
        NextCoach()

    End Sub

    Private Sub butPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPrev.Click

        ' PrevCoach plays the same beep again itself.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        butPrev.Visible = False
        PSDoevents()
        butPrev.Visible = True
        PrevCoach()

    End Sub

    ''' <summary>
    ''' Moves txtCID to the following coach and redraws; in team mode intIndex passes through
    ''' unchanged.
    ''' </summary>
    Private Sub NextCoach()
        Dim intSelTeamIndex As Short, intTeamIndex As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        intSelTeamIndex = CoachList.Item(txtCID.Text).TeamID
        If bIsOrdered = False Then
            ' A coach with no team stays on the same ID, so the card is simply redrawn.
            If CoachList.Item(txtCID.Text).TeamID > 0 Then
                For intTeamIndex = 1 To 4
                    If CDbl(txtCID.Text) = TeamList.Item(intSelTeamIndex).GetCoachID(intTeamIndex) Then
                        ' Slots wrap from 4 back to 1: the head coach follows the 3rd assistant.
                        If intTeamIndex = 4 Then
                            txtCID.Text = TeamList.Item(intSelTeamIndex).GetCoachID(1)
                        Else
                            txtCID.Text = TeamList.Item(intSelTeamIndex).GetCoachID(intTeamIndex + 1)
                        End If
                        ' Ends the loop after the first match; without it the new ID would be
                        ' found in the next slot on the next pass and advanced again.
                        intTeamIndex = 4
                    End If
                Next
            End If

        Else
            ' RecruitOrder runs from 1 to 1800 and a 0 marks its end: with entries 1 to 3 filled
            ' and entry 4 at 0, stepping from 3 wraps to 1.
            If intIndex < 1800 Then
                If RecruitOrder(intIndex + 1) > 0 Then
                    intIndex += 1
                Else
                    intIndex = 1
                End If
                txtCID.Text = RecruitOrder(intIndex)
            Else
                ' At 1800 there is no next entry to read, so the walk wraps to 1.
                intIndex = 1
                txtCID.Text = RecruitOrder(intIndex)
            End If
        End If
        ShowCard(intIndex, bIsOrdered)
    End Sub

    ''' <summary>
    ''' Mirrors NextCoach in the other direction and redraws.
    ''' </summary>
    Private Sub PrevCoach()
        Dim intSelTeamIndex As Short, intTeamIndex As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        intSelTeamIndex = CoachList.Item(txtCID.Text).TeamID
        If bIsOrdered = False Then
            If CoachList.Item(txtCID.Text).TeamID > 0 Then
                For intTeamIndex = 1 To 4
                    If CDbl(txtCID.Text) = TeamList.Item(intSelTeamIndex).GetCoachID(intTeamIndex) Then
                        ' Slots wrap from 1 back to 4: the 3rd assistant comes before the head
                        ' coach.
                        If intTeamIndex = 1 Then
                            txtCID.Text = TeamList.Item(intSelTeamIndex).GetCoachID(4)
                        Else
                            txtCID.Text = TeamList.Item(intSelTeamIndex).GetCoachID(intTeamIndex - 1)
                        End If
                        ' Ends the loop after the first match, so the ID just taken from a lower
                        ' slot is not moved again.
                        intTeamIndex = 4
                    End If
                Next
            End If

        Else
            ' Above position 1 the walk steps back one entry: from 3 it goes to 2.
            If intIndex > 1 Then
                intIndex -= 1
                txtCID.Text = RecruitOrder(intIndex)
            Else

                ' At position 1 the list wraps to its end: the entry before the first 0 becomes
                ' the new position, or 1800 if the scan finds no 0.
                For intTeamIndex = 1 To 1800
                    ' With entries 1 to 3 filled and entry 4 at 0, intIndex becomes 3; setting the
                    ' counter to 1800 ends the loop at that first 0.
                    If RecruitOrder(intTeamIndex) = 0 Then
                        intIndex = intTeamIndex - 1
                        intTeamIndex = 1800
                    ElseIf intTeamIndex = 1800 Then
                        intIndex = 1800
                    End If
                Next
                txtCID.Text = RecruitOrder(intIndex)
            End If
        End If
        ShowCard(intIndex, bIsOrdered)
    End Sub

End Class
