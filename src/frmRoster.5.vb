' Fills the roster form's views: it resets the strategy panel and situation picker, builds the
' roster and ratings tables from the players in CurDepthChart order, and switches which grids,
' frames and tab images are visible. SetupRoster and ShowRatings both set iLeagueMode, iTourn and
' iRosterMode back to 1. A later ShowCurrentStats therefore starts on the first stats tab, league
' mode and season stats. ShowCurrentStats reads those three fields to pick the stats list, the
' stats routine, the highlighted tab images and the grid and key image. Each view method sets the
' visibility of every grid and frame it touches, so the last one called decides what is on screen.
Option Strict Off
Option Explicit On

Imports System.Drawing.Color

Partial Public Class frmRoster
    Inherits LoadOnceForm

    ''' <summary>
    ''' 1 runs ShowLeagueStats, 2 runs ShowOtherStats and any other value runs ShowTourneyStats;
    ''' values 1 to 3 also pick which type tab image is highlighted.
    ''' </summary>
    Private iLeagueMode As Short
    ''' <summary>
    ''' Values 1 to 3 choose StatsGrid1 to StatsGrid3 and the matching key image; any other value
    ''' leaves every stats grid hidden.
    ''' </summary>
    Private iRosterMode As Short
    ''' <summary>
    ''' 1 means the current stats list; any other value picks one of the tournament lists in
    ''' ShowCurrentStats.
    ''' </summary>
    Private iTourn As Short
    ''' <summary>
    ''' Stays bound as cmbSituation's DataSource; it is cleared and refilled on every
    ''' ResetStrategies call.
    ''' </summary>
    Private ListItems As New System.Collections.ArrayList
    ''' <summary>
    ''' Rows are added positionally in SetupRoster, so the column order of this table must match the
    ''' argument order there.
    ''' </summary>
    Private RosterPage As New DataTable
    ''' <summary>
    ''' Filled positionally by ShowRatings; both of its Rows.Add calls pass 22 values, so any column
    ''' change must update both.
    ''' </summary>
    Private RatingsPage As New DataTable


    ''' <summary>
    ''' blnEventsReady stays False from the start of the reset until its last line, so anything
    ''' gated on it sees the reset as still in progress.
    ''' </summary>
    Private Sub ResetStrategies()

        'this routine resets the strategies and SBCs to unlocked

        Dim i As Short
        Dim j As Short

        ' -1 lies outside the 0 to 4 situation values loaded into the combo below.
        LatestSituation = -1
        blnEventsReady = False
        For i = 1 To 5
            For j = 1 To 5
                ' SubMatrix is used here with indices 1 to 5 in both dimensions, and all 25 cells
                ' are zeroed.
                SubMatrix(i, j) = 0
            Next j
        Next i
        'turn the strategy grid off
        cmbSituation.Enabled = False
        ' Name labels are blanked to a single space, and number labels are also disabled until
        ' something fills them again.
        For i = 1 To 5
            labOn1(i).Text = " "
            labOn2(i).Text = " "
            labOn3(i).Text = " "
            labOn4(i).Text = " "
            labOn5(i).Text = " "
            labOn1No(i).Text = " "
            labOn2No(i).Text = " "
            labOn3No(i).Text = " "
            labOn4No(i).Text = " "
            labOn5No(i).Text = " "

            labOn1No(i).Enabled = False
            labOn2No(i).Enabled = False
            labOn3No(i).Enabled = False
            labOn4No(i).Enabled = False
            labOn5No(i).Enabled = False
        Next i

        ' All three buttons start disabled and are re-enabled below only when the coach and user
        ' check passes.
        butAISuggest.Enabled = False
        butLock.Enabled = False
        butRestore.Enabled = False

        'dont need to requery, just turn it on and off
        cmbSituation.Enabled = True

        'populate situation combo
        ListItems.Clear()
        
        cmbSituation.DataSource = Nothing 'need to set to nothing before putting items in.
        cmbSituation.Items.Clear()
        
        ' The numbers 0 to 4 become the combo's SelectedValue through ValueMember, and the text is
        ' what is shown.
        ListItems.Add(New ValueDescriptionPair(0, "1st Half (a)"))
        ListItems.Add(New ValueDescriptionPair(1, "1st Half (b)"))
        ListItems.Add(New ValueDescriptionPair(2, "2nd Half (a)"))
        ListItems.Add(New ValueDescriptionPair(3, "2nd Half (b)"))
        ListItems.Add(New ValueDescriptionPair(4, "Special"))
        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them from
        ' the start.
        With cmbSituation
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ListItems
        End With

        'http://support.microsoft.com/kb/304813
        'http://www.codeproject.com/Articles/23426/DataBinding-VB-NET-ComboBox-to-Database-Table
        cmbSituation.SelectedIndex = 0

        ' With a coach ID above 0, the buttons open only when no user is loaded or the loaded user
        ' is that coach; for example, coach 7 with UserLoaded 7 enables them, while UserLoaded 3
        ' keeps them off. With no coach, only UserLoaded 0 enables them.
        If TeamList.Item(League.TeamLoaded).GetCoachID(1) > 0 Then
            If UserLoaded = 0 Or TeamList.Item(League.TeamLoaded).GetCoachID(1) = UserLoaded Then
                butAISuggest.Enabled = True
                butLock.Enabled = True
                butRestore.Enabled = True
            End If
        Else
            'this is important for a new team *with* stratgies.
            If UserLoaded = 0 Then
                butAISuggest.Enabled = True
                butLock.Enabled = True
                butRestore.Enabled = True
            End If
        End If

        'colors
        For i = 1 To 5
            ' Every jersey number label takes the team's away number color, converted from an OLE
            ' color value.
            labOn1No(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorAway)
            labOn2No(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorAway)
            labOn3No(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorAway)
            labOn4No(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorAway)
            labOn5No(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(League.TeamLoaded).NumberColorAway)
        Next i

        ' Set last, so the flag is True only once the combo, labels, buttons and colors are all in
        ' place.
        blnEventsReady = True


    End Sub

    ''' <summary>
    ''' Adds one row per depth chart slot from 1 to NumPlayers that holds a positive player index;
    ''' slots of 0 or less are skipped, so the table can have fewer rows than NumPlayers.
    ''' </summary>
    Private Sub SetupRoster()

        'Sets the data grid table info for the roster
        Dim i As Short
        Dim iYear As String
        Dim strName As String

        ' Clearing first keeps repeated calls from stacking duplicate rows.
        RosterPage.Clear()

        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            
            If CurDepthChart(i) > 0 Then
                With PlayerList.Item(CurDepthChart(i))
                    'Return name as First Last
                    strName = .GetFirstName & " " & .GetLastName
                    ' InjuryID 1 to 54 appends " (+)", 55 and above appends " (I)", and 0 or less
                    ' adds nothing; for example, InjuryID 12 shows "First Last (+)".
                    If .InjuryID > 0 Then
                        If .InjuryID < 55 Then
                            strName = strName & " (+)"
                        Else
                            strName = strName & " (I)"
                        End If
                    End If
                    'eligibility year
                    If .RedshirtUsed = True Then
                        ' A used redshirt adds " (R)" after the year text that ConvertToYear
                        ' returns.
                        iYear = ConvertToYear(.Experience) & " (R)"
                    Else
                        iYear = ConvertToYear(.Experience)
                    End If

                    ' The values are positional, so their order must match the columns of
                    ' RosterPage.
                    RosterPage.Rows.Add(.JerseyNum, ConvertPosition(.Position), strName, _
                       .GetDisplayHeight(), CStr(.Weight) & " lbs", iYear, _
                          Format(.GPA, "0.0"), .GetHomeTown & ", " & .GetHomeState, _
                       .PlayerID, .Position, .Height, .Weight, .Experience, .GetLastName)

                End With
            End If

        Next

        ' Hides the ratings, stats and team grids and both frames; the roster grid itself is not
        ' toggled here.
        RatingsGrid.Visible = False
        StatsGrid1.Visible = False
        StatsGrid2.Visible = False
        StatsGrid3.Visible = False
        TeamStatsGrid.Visible = False
        fraStrategies.Visible = False
        fraInjuryReport.Visible = False
        butCutPlayer.Visible = True
        butRedshirt.Visible = True

        'Replace Old Buttons with background images
        imgStats1Tab1.Visible = False
        imgStats1Tab2.Visible = False
        imgStats2Tab1.Visible = False
        imgStats2Tab2.Visible = False
        imgStats3Tab1.Visible = False
        imgStats3Tab2.Visible = False
        imgStatsType1Tab1.Visible = False
        imgStatsType1Tab2.Visible = False
        imgStatsType2Tab1.Visible = False
        imgStatsType2Tab2.Visible = False
        imgStatsType3Tab1.Visible = False
        imgStatsType3Tab2.Visible = False
        imgStatsSeasonTab1.Visible = False
        imgStatsSeasonTab2.Visible = False
        imgStatsPostSeasonTab1.Visible = False
        imgStatsPostSeasonTab2.Visible = False

        ' Resets all three modes, so the next ShowCurrentStats opens on stats tab 1, league stats
        ' and season stats.
        iLeagueMode = 1
        iTourn = 1
        iRosterMode = 1

    End Sub

    ''' <summary>
    ''' Uses the same depth chart walk and injury suffixes as SetupRoster, but players failing the
    ''' GetScoring(3) check get zeros and an empty rating text.
    ''' </summary>
    Private Sub ShowRatings()
        'Sets the data grid table info for the Ratings
        Dim i As Short
        Dim lngTemp(15) As Short
        Dim strName As String
        Dim rat As Short
        Dim rat2 As Short
        Dim strRating As String

        RatingsPage.Clear()

        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            If CurDepthChart(i) > 0 Then
                With PlayerList.Item(CurDepthChart(i))

                    'Return name as First Last
                    strName = .GetFirstName & " " & .GetLastName
                    If .InjuryID > 0 Then
                        If .InjuryID < 55 Then
                            strName = strName & " (+)"
                        Else
                            strName = strName & " (I)"
                        End If
                    End If

                    'only want those with GP
                    If .GetScoring(3) > 0 Then
                        rat = GetRating(.PlayerID)
                        rat2 = GetRatingPot(.PlayerID)
                        ' Both ratings are halved for display; for example, rat 15 and rat2 18
                        ' give "7.5/9.0".
                        strRating = Format(rat / 2, "0.0") & "/" & Format(rat2 / 2, "0.0")
                        RatingsPage.Rows.Add(ConvertPosition(.Position), strName, .GetFGI(3), .GetFGJ(3), .GetFT(3), .GetScoring(3), .GetPassing(3), _
                              .GetHandling(3), .GetOReb(3), .GetDReb(3), .GetDefender(3), .GetBlock(3), .GetSteal(3), .GetDrawFoul(3), _
                              .GetDiscipline(3), .GetBballIQ(3), .GetAthletic(3), .PlayerID, .Position, .GetLastName, strRating, rat)
                    Else

                        ' The zero row keeps the same 22 columns, with 0 as the raw rating in the
                        ' last column.
                        RatingsPage.Rows.Add(ConvertPosition(.Position), strName, 0, 0, 0, 0, 0, _
                              0, 0, 0, 0, 0, 0, 0, _
                              0, 0, 0, .PlayerID, .Position, .GetLastName, "", 0)
                    End If
                End With
            End If
        Next

        ' Only the ratings grid is shown; all the other grids and frames are hidden.
        RatingsGrid.Visible = True
        StatsGrid1.Visible = False
        StatsGrid2.Visible = False
        StatsGrid3.Visible = False
        TeamStatsGrid.Visible = False
        fraStrategies.Visible = False
        fraInjuryReport.Visible = False

        butCutPlayer.Visible = True
        butRedshirt.Visible = True

        'Replace Old Buttons with background images
        imgStats1Tab1.Visible = False
        imgStats1Tab2.Visible = False
        imgStats2Tab1.Visible = False
        imgStats2Tab2.Visible = False
        imgStats3Tab1.Visible = False
        imgStats3Tab2.Visible = False
        imgStatsType1Tab1.Visible = False
        imgStatsType1Tab2.Visible = False
        imgStatsType2Tab1.Visible = False
        imgStatsType2Tab2.Visible = False
        imgStatsType3Tab1.Visible = False
        imgStatsType3Tab2.Visible = False
        imgStatsSeasonTab1.Visible = False
        imgStatsSeasonTab2.Visible = False
        imgStatsPostSeasonTab1.Visible = False
        imgStatsPostSeasonTab2.Visible = False

        ' Same reset as in SetupRoster, so switching from ratings to stats also starts on the
        ' first tabs.
        iLeagueMode = 1
        iTourn = 1
        iRosterMode = 1

    End Sub

    ''' <summary>
    ''' Chooses DummyStatsList, lets the mode's stats routine fill the grids, then sets the tab
    ''' images, the visible grid and the key image.
    ''' </summary>
    Private Sub ShowCurrentStats()

        'This is a special routine which shows the player's current stats.

        DummyStatsList = Nothing
        If iTourn = 1 Then
            DummyStatsList = CurrentStatsList
        Else
            ' The tournament list is chosen by the games count of the player in depth slot 1 only:
            ' Tourn1 if G is above 0, else Tourn2 if G is above 0, else Tourn3 even if its count
            ' is 0.
            If Tourn1StatsList.Item(CurDepthChart(1)).G > 0 Then
                DummyStatsList = Tourn1StatsList
            ElseIf Tourn2StatsList.Item(CurDepthChart(1)).G > 0 Then
                DummyStatsList = Tourn2StatsList
            Else
                DummyStatsList = Tourn3StatsList
            End If
        End If

        ' The stats routine runs while DummyStatsList holds the list chosen above.
        If iLeagueMode = 1 Then
            ShowLeagueStats()
        ElseIf iLeagueMode = 2 Then
            ShowOtherStats()
        Else
            ShowTourneyStats()
        End If

        ' Cut and redshirt buttons are hidden on every stats view.
        butCutPlayer.Visible = False
        butRedshirt.Visible = False

        'Replace Old Buttons with background images
        imgStats1Tab1.Visible = True
        imgStats2Tab1.Visible = True
        imgStats3Tab1.Visible = True
        imgStatsType1Tab1.Visible = True
        imgStatsType2Tab1.Visible = True
        imgStatsType3Tab1.Visible = True
        imgStatsSeasonTab1.Visible = True
        imgStatsPostSeasonTab1.Visible = True

        ' Every Tab1 image was just shown; for each selected mode the Tab1 image is hidden and its
        ' Tab2 image is shown in its place.
        If iRosterMode = 1 Then
            imgStats1Tab1.Visible = False
            imgStats1Tab2.Visible = True
        ElseIf iRosterMode = 2 Then
            imgStats2Tab1.Visible = False
            imgStats2Tab2.Visible = True
        ElseIf iRosterMode = 3 Then
            imgStats3Tab1.Visible = False
            imgStats3Tab2.Visible = True
        End If

        If iLeagueMode = 1 Then
            imgStatsType1Tab1.Visible = False
            imgStatsType1Tab2.Visible = True
        ElseIf iLeagueMode = 2 Then
            imgStatsType2Tab1.Visible = False
            imgStatsType2Tab2.Visible = True
        ElseIf iLeagueMode = 3 Then
            imgStatsType3Tab1.Visible = False
            imgStatsType3Tab2.Visible = True
        End If

        ' An iTourn value other than 1 or 2 leaves both season tabs unhighlighted.
        If iTourn = 1 Then
            imgStatsSeasonTab1.Visible = False
            imgStatsSeasonTab2.Visible = True
        ElseIf iTourn = 2 Then
            imgStatsPostSeasonTab1.Visible = False
            imgStatsPostSeasonTab2.Visible = True
        End If


        ' Everything is hidden first, so only the grid picked by iRosterMode below ends up
        ' visible.
        RatingsGrid.Visible = False
        StatsGrid1.Visible = False
        StatsGrid2.Visible = False
        StatsGrid3.Visible = False
        TeamStatsGrid.Visible = False
        fraStrategies.Visible = False
        fraInjuryReport.Visible = False

        ' The previous key image is kept so it can be disposed after the new one is loaded;
        ' Image.FromFile keeps its file open until the image is disposed.
        Dim oldKey As Image = fraKey.BackgroundImage
        If iRosterMode = 1 Then
            StatsGrid1.Visible = True
            fraKey.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/stats1key.png")
        ElseIf iRosterMode = 2 Then
            StatsGrid2.Visible = True
            fraKey.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/stats2key.png")
        ElseIf iRosterMode = 3 Then
            StatsGrid3.Visible = True
            fraKey.BackgroundImage = Image.FromFile(My.Application.Info.DirectoryPath & "/graphics/resource/stats3key.png")
        End If
        ' The identity check stops disposal when no new image was loaded, as happens when
        ' iRosterMode is outside 1 to 3.
        If oldKey IsNot Nothing AndAlso oldKey IsNot fraKey.BackgroundImage Then oldKey.Dispose()

    End Sub

End Class
