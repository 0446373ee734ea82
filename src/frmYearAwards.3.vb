' Builds a year-end awards screen: on load it lists the non-"Ind" conferences by name and works
' out every award winner before the user browses them. SortPlayerLeaders scores players or teams
' for one award and leaves a ranked ID list in gxe. PrepareAwards reads gxe after each sort into
' the per-conference winner arrays, with index 0 meaning the whole association. Picking a
' conference rebuilds the award list, and picking an award passes a combined code to BAAAA through
' the shared C7AA1 and B7AAA values. Option Strict Off permits the implicit String-to-Short
' conversions used whenever gxe entries serve as IDs.
Option Strict Off
Option Explicit On
Partial Public Class frmYearAwards
    Inherits LoadOnceForm

    ''' <summary>
    ''' gww takes League.GetNortonList(1) and gwx takes the top entry of the MOP ranking; both are
    ''' set in PrepareAwards.
    ''' </summary>
    Dim gww, gwx As Short
    ''' <summary>
    ''' Per-conference winners for POY, DPOY, COY (a team ID) and FOY, indexed by ConferenceList
    ''' position, with slot 0 for the whole association.
    ''' </summary>
    Dim gwy(35), gwz(35), gxa(35), gxb(35) As Short
    ''' <summary>
    ''' First-team (gxc) and second-team (gxd) all-star player IDs, with slots 1-5 in the first
    ''' index and the conference position in the second; column 0 comes from the Norton list.
    ''' </summary>
    Dim gxc(5, 35), gxd(5, 35) As Short
    ''' <summary>
    ''' Ranked output of the last SortPlayerLeaders call, filled from index 1; index 0 is never
    ''' written.
    ''' </summary>
    Dim gxe(5280) As String
    ''' <summary>
    ''' Stays False until Load has finished, so that Resize events raised during setup do not lay
    ''' out controls early.
    ''' </summary>
    Dim gxh As Boolean
    ''' <summary>
    ''' gxi and gxj are kept as fields because they stay bound as the DataSource of the two combo
    ''' boxes.
    ''' </summary>
    Dim gxi As New ArrayList
    Dim gxj As New ArrayList

    ''' <summary>
    ''' Order matters here: the conference list must exist before PrepareAwards reads conferences,
    ''' and the award combo is only selected after every winner array is filled.
    ''' </summary>
    Private Sub frmYearAwards_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, iCount As Short
        Dim j As String
        Dim tmpConfNameList(35) As String
        Dim tmpConfIDList(35) As Short
        Dim l, m As Short

        sActiveForm = ""
        gxh = False

        ' Each point is converted to screen coordinates and then into imgHeader's client space
        ' before the control is reparented, so it keeps the same on-screen position as a child of
        ' the header.
        imgAward.Location = imgHeader.PointToClient(Me.PointToScreen(imgAward.Location))
        imgAward.Parent = imgHeader
        labAwardName.Location = imgHeader.PointToClient(Me.PointToScreen(labAwardName.Location))
        labAwardName.Parent = imgHeader
        imgConfLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgConfLogo.Location))
        imgConfLogo.Parent = imgHeader
        labConfName.Location = imgHeader.PointToClient(Me.PointToScreen(labConfName.Location))
        labConfName.Parent = imgHeader

        labAwardName.Text = ""
        labConfName.Text = ""

        ' The DataSource is detached before clearing Items, because the Items of a data-bound
        ' ComboBox cannot be cleared directly.
        gxi.Clear()
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()

        iCount = 0
        ' "Ind" entries are skipped, so tmpConfNameList holds at most 35 conferences (indices
        ' 1-35), with names and IDs at matching positions.
        For i = 1 To ConferenceList.Count
            If ConferenceList.Item(i).GetConfAbbrev <> "Ind" Then
                iCount = iCount + 1
                tmpConfNameList(iCount) = ConferenceList.Item(i).GetConfName
                tmpConfIDList(iCount) = ConferenceList.Item(i).ConferenceID
            End If
        Next

        ' A bubble sort by name that swaps the ID array in step, so each ID stays with its name;
        ' the passes use iCount as the pass count.
        For i = 1 To iCount
            For l = 1 To iCount - 1
                If tmpConfNameList(l) > tmpConfNameList(l + 1) Then
                    j = tmpConfNameList(l)
                    tmpConfNameList(l) = tmpConfNameList(l + 1)
                    tmpConfNameList(l + 1) = j
                    m = tmpConfIDList(l)
                    tmpConfIDList(l) = tmpConfIDList(l + 1)
                    tmpConfIDList(l + 1) = m
                End If
            Next l
        Next i

        ' Value 0 ("Entire Assn") comes first and means association-wide awards; every other entry
        ' carries a real ConferenceID.
        gxi.Add(New ValueDescriptionPair(0, "Entire Assn"))
        ' The bound iCount is evaluated once before the loop starts, so reusing iCount as the
        ' counter still runs from 1 to the conference count.
        For iCount = 1 To iCount
            j = tmpConfNameList(iCount)
            gxi.Add(New ValueDescriptionPair(tmpConfIDList(iCount), j))
        Next iCount
        With cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = gxi
        End With
        ' Setting the index here makes cmbConferences_SelectedIndexChanged run with value 0, which
        ' fills cmbAward with the association award list.
        cmbConferences.SelectedIndex = 0

        PrepareAwards()

        ' The award selection is set only after PrepareAwards, so the award handler's call to
        ' BAAAA sees the computed winners.
        cmbAward.SelectedIndex = 0

        frmPopup.Close()
        Me.MdiParent = frmBackground

        Me.Dock = DockStyle.Fill

        SizeMyChildren()

        ' Enables SizeMyChildren from Resize only now that docking and MDI parenting are done.
        gxh = True
    End Sub

    Private Sub frmYearAwards_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If gxh Then SizeMyChildren()
    End Sub

    ''' <summary>
    ''' Lays out the screen from the form size: the header spans the width, the award image sits 170
    ''' pixels from the right edge, and the award label sits 10 pixels to its left.
    ''' </summary>
    Private Sub SizeMyChildren()
        imgHeader.Width = Me.Width
        imgAward.Left = imgHeader.Width - 170
        labAwardName.Left = imgAward.Left - labAwardName.Width - 10

        ' Centres imgBase vertically in the space below the header. Example: height 800, base 500,
        ' header 100 gives (800-500-100)/2+100 = 200.
        imgBase.Top = ((Me.Height - imgBase.Height - imgHeader.Height) / 2) + imgHeader.Height
        imgBase.Left = (Me.Width - imgBase.Width) / 2

        ' The three award frames overlay imgBase at fixed offsets, so they move with it on every
        ' resize.
        fraAward1.Top = imgBase.Top + 19
        fraAward2.Top = imgBase.Top + 19
        fraAward3.Top = imgBase.Top + 19
        fraAward1.Left = imgBase.Left + 656
        fraAward2.Left = imgBase.Left + 656
        fraAward3.Left = imgBase.Left + 656

        frmWidget.Visible = False
        frmWidget2.Visible = False
        frmWidget3.Visible = False
    End Sub

    ''' <summary>
    ''' The beep plays on every click, but the form only runs CAAA1 and closes while the progress
    ''' popup is hidden.
    ''' </summary>
    Private Sub butAdvance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butAdvance.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If Not frmPopup.Visible Then
            CAAA1()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Folds the conference choice into one code: association awards keep their 0-8 values, and
    ''' conference awards become 10-16. Example: conference "Coach of the Year" (4) becomes 14.
    ''' </summary>
    Private Sub cmbAward_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAward.SelectedIndexChanged
        If B7AAA = 0 Then
            C7AA1 = cmbAward.SelectedValue
        Else
            C7AA1 = cmbAward.SelectedValue + 10
        End If

        BAAAA()
    End Sub

    ''' <summary>
    ''' Runs whenever a conference is picked, including during Load. It stores the conference ID in
    ''' B7AAA and rebinds the award list for that scope.
    ''' </summary>
    Private Sub cmbConferences_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        B7AAA = cmbConferences.SelectedValue

        gxj.Clear()
        cmbAward.DataSource = Nothing
        cmbAward.Items.Clear()

        ' The association list has eight awards including All-American teams, while a conference
        ' list has six including All-Conference teams; the value 0 blank entry leads both.
        If B7AAA = 0 Then
            gxj.Add(New ValueDescriptionPair(0, ""))
            gxj.Add(New ValueDescriptionPair(1, "Norton Award"))
            gxj.Add(New ValueDescriptionPair(2, "WS Player of the Year"))
            gxj.Add(New ValueDescriptionPair(3, League.GetMainTourn & " MOP"))
            gxj.Add(New ValueDescriptionPair(4, "WS Freshman of the Year"))
            gxj.Add(New ValueDescriptionPair(5, "WS Defensive Player of the Year"))
            gxj.Add(New ValueDescriptionPair(6, "WS Coach of the Year"))
            gxj.Add(New ValueDescriptionPair(7, "1st Team All-American"))
            gxj.Add(New ValueDescriptionPair(8, "2nd Team All-American"))
        Else
            gxj.Add(New ValueDescriptionPair(0, ""))
            gxj.Add(New ValueDescriptionPair(1, "Player of the Year"))
            gxj.Add(New ValueDescriptionPair(2, "Freshman of the Year"))
            gxj.Add(New ValueDescriptionPair(3, "Defensive Player of the Year"))
            gxj.Add(New ValueDescriptionPair(4, "Coach of the Year"))
            gxj.Add(New ValueDescriptionPair(5, "1st Team All-Conference"))
            gxj.Add(New ValueDescriptionPair(6, "2nd Team All-Conference"))
        End If

        With cmbAward
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = gxj
        End With
        ' Resetting to the blank entry fires cmbAward_SelectedIndexChanged, so BAAAA runs for the
        ' new conference with award value 0.
        cmbAward.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Works out every winner in a fixed sequence (MOP, POY, DPOY, COY, FOY, all-star teams), each
    ''' step reading the gxe ranking left by the SortPlayerLeaders call just before it.
    ''' </summary>
    Private Sub PrepareAwards()
        Dim iFound As Boolean
        Dim ReadyToProceed As Boolean
        Dim i, iCount As Short
        Dim iAllTeamPos, iLoop As Short

        frmPopup.Show()
        frmPopup.imgProgressBar.Width = 0
        frmPopup.imgProgressBar.Visible = True
        ' Five passes, each over ConferenceList.Count+1 positions (0 plus each conference), set
        ' the progress total. Example: 10 conferences give 55 steps. "Ind" positions still advance
        ' the bar.
        iProgress = (ConferenceList.Count + 1) * 5
        iIncrements = 0
        PSDoevents()
        frmPopup.labMessage.Text = "Preparing Awards..."

        ' Clears the all-star slots so that a conference's first free slot test (value 0) starts
        ' empty; columns above 33 and column 0 are not reset here.
        For i = 1 To 5
            For iLoop = 1 To 33
                gxc(i, iLoop) = 0
                gxd(i, iLoop) = 0
            Next
        Next

        gww = League.GetNortonList(1)

        SortPlayerLeaders("MOP", 0)

        ' Takes the top entry of the MOP ranking before the next sort clears gxe.
        gwx = gxe(1)
        SortPlayerLeaders("POY", 0)
        ' A single association-wide POY ranking serves every conference: position 0 takes the
        ' overall leader, and each conference takes the highest-ranked player whose team's
        ' ConferenceID equals the loop position i.
        For i = 0 To ConferenceList.Count
            ReadyToProceed = True
            If i > 0 AndAlso ConferenceList.Item(i).GetConfAbbrev = "Ind" Then ReadyToProceed = False
            If ReadyToProceed Then
                If i = 0 Then
                    gwy(i) = gxe(1)
                Else
                    For iLoop = 1 To PlayerList.Count
                        If TeamList.Item(PlayerList.Item(gxe(iLoop)).TeamID).ConferenceID = i Then
                            gwy(i) = gxe(iLoop)
                            ' Setting the counter to its end value makes Next step past the bound
                            ' and leave the loop after the first match.
                            iLoop = PlayerList.Count
                        End If
                    Next
                End If
            End If
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next

        ' DPOY reuses the same pattern on the defensive ranking, so each conference gets its
        ' best-ranked defender.
        SortPlayerLeaders("DPOY", 0)
        For i = 0 To ConferenceList.Count
            ReadyToProceed = True
            If i > 0 AndAlso ConferenceList.Item(i).GetConfAbbrev = "Ind" Then ReadyToProceed = False
            If ReadyToProceed Then
                If i = 0 Then
                    gwz(i) = gxe(1)
                Else
                    For iLoop = 1 To PlayerList.Count
                        If TeamList.Item(PlayerList.Item(gxe(iLoop)).TeamID).ConferenceID = i Then
                            gwz(i) = gxe(iLoop)
                            iLoop = PlayerList.Count
                        End If
                    Next
                End If
            End If
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next

        ' COY sorts again for each conference, because the team score formula differs between the
        ' association (i = 0) and a single conference.
        For i = 0 To ConferenceList.Count
            ReadyToProceed = True
            If i > 0 AndAlso ConferenceList.Item(i).GetConfAbbrev = "Ind" Then ReadyToProceed = False
            If ReadyToProceed Then
                SortPlayerLeaders("COY", i)
                gxa(i) = gxe(1)
            End If
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next

        ' The FOY ranking only holds players with Experience of 1 or less. This loop also skips
        ' players whose TeamID is 0 before looking up their team.
        SortPlayerLeaders("FOY", 0)
        For i = 0 To ConferenceList.Count
            ReadyToProceed = True
            If i > 0 AndAlso ConferenceList.Item(i).GetConfAbbrev = "Ind" Then ReadyToProceed = False
            If ReadyToProceed Then
                If i = 0 Then
                    gxb(i) = gxe(1)
                Else
                    For iLoop = 1 To PlayerList.Count
                        If PlayerList.Item(gxe(iLoop)).TeamID > 0 Then
                            If TeamList.Item(PlayerList.Item(gxe(iLoop)).TeamID).ConferenceID = i Then
                                gxb(i) = gxe(iLoop)
                                iLoop = PlayerList.Count
                            End If
                        End If
                    Next
                End If
            End If
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next

        ' All-star teams use the offensive ranking. Positions 1-4 each have a window of slots
        ' (1-2, 1-3, 2-4, 3-5), and any other position uses 4-5.
        SortPlayerLeaders("AllTeam", 0)
        For i = 0 To ConferenceList.Count
            ReadyToProceed = True
            If i > 0 AndAlso ConferenceList.Item(i).GetConfAbbrev = "Ind" Then ReadyToProceed = False
            If ReadyToProceed Then
                ' Association teams are read straight from League.GetNortonList, with entries 1-5
                ' as the first team and 6-10 as the second.
                If i = 0 Then
                    For iLoop = 1 To 5
                        gxc(iLoop, 0) = League.GetNortonList(iLoop)
                        gxd(iLoop, 0) = League.GetNortonList(iLoop + 5)
                    Next
                Else
                    iCount = 0
                    For iLoop = 1 To PlayerList.Count
                        ' Entries of 0 are skipped, and so are players whose TeamID is 0, so no
                        ' team lookup is made for them.
                        If gxe(iLoop) > 0 AndAlso PlayerList.Item(gxe(iLoop)).TeamID > 0 AndAlso TeamList.Item(PlayerList.Item(gxe(iLoop)).TeamID).ConferenceID = i Then
                            ' A player takes the first empty first-team slot in the window for his
                            ' position, or else the first empty second-team slot in that window;
                            ' if both are full he is left out.
                            If PlayerList.Item(gxe(iLoop)).Position = 1 Then
                                iFound = False
                                For iAllTeamPos = 1 To 2
                                    If gxc(iAllTeamPos, i) = 0 Then
                                        gxc(iAllTeamPos, i) = gxe(iLoop)
                                        iFound = True
                                        ' Forcing the counter to the upper bound ends the For loop
                                        ' after the first free slot is used.
                                        iAllTeamPos = 2
                                        iCount = iCount + 1
                                    End If
                                Next
                                If Not iFound Then
                                    For iAllTeamPos = 1 To 2
                                        If gxd(iAllTeamPos, i) = 0 Then
                                            gxd(iAllTeamPos, i) = gxe(iLoop)
                                            iFound = True
                                            iAllTeamPos = 2
                                            iCount = iCount + 1
                                        End If
                                    Next
                                End If
                            ElseIf PlayerList.Item(gxe(iLoop)).Position = 2 Then
                                iFound = False
                                For iAllTeamPos = 1 To 3
                                    If gxc(iAllTeamPos, i) = 0 Then
                                        gxc(iAllTeamPos, i) = gxe(iLoop)
                                        iFound = True
                                        iAllTeamPos = 3
                                        iCount = iCount + 1
                                    End If
                                Next
                                If Not iFound Then
                                    For iAllTeamPos = 1 To 3
                                        If gxd(iAllTeamPos, i) = 0 Then
                                            gxd(iAllTeamPos, i) = gxe(iLoop)
                                            iFound = True
                                            iAllTeamPos = 3
                                            iCount = iCount + 1
                                        End If
                                    Next
                                End If
                            ElseIf PlayerList.Item(gxe(iLoop)).Position = 3 Then
                                iFound = False
                                For iAllTeamPos = 2 To 4
                                    If gxc(iAllTeamPos, i) = 0 Then
                                        gxc(iAllTeamPos, i) = gxe(iLoop)
                                        iFound = True
                                        iAllTeamPos = 4
                                        iCount = iCount + 1
                                    End If
                                Next
                                If Not iFound Then
                                    For iAllTeamPos = 2 To 4
                                        If gxd(iAllTeamPos, i) = 0 Then
                                            gxd(iAllTeamPos, i) = gxe(iLoop)
                                            iFound = True
                                            iAllTeamPos = 4
                                            iCount = iCount + 1
                                        End If
                                    Next
                                End If
                            ElseIf PlayerList.Item(gxe(iLoop)).Position = 4 Then
                                iFound = False
                                For iAllTeamPos = 3 To 5
                                    If gxc(iAllTeamPos, i) = 0 Then
                                        gxc(iAllTeamPos, i) = gxe(iLoop)
                                        iFound = True
                                        iAllTeamPos = 5
                                        iCount = iCount + 1
                                    End If
                                Next
                                If Not iFound Then
                                    For iAllTeamPos = 3 To 5
                                        If gxd(iAllTeamPos, i) = 0 Then
                                            gxd(iAllTeamPos, i) = gxe(iLoop)
                                            iFound = True
                                            iAllTeamPos = 5
                                            iCount = iCount + 1
                                        End If
                                    Next
                                End If
                            Else
                                iFound = False
                                For iAllTeamPos = 4 To 5
                                    If gxc(iAllTeamPos, i) = 0 Then
                                        gxc(iAllTeamPos, i) = gxe(iLoop)
                                        iFound = True
                                        iAllTeamPos = 5
                                        iCount = iCount + 1
                                    End If
                                Next
                                If Not iFound Then
                                    For iAllTeamPos = 4 To 5
                                        If gxd(iAllTeamPos, i) = 0 Then
                                            gxd(iAllTeamPos, i) = gxe(iLoop)
                                            iFound = True
                                            iAllTeamPos = 5
                                            iCount = iCount + 1
                                        End If
                                    Next
                                End If
                            End If
                            ' Ten placements fill all five slots on both teams, so the scan stops
                            ' early.
                            If iCount = 10 Then
                                iLoop = PlayerList.Count
                            End If
                        End If
                    Next
                End If
            End If
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next
    End Sub

    ''' <summary>
    ''' Scores players (MOP, POY, DPOY, FOY, AllTeam) or teams (COY) into a clsSortedList keyed by a
    ''' zero-padded score, then copies the list from its last item backward into gxe. iConf of 0
    ''' means the whole association; otherwise players or teams are limited to that conference.
    ''' </summary>
    Public Sub SortPlayerLeaders(ByVal sType As String, ByVal iConf As Integer)
        'Sort the players into order for whatever award is required
        Dim i, j, k As Short
        Dim iTeamID, iIndex, iCount, e As Integer
        Dim SortListx As clsSortedList
        Dim PickPool As String

        'First, prepare the sorted list
        SortListx = New clsSortedList
        ' Clears the previous ranking so that no stale IDs carry over between award types.
        Array.Clear(gxe, 0, gxe.Length)
        SortListx.Clear()
        j = 1
        iCount = 1
        PickPool = ""

        If sType = "MOP" Then
            ' MOP candidates come from the team that won game 1 of ScheduleList(142); a tied score
            ' falls to the Visitor side. Only players with tournament games played (G not 0) are
            ' scored.
            If ScheduleList(142).Item(1).HomeScore > ScheduleList(142).Item(1).VisitorScore Then
                iTeamID = ScheduleList(142).Item(1).Home
            Else
                iTeamID = ScheduleList(142).Item(1).Visitor
            End If
            For i = 1 To PlayerList.Count
                If PlayerList.Item(i).TeamID = iTeamID AndAlso Tourn1StatsList.Item(i).G <> 0 Then
                    PickPool = "Off"
                    With Tourn1StatsList.Item(i)
                        ' Score = points + rebounds + assists + blocks + steals - turnovers/2.
                        ' Example: 20+3+5+4+1+2-4/2 = 33. A zero or negative score is raised to 1.
                        iIndex = .Points + .ORebs + .DRebs + .Assists + .Blocks + .Steals - (.Turnovers / 2)
                        If iIndex <= 0 Then iIndex = 1
                        ' The "00000" format pads the key to five digits, so text order follows
                        ' numeric order for scores from 0 to 99999.
                        SortListx.Add(.PlayerID, Format(iIndex, "00000"))
                    End With
                    iCount = iCount + 1
                End If
            Next
        ElseIf sType = "COY" Then
            ' The association-wide coach score is Int(Wins*RPI*10) for every team. Example: 25
            ' wins at RPI 0.6 gives 150, and a team without wins scores 0.
            If iConf = 0 Then
                For i = 1 To TeamList.Count
                    iIndex = 0
                    If TeamList.Item(i).Wins > 0 Then
                        iIndex = Int(TeamList.Item(i).Wins * (TeamList.Item(i).RPI * 10))
                    End If
                    SortListx.Add(TeamList.Item(i).TeamID, Format(iIndex, "00000"))
                    iCount = iCount + 1
                Next
            Else
                ' The conference coach score is Wins*(2 - avg/1000), where avg is the mean Credits
                ' of the first 8 depth-chart players (or of all players if fewer). Example: 20
                ' wins with an average of 600 gives Int(20*1.4) = 28, so lower-Credit rosters earn
                ' more per win.
                For i = 1 To ConferenceList.Item(iConf).NumTeams
                    iTeamID = ConferenceList.Item(iConf).GetTeams(i)
                    iIndex = 0
                    If TeamList.Item(iTeamID).NumPlayers >= 8 Then
                        For k = 1 To 8
                            iIndex = iIndex + PlayerList.Item(TeamList.Item(iTeamID).GetDepthChart(k)).Credits
                        Next
                        iIndex = Int(iIndex / 8)
                    Else
                        For k = 1 To TeamList.Item(iTeamID).NumPlayers
                            iIndex = iIndex + PlayerList.Item(TeamList.Item(iTeamID).GetDepthChart(k)).Credits
                        Next
                        iIndex = Int(iIndex / TeamList.Item(iTeamID).NumPlayers)
                    End If
                    If TeamList.Item(iTeamID).Wins > 0 Then
                        iIndex = Int(TeamList.Item(iTeamID).Wins * (2 - (iIndex / 1000)))
                    Else
                        iIndex = 0
                    End If
                    SortListx.Add(TeamList.Item(iTeamID).TeamID, Format(iIndex, "00000"))
                    iCount = iCount + 1
                Next
            End If
        Else
            ' Each award type filters players (no games played, wrong conference, or Experience
            ' over 1 for FOY) with GoTo NextPlayer1, then sets PickPool to choose the offensive or
            ' defensive formula.
            For i = 1 To PlayerList.Count
                If sType = "POY" Then
                    If iConf = 0 Then
                        If CurrentStatsList.Item(i).G = 0 Then
                            GoTo NextPlayer1
                        End If
                    Else
                        If (CurrentStatsList.Item(i).G = 0) Or TeamList.Item(PlayerList.Item(i).TeamID).ConferenceID <> iConf Then
                            GoTo NextPlayer1
                        End If
                    End If
                    PickPool = "Off"
                ElseIf sType = "DPOY" Then
                    If iConf = 0 Then
                        If CurrentStatsList.Item(i).G = 0 Then
                            GoTo NextPlayer1
                        End If
                    Else
                        If (CurrentStatsList.Item(i).G = 0) Or TeamList.Item(PlayerList.Item(i).TeamID).ConferenceID <> iConf Then
                            GoTo NextPlayer1
                        End If
                    End If
                    PickPool = "Def"
                ElseIf sType = "FOY" Then
                    If iConf = 0 Then
                        If (CurrentStatsList.Item(i).G = 0) Or (PlayerList.Item(i).Experience > 1) Then
                            GoTo NextPlayer1
                        End If
                    Else
                        If (CurrentStatsList.Item(i).G = 0) Or (PlayerList.Item(i).Experience > 1) Or (TeamList.Item(PlayerList.Item(i).TeamID).ConferenceID <> iConf) Then
                            GoTo NextPlayer1
                        End If
                    End If
                    PickPool = "Off"
                ElseIf sType = "AllTeam" Then
                    If iConf = 0 Then
                        If CurrentStatsList.Item(i).G = 0 Then
                            GoTo NextPlayer1
                        End If
                    Else
                        If (CurrentStatsList.Item(i).G = 0) Or (TeamList.Item(PlayerList.Item(i).TeamID).ConferenceID <> iConf) Then
                            GoTo NextPlayer1
                        End If
                    End If
                    PickPool = "Off"
                End If

                ' The same offensive formula as MOP, applied to current-season stats.
                If PickPool = "Off" Then   'Looking for offensive stats
                    With CurrentStatsList.Item(i)
                        iIndex = .Points + .ORebs + .DRebs + .Assists + .Blocks + .Steals - (.Turnovers / 2)
                        If iIndex <= 0 Then iIndex = 1
                        SortListx.Add(.PlayerID, Format(iIndex, "00000"))
                    End With
                    iCount = iCount + 1
                ElseIf PickPool = "Def" Then   'Looking for defensive stats
                    With CurrentStatsList.Item(i)
                        ' The defensive score rewards DRebs/4, blocks, steals, forced turnovers
                        ' and four times GetDefender(1), then subtracts points allowed per 100
                        ' shots faced. Below 80 shots faced, a flat 40 is subtracted in place of
                        ' that ratio.
                        If .ShotsFaced >= 80 Then
                            iIndex = Int(.DRebs / 4) + .Blocks + .Steals + .TOForced - ((.PointsAllowed / .ShotsFaced) * 100) + (PlayerList.Item(i).GetDefender(1) * 4)
                        Else
                            iIndex = Int(.DRebs / 4) + .Blocks + .Steals + .TOForced - 40 + (PlayerList.Item(i).GetDefender(1) * 4)
                        End If
                        SortListx.Add(.PlayerID, Format(iIndex, "00000"))
                    End With
                    iCount = iCount + 1
                End If
NextPlayer1:
            Next
        End If
        PSDoevents()
        ' Sorting happens once, after all entries are added, and the rank order rests entirely on
        ' the padded string keys.
        SortListx.Sort()

        ' Reading from the last sorted item backward puts the item at the end of the sort order
        ' into gxe(1). All 5280 slots are written whatever the list size.
        i = SortListx.Count
        For e = 1 To 5280
            gxe(e) = SortListx.Item(i)
            i = i - 1
        Next e

    End Sub
End Class
