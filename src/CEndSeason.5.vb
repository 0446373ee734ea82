' Runs three end-of-season passes over the shared league lists: conference prestige, player
' academics and single-season stat records. CalculatePrestige reinitializes every roster,
' refreshes rankings, scores each non-independent conference from its teams' prestige, rates
' players, ranks classes and then advances the popup progress bar. CalculateAcademics moves each
' player's GPA by a random amount shaped by team academics, work ethic and experience. It marks
' players at or below 1.99 ineligible through injury code 55, logs a transaction and emails human
' coaches. MaxTeamSeasonStats compares every player's season totals with team, conference and
' league records and hands new highs to AmendRecord_Renamed.
Partial Public Class CEndSeason

    ''' <summary>
    ''' Coach save-file path, rebuilt for each email that CalculateAcademics writes.
    ''' </summary>
    Private m_sPath As String
    ''' <summary>
    ''' Opened just before each write and closed right after, so no database handle stays open from
    ''' one player to the next.
    ''' </summary>
    Private m_dbCareer As DAO.Database
    ''' <summary>
    ''' Reused for both the Transactions and the Emails recordsets; each use closes it before the
    ''' database is closed.
    ''' </summary>
    Private m_rsTransactions As DAO.Recordset

    ''' <summary>
    ''' Refreshes rosters and rankings, then sets each conference's Prestige. The top five teams
    ''' supply up to 80 points and the rest up to 20, with a 10% boost on the total. It finishes by
    ''' rating players, ranking classes and advancing the progress bar.
    ''' </summary>
    Private Sub CalculatePrestige()

        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim lTemp As Short
        Dim lTemp2() As Short
        ' A single CRosterSetup instance is reused for every team in the loop below.
        Dim oRosterClass As New CRosterSetup

        ' Slots 1 to 16 hold one conference's team scores at a time; slot 0 is never read.
        ReDim lTemp2(16)

        'adjust roster for alumni time
        For j = 1 To TeamList.Count
            ' Every team is reinitialized with the True flag before rankings are refreshed and any
            ' conference score is computed.
            oRosterClass.Initialize(TeamList.Item(j).TeamID, True)
        Next j

        modGameActions.UpdateRankings()

        'calculate prestige/recruiting prestige
        For i = 1 To ConferenceList.Count

            ' Independents get a flat 0, and none of their teams' prestige is summed.
            If ConferenceList.Item(i).GetConfAbbrev = "Ind" Then
                ConferenceList.Item(i).Prestige = 0
            Else
                'calculate teams rankings
                For j = 1 To 16
                    ' The array is cleared for each conference so that, with fewer than five
                    ' teams, the top-five sum reads zeros for empty slots instead of the last
                    ' conference's values.
                    lTemp2(j) = 0
                Next j

                For j = 1 To ConferenceList.Item(i).NumTeams
                    ' A team's score is its current plus historical prestige, looked up through
                    ' the conference's team index list.
                    lTemp2(j) = TeamList.Item(ConferenceList.Item(i).GetTeams(j)).CurrentPrestige + TeamList.Item(ConferenceList.Item(i).GetTeams(j)).HistoricalPrestige
                Next j

                'rank teams
                For j = 1 To ConferenceList.Item(i).NumTeams
                    ' Bubble sort, descending. NumTeams passes of adjacent swaps move higher
                    ' scores forward, so lTemp2(1) ends as the strongest team.
                    For k = 1 To ConferenceList.Item(i).NumTeams - 1
                        If lTemp2(k) < lTemp2(k + 1) Then
                            lTemp = lTemp2(k)
                            lTemp2(k) = lTemp2(k + 1)
                            lTemp2(k + 1) = lTemp
                        End If
                    Next k
                Next j

                'calculate rankings - top five
                lTemp = 0
                For j = 1 To 5
                    lTemp = lTemp + lTemp2(j)
                Next j

                ' Average of the top five, scaled to 80. Example: top five summing 400 give 400 /
                ' 5 = 80, then 80 / 100 * 80 = 64.
                lTemp = Int(lTemp / 5 / 100 * 80)

                ConferenceList.Item(i).Prestige = lTemp

                'calculate rankings - 6 - x
                lTemp = 0
                ' This loop is empty when the conference has five or fewer teams, leaving lTemp at
                ' 0. With fewer than five teams the divisor below is negative, but 0 divided by it
                ' still adds nothing.
                For j = 6 To ConferenceList.Item(i).NumTeams
                    lTemp = lTemp + lTemp2(j)
                Next j

                ' Divides by NumTeams - 5; a conference of exactly five teams skips this and adds
                ' nothing. The rest are averaged and weighted to 20 points. Example: ten remaining
                ' teams summing 500 give 50, then 10.
                If ConferenceList.Item(i).NumTeams <> 5 Then lTemp = Int(lTemp / (ConferenceList.Item(i).NumTeams - 5) / 100 * 20)
                ConferenceList.Item(i).Prestige = ConferenceList.Item(i).Prestige + lTemp
                ' Final 10% boost, truncated. Example: 64 + 10 = 74 becomes Int(81.4) = 81.
                ConferenceList.Item(i).Prestige = Int(ConferenceList.Item(i).Prestige * 1.1)
            End If

        Next i

        'rate all those retiring players
        If League.IsMPLeague = False Then
            ' Outside a multiplayer league, only human-owned teams have their players rated.
            For i = 1 To TeamList.Count
                If TeamList.Item(i).HumanOwned Then

                    ' The same team ID is passed as both arguments.
                    modRatePlayers.RatePlayers(TeamList.Item(i).TeamID, TeamList.Item(i).TeamID)

                End If
            Next i
        Else
            ' In a multiplayer league every team is rated, whoever owns it.
            For i = 1 To TeamList.Count
                modRatePlayers.RatePlayers(TeamList.Item(i).TeamID, TeamList.Item(i).TeamID)
            Next i
        End If

        ' Classes are ranked only after all the ratings above are done.
        modGameActions.RankClasses()

        ' Counts one finished end-of-season step for the popup progress bar.
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

    End Sub

    ''' <summary>
    ''' Moves each player's GPA once per season in tenths, between 1.5 and 4.0. A roll against work
    ''' ethic picks the gain or the drop branch. Anyone ending at or below 1.99 is marked ineligible
    ''' through injury code 55 and recorded in the career save and in human coaches' mailboxes.
    ''' </summary>
    Private Sub CalculateAcademics()
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim ltemp As Short

        ' Upper bound of the gain range in tenths, before the experience halving and the +1.
        Dim iGPADeduction As Short
        ' Upper bound of the drop range in tenths, before the experience halving and the +1.
        Dim iMaxGPADeduction As Short
        ' Added to WorkEthic to form the threshold the 1-100 roll must not exceed for a gain.
        Dim iDropMarker As Short

        ' Experience plus one for a used redshirt; above 2 the ranges are halved.
        Dim iGPAExpDeduction As Short

        For k = 1 To TeamList.Count

            'Calculate GPA Deduction
            If TeamList.Item(k).Academics >= 10 Then
                iGPADeduction = 2
                iMaxGPADeduction = 4
                iDropMarker = 5
            ElseIf TeamList.Item(k).Academics >= 7 Then
                iGPADeduction = 3
                iMaxGPADeduction = 4
                iDropMarker = 15
            ElseIf TeamList.Item(k).Academics >= 4 Then
                iGPADeduction = 3
                iMaxGPADeduction = 3
                iDropMarker = 25
            ElseIf TeamList.Item(k).Academics >= 2 Then
                iGPADeduction = 3
                iMaxGPADeduction = 2
                iDropMarker = 40
            Else
                iGPADeduction = 3
                iMaxGPADeduction = 1
                iDropMarker = 65
            End If

            For i = 1 To TeamList.Item(k).NumPlayers

                With PlayerList.Item(TeamList.Item(k).GetCurrentPlayers(i))

                    ' Injury 55 marks a player made ineligible in an earlier season. Eligibility
                    ' is restored here, and ltemp = 10 raises the roll threshold by 10 and the
                    ' gain range by one tenth. The player can be flagged again below if the GPA is
                    ' still low.
                    If .InjuryID = 55 Then
                        ltemp = 10
                        .InjuryID = 0
                        .TimeInjured = 0
                        .InjuryLength = 0
                        .DayInjured = 0
                    Else
                        ltemp = 0
                    End If

                    iGPAExpDeduction = .Experience

                    If .RedshirtUsed Then
                        iGPAExpDeduction = iGPAExpDeduction + 1
                    End If

                    ' Uniform roll from 1 to 100.
                    j = Int(Rnd() * 100) + 1

                    ' Gain branch. Example: Academics 8, a sophomore with WorkEthic 50 and no
                    ' redshirt, gains when the roll is 65 or less. Then j = 3 + 1 = 4, so the GPA
                    ' rises by 0.0 to 0.3.
                    If j <= .WorkEthic + iDropMarker + ltemp Then
                        If iGPAExpDeduction > 2 Then
                            ' Experienced players get Int(gain / 2) + 1. A gain of 3 gives 2, so
                            ' the GPA rises by 0.0 or 0.1, and a previously ineligible player gets
                            ' one more tenth.
                            j = Int(iGPADeduction / 2) + 1 + ltemp / 10
                        Else
                            j = iGPADeduction + 1 + ltemp / 10
                        End If
                    Else
                        ' Drop branch. The negative bound is the halved or full max deduction plus
                        ' one.
                        If iGPAExpDeduction > 2 Then
                            j = Int(iMaxGPADeduction / 2) + 1
                        Else
                            j = iMaxGPADeduction + 1
                        End If
                        j = j * -1
                    End If

                    ' Int floors toward negative infinity, so a negative j gives drops from 1 to
                    ' |j| tenths rather than from 0. Example: j = -5 with Rnd 0.3 gives Int(-1.5)
                    ' = -2, a drop of 0.2. A positive j gives 0 to j - 1.
                    j = Int(Rnd() * j)

                    ' j counts tenths of a grade point.
                    .GPA = .GPA + j / 10

                    ' GPA is clamped to 1.5 to 4.0 after each change.
                    If .GPA < 1.5 Then
                        .GPA = 1.5
                    ElseIf .GPA > 4 Then
                        .GPA = 4
                    End If

                    ' The 2.0 cutoff is tested as at or below 1.99, so clamped values of 1.5 to
                    ' 1.99 all qualify. The player is flagged with injury 55 and the fixed lengths
                    ' set below, and the next season's pass clears them as shown above.
                    If .GPA <= 1.99 Then

                        .InjuryID = 55
                        .TimeInjured = 238
                        .InjuryLength = 238
                        .DayInjured = 365

                        'add transaction
                        m_dbCareer = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
                        m_rsTransactions = m_dbCareer.OpenRecordset("Transactions")

                        m_rsTransactions.AddNew()
                        m_rsTransactions.Fields("PlayerID").Value = .UniquePID
                        m_rsTransactions.Fields("PlayerName").Value = .GetFirstName & " " & .GetLastName()
                        m_rsTransactions.Fields("Day").Value = League.GameDate
                        m_rsTransactions.Fields("Season").Value = League.SeasonID
                        m_rsTransactions.Fields("Transaction").Value = "Declared academically ineligible on " & ConvertDate(League.GameDate)
                        m_rsTransactions.Fields("TeamID").Value = 0
                        m_rsTransactions.Update()

                        m_rsTransactions.Close()
                        m_dbCareer.Close()

                        'add email
                        If TeamList.Item(k).HumanOwned And .Declaring = False Then
                            ' Checks all four coach slots; each human coach gets a separate email
                            ' in their own save file.
                            For j = 1 To 4
                                If CoachList.Item(TeamList.Item(k).GetCoachID(j)).IsHuman Then

                                    ' The save file name is built from the coach's first and last
                                    ' name, so it must match how coach files are named elsewhere.
                                    m_sPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(k).GetCoachID(j)).GetFirstName & " " & CoachList.Item(TeamList.Item(k).GetCoachID(j)).GetLastName() & ".coa"

                                    ' The coach file is opened with a password connect string,
                                    ' unlike working.cbb above.
                                    m_dbCareer = DAODBEngine_definst.OpenDatabase(m_sPath, True, False, ";pwd=<db-password>")

                                    m_rsTransactions = m_dbCareer.OpenRecordset("Emails")

                                    m_rsTransactions.AddNew()

                                    m_rsTransactions.Fields("From").Value = "Athletic Director"
                                    m_rsTransactions.Fields("Subject").Value = .GetFirstName & " " & .GetLastName()
                                    m_rsTransactions.Fields("Message").Value = "Coach - I'm sorry to inform you that " & .GetFirstName & " " & .GetLastName() & " has failed to maintain a 2.0 GPA and will be academically ineligible for the start of next season. Players can regain eligibility after December 24th."
                                    m_rsTransactions.Fields("Day").Value = League.GameDate
                                    m_rsTransactions.Fields("CoachID").Value = CoachList.Item(TeamList.Item(k).GetCoachID(j)).CoachID
                                    m_rsTransactions.Fields("ActionNeeded").Value = 0
                                    m_rsTransactions.Fields("ActionTaken").Value = 0
                                    m_rsTransactions.Fields("Read").Value = 0
                                    m_rsTransactions.Fields("Player").Value = 0
                                    m_rsTransactions.Fields("TeamID").Value = CoachList.Item(TeamList.Item(k).GetCoachID(j)).TeamID
                                    ' The stored Type value is written exactly as spelled here, so
                                    ' code that filters emails by type must match this string.
                                    m_rsTransactions.Fields("Type").Value = "ineligble"

                                    m_rsTransactions.Update()

                                    m_rsTransactions.Close()
                                    m_dbCareer.Close()

                                    ' The sound plays only when the email goes to the coach
                                    ' currently loaded.
                                    If CoachList.Item(TeamList.Item(k).GetCoachID(j)).CoachID = League.CoachLoaded Then
                                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                                    End If
                                End If
                            Next j
                        End If

                    End If 'gpa below 2

                End With

            Next i 'all players

        Next k 'all teams

    End Sub

    ''' <summary>
    ''' Walks every team's current players and checks fifteen season stats against three scopes. The
    ''' scopes are the team record list keyed by the TeamID string, the conference list keyed by the
    ''' ConferenceID string, and the league record. Each scope uses its Item(10) entry.
    ''' </summary>
    Private Sub MaxTeamSeasonStats()

        'identifies records that players set and loads them in the max object

        Dim i As Short
        Dim j As Short
        Dim k As Short
        ' Double, because the percentage checks below store ratios between 0 and 1.
        Dim lTemp As Double

        For i = 1 To TeamList.Count
            For j = 1 To TeamList.Item(i).NumPlayers

                ' k is the player ID. It indexes CurrentStatsList and is what AmendRecord_Renamed
                ' receives.
                k = TeamList.Item(i).GetCurrentPlayers(j)

                lTemp = CurrentStatsList.Item(k).FGM
                ' A strict greater-than, so a tie leaves the existing holder. The team, conference
                ' and league checks are independent, so one total can set records at all three
                ' levels.
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("FGM") Then
                    AmendRecord_Renamed("FGM", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("FGM") Then
                    AmendRecord_Renamed("FGM", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("FGM") Then
                    ' League-level records pass 0 as the owner ID.
                    AmendRecord_Renamed("FGM", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).FGA
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("FGA") Then
                    AmendRecord_Renamed("FGA", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("FGA") Then
                    AmendRecord_Renamed("FGA", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("FGA") Then
                    AmendRecord_Renamed("FGA", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).FTM
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("FTM") Then
                    AmendRecord_Renamed("FTM", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("FTM") Then
                    AmendRecord_Renamed("FTM", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("FTM") Then
                    AmendRecord_Renamed("FTM", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).FTA
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("FTA") Then
                    AmendRecord_Renamed("FTA", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("FTA") Then
                    AmendRecord_Renamed("FTA", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("FTA") Then
                    AmendRecord_Renamed("FTA", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).FG3PM
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("3PM") Then
                    AmendRecord_Renamed("3PM", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("3PM") Then
                    AmendRecord_Renamed("3PM", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("3PM") Then
                    AmendRecord_Renamed("3PM", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).FG3PA
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("3PA") Then
                    AmendRecord_Renamed("3PA", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("3PA") Then
                    AmendRecord_Renamed("3PA", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("3PA") Then
                    AmendRecord_Renamed("3PA", k, 0, lTemp, "season", "league")
                End If

                ' Percentages count only above an attempt minimum; otherwise 0 is used, which
                ' cannot beat any positive record. Example: 100 made of 230 attempts gives about
                ' 0.435, stored as a fraction, not times 100.
                If CurrentStatsList.Item(k).FGA > 225 Then
                    lTemp = CurrentStatsList.Item(k).FGM / CurrentStatsList.Item(k).FGA
                Else
                    lTemp = 0
                End If
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("FG%") Then
                    AmendRecord_Renamed("FG%", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("FG%") Then
                    AmendRecord_Renamed("FG%", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("FG%") Then
                    AmendRecord_Renamed("FG%", k, 0, lTemp, "season", "league")
                End If

                ' Free-throw percentage needs more than 110 attempts to qualify.
                If CurrentStatsList.Item(k).FTA > 110 Then
                    lTemp = CurrentStatsList.Item(k).FTM / CurrentStatsList.Item(k).FTA
                Else
                    lTemp = 0
                End If
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("FT%") Then
                    AmendRecord_Renamed("FT%", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("FT%") Then
                    AmendRecord_Renamed("FT%", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("FT%") Then
                    AmendRecord_Renamed("FT%", k, 0, lTemp, "season", "league")
                End If

                ' Three-point percentage also needs more than 110 attempts.
                If CurrentStatsList.Item(k).FG3PA > 110 Then
                    lTemp = CurrentStatsList.Item(k).FG3PM / CurrentStatsList.Item(k).FG3PA
                Else
                    lTemp = 0
                End If
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("3P%") Then
                    AmendRecord_Renamed("3P%", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("3P%") Then
                    AmendRecord_Renamed("3P%", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("3P%") Then
                    AmendRecord_Renamed("3P%", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).Points
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("Points") Then
                    AmendRecord_Renamed("Points", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("Points") Then
                    AmendRecord_Renamed("Points", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("Points") Then
                    AmendRecord_Renamed("Points", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).Assists
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("Assists") Then
                    AmendRecord_Renamed("Assists", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("Assists") Then
                    AmendRecord_Renamed("Assists", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("Assists") Then
                    AmendRecord_Renamed("Assists", k, 0, lTemp, "season", "league")
                End If

                ' The rebounds record uses offensive plus defensive rebounds combined.
                lTemp = CurrentStatsList.Item(k).DRebs + CurrentStatsList.Item(k).ORebs
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("Rebounds") Then
                    AmendRecord_Renamed("Rebounds", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("Rebounds") Then
                    AmendRecord_Renamed("Rebounds", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("Rebounds") Then
                    AmendRecord_Renamed("Rebounds", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).Steals
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("Steals") Then
                    AmendRecord_Renamed("Steals", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("Steals") Then
                    AmendRecord_Renamed("Steals", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("Steals") Then
                    AmendRecord_Renamed("Steals", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).Blocks
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("Blocks") Then
                    AmendRecord_Renamed("Blocks", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("Blocks") Then
                    AmendRecord_Renamed("Blocks", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("Blocks") Then
                    AmendRecord_Renamed("Blocks", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).DoubleDoubles
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("DoubleDoubles") Then
                    AmendRecord_Renamed("DoubleDoubles", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("DoubleDoubles") Then
                    AmendRecord_Renamed("DoubleDoubles", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("DoubleDoubles") Then
                    AmendRecord_Renamed("DoubleDoubles", k, 0, lTemp, "season", "league")
                End If

                lTemp = CurrentStatsList.Item(k).TripleDoubles
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("TripleDoubles") Then
                    AmendRecord_Renamed("TripleDoubles", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("TripleDoubles") Then
                    AmendRecord_Renamed("TripleDoubles", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("TripleDoubles") Then
                    AmendRecord_Renamed("TripleDoubles", k, 0, lTemp, "season", "league")
                End If

                ' Games played are tracked as a record in the same way as the counting stats.
                lTemp = CurrentStatsList.Item(k).G
                If lTemp > TeamSeasonRecordList.Item(CStr(TeamList.Item(i).TeamID)).Item(10).GetRecordValue("Games") Then
                    AmendRecord_Renamed("Games", k, TeamList.Item(i).TeamID, lTemp, "season", "team")
                End If
                If lTemp > ConfSeasonRecordList.Item(CStr(TeamList.Item(i).ConferenceID)).Item(10).GetRecordValue("Games") Then
                    AmendRecord_Renamed("Games", k, TeamList.Item(i).ConferenceID, lTemp, "season", "conf")
                End If
                If lTemp > LeagueSeasonRecord.Item(10).GetRecordValue("Games") Then
                    AmendRecord_Renamed("Games", k, 0, lTemp, "season", "league")
                End If

            Next j
        Next i

    End Sub

End Class
