' Builds one team's depth chart and substitution matrix from its current roster. Initialize copies
' each rostered player into structDepthChart and then runs DetermineCredits, DepthChartSort,
' SetupTeam and UpdateSubMatrix in that fixed order. Credits are computed and the slots sorted by
' them; starters and bench are picked into nDepthChart; the chart, each player's SubOut and his
' position-eligibility flags are written back to the team and player records; finally the team's
' 5-row by 22-column substitution matrix is filled. Two credit values are in play: the adjusted
' copy in structDepthChart orders the chart, while SubOut bands and minute budgets read the
' player's stored Credits. TeamList, PlayerList, InjuryList and League are used directly, and
' flags set here are copied back in on the next Initialize.
Option Strict Off
Option Explicit On
''' <summary>
''' Holds working state only for the chain of calls started by Initialize. Initialize clears all 15
''' slots of both arrays first, so one instance can be reused for different teams.
''' </summary>
Public Class CRosterSetup
    ''' <summary>
    ''' Player IDs by depth slot, indexes 1 to 15. Slots 1 to 5 are the starters at PG, SG, SF, PF
    ''' and C, and slots 6 to 15 are the bench. 0 marks an empty slot.
    ''' </summary>
    Private nDepthChart() As Short
    Private bHumanControlled As Boolean
    ''' <summary>
    ''' Working copy of the roster, one entry per slot 1 to 15. After DetermineCredits it is sorted
    ''' by Credits, highest first, so DepthChartSort treats a lower index as a stronger candidate.
    ''' </summary>
    Private structDepthChart() As SubStruct
    ''' <summary>
    ''' Snapshot of one player's fields plus two working values: Credits, the ranking key, which can
    ''' hold negative sentinels for unavailable slots; and Used, which marks entries DepthChartSort
    ''' has already placed.
    ''' </summary>
    Private Structure SubStruct
        Dim PlayerID As Integer
        ''' <summary>
        ''' Natural position code. The code treats 1 to 5 as PG, SG, SF, PF and C and uses it
        ''' directly as an index into nDepthChart and as a sub-matrix row.
        ''' </summary>
        Dim Position As Short
        Dim DepthPG As Boolean
        Dim DepthSG As Boolean
        Dim DepthSF As Boolean
        Dim DepthPF As Boolean
        Dim DepthC As Boolean
        Dim Attitude As Short
        Dim Rhythm As Short
        ''' <summary>
        ''' Ranking key for the sort. DetermineCredits replaces it for injured, redshirted and empty
        ''' slots.
        ''' </summary>
        Dim Credits As Integer
        Dim InjurySeverity As Short
        Dim InjuryID As Short
        Dim Redshirt As Boolean
        ''' <summary>
        ''' Set when DepthChartSort places the entry, and reset only by Initialize, so each player
        ''' is placed at most once per run.
        ''' </summary>
        Dim Used As Boolean
    End Structure
    ''' <summary>
    ''' Swap buffer for the bubble sort in DetermineCredits. Assigning a Structure copies all its
    ''' fields, so a swap moves whole entries.
    ''' </summary>
    Private tempStruct As SubStruct
    Private CurrentDate As Short
    '8-15-2011: Rewrite
    Sub New()
        ' ReDim with 15 allocates indexes 0 to 15. All loops in this class use 1 to 15.
        ReDim nDepthChart(15)
        ReDim structDepthChart(15)
    End Sub
    ''' <summary>
    ''' Rebuilds everything for team intTeam from scratch. The four calls at the end consume each
    ''' other's output, so their order must not change.
    ''' </summary>
    Public Sub Initialize(ByVal intTeam As Short, ByVal bStart As Boolean)
        Dim x As Short

        ' Clears all 15 slots so that a reused instance, or a team with fewer than 15 players,
        ' leaves no stale entries. Empty slots keep PlayerID 0, which DetermineCredits later ranks
        ' last.
        For x = 1 To 15
            nDepthChart(x) = 0
            structDepthChart(x).Position = 0
            structDepthChart(x).PlayerID = 0
            ' With Option Strict Off, the 0 literals convert to False for the Boolean fields.
            structDepthChart(x).DepthPG = 0
            structDepthChart(x).DepthSG = 0
            structDepthChart(x).DepthSF = 0
            structDepthChart(x).DepthPF = 0
            structDepthChart(x).DepthC = 0
            structDepthChart(x).Credits = 0
            structDepthChart(x).Attitude = 0
            structDepthChart(x).Rhythm = 0
            structDepthChart(x).Redshirt = 0
            structDepthChart(x).InjurySeverity = 0
            structDepthChart(x).InjuryID = 0
            structDepthChart(x).Used = 0
        Next

        bHumanControlled = TeamList.Item(intTeam).HumanOwned
        CurrentDate = League.GameDate

        ' Slot x mirrors the team's current-player index x, so NumPlayers must not exceed the 15
        ' slots. An ID of 0 leaves that slot empty.
        For x = 1 To TeamList.Item(intTeam).NumPlayers
            If TeamList.Item(intTeam).GetCurrentPlayers(x) > 0 Then
                structDepthChart(x).PlayerID = TeamList.Item(intTeam).GetCurrentPlayers(x)
                With PlayerList.Item(structDepthChart(x).PlayerID)
                    structDepthChart(x).Position = .Position
                    ' The depth flags come from the player record, so flags that an earlier
                    ' SetupTeam run set on this player already count in DepthChartSort.
                    structDepthChart(x).DepthPG = .DepthPG
                    structDepthChart(x).DepthSG = .DepthSG
                    structDepthChart(x).DepthSF = .DepthSF
                    structDepthChart(x).DepthPF = .DepthPF
                    structDepthChart(x).DepthC = .DepthC
                    ' Starts from the player's stored Credits. DetermineCredits rebuilds this
                    ' value only for injured players.
                    structDepthChart(x).Credits = .Credits
                    ' Blends the two attitude ratings. Option Strict Off lets the Double result
                    ' convert implicitly into the Short; for example, AttitudeT 60 and AttitudeC
                    ' 50 give 45 + 20 = 65.
                    structDepthChart(x).Attitude = .AttitudeT * 0.75 + .AttitudeC * 0.4
                    structDepthChart(x).Rhythm = .Rhythm
                    structDepthChart(x).Redshirt = .Redshirt
                    structDepthChart(x).InjurySeverity = .TimeInjured
                    structDepthChart(x).InjuryID = .InjuryID
                End With
            End If
        Next

        ' DepthChartSort needs the slots already sorted by credits. SetupTeam writes the chart and
        ' eligibility flags that UpdateSubMatrix then reads back from TeamList and PlayerList.
        DetermineCredits()
        DepthChartSort()
        SetupTeam(intTeam)
        UpdateSubMatrix(intTeam)
    End Sub
    ''' <summary>
    ''' Turns each slot's Credits into a ranking key and then sorts the slots by it. Healthy players
    ''' keep their stored Credits, raised to at least 1. Injured players get a value rebuilt from
    ''' their ratings and scaled by the injury. Unavailable slots get negative sentinels that sort
    ''' below everyone: -4 for InjuryID 55 or above, -5 for redshirts and -10 for empty slots.
    ''' </summary>
    Private Sub DetermineCredits()
        Dim sngTemp As Double
        Dim bPosition As Short
        Dim i As Short
        Dim nCredits As Short
        Dim x As Short

        'Calculate player credits
        For bPosition = 1 To 15
            If structDepthChart(bPosition).PlayerID <> 0 Then
                ' Only injured players are re-rated here. Each current rating is scaled by the
                ' matching Eff percentage of the injury before it is summed.
                If structDepthChart(bPosition).InjuryID > 0 Then
                    'Calculate the credits a player will get based on whether or not he has injury credit to be had
                    With PlayerList.Item(structDepthChart(bPosition).PlayerID)
                        nCredits = 0
                        sngTemp = 0
                        ' Each rating adds on a piecewise scale. Below 10 it adds nothing. From 10
                        ' to 29 it adds (r - 10) * 0.053. From 30 up it follows a line worth 1.0
                        ' at r = 30 that rises by the category's own slope. Example: Scoring 50
                        ' with EffScoring 80 adds (21 * 0.4143 + 0.5857) * 0.8 = 7.43.
                        If .GetScoring(1) >= 30 Then
                            sngTemp += ((((.GetScoring(1) - 29) * 0.4143) + 0.5857) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffScoring / 100))
                        ElseIf .GetScoring(1) >= 10 Then
                            sngTemp += ((.GetScoring(1) - 10) * 0.053) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffScoring / 100)
                        End If
                        If .GetPassing(1) >= 30 Then
                            sngTemp += ((((.GetPassing(1) - 29) * 0.1429) + 0.8571) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffPassing / 100))
                        ElseIf .GetPassing(1) >= 10 Then
                            sngTemp += ((.GetPassing(1) - 10) * 0.053) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffPassing / 100)
                        End If
                        If .GetOReb(1) >= 30 Then
                            ' Offensive and defensive rebounding are both scaled by EffRebounding,
                            ' but they use different slopes above 30.
                            sngTemp += ((((.GetOReb(1) - 29) * 0.05) + 0.95) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffRebounding / 100))
                        ElseIf .GetOReb(1) >= 10 Then
                            sngTemp += (.GetOReb(1) - 10) * 0.053 * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffRebounding / 100)
                        End If
                        If .GetDReb(1) >= 30 Then
                            sngTemp += (((.GetDReb(1) - 29) * 0.1429) + 0.8571) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffRebounding / 100)
                        ElseIf .GetDReb(1) >= 10 Then
                            sngTemp += ((.GetDReb(1) - 10) * 0.053) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffRebounding / 100)
                        End If
                        If .GetBlock(1) >= 30 Then
                            sngTemp += ((((.GetBlock(1) - 29) * 0.0357) + 0.9643) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffBlocking / 100))
                        ElseIf .GetBlock(1) >= 10 Then
                            sngTemp += ((.GetBlock(1) - 10) * 0.053) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffBlocking / 100)
                        End If
                        If .GetSteal(1) >= 30 Then
                            sngTemp += ((((.GetSteal(1) - 29) * 0.0214) + 0.9786) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffStealing / 100))
                        ElseIf .GetSteal(1) >= 10 Then
                            sngTemp += ((.GetSteal(1) - 10) * 0.053) * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffStealing / 100)
                        End If
                        ' The summed contributions are scaled by 82, and a defender rating of 85
                        ' or more adds a flat 200. Example: a sum of 12.5 gives 1025, or 1225 for
                        ' a strong defender; Int then truncates the result.
                        sngTemp = sngTemp * 82
                        If .GetDefender(1) >= 85 Then
                            sngTemp += 200
                        End If
                        nCredits = Int(sngTemp)
                    End With
                    ' Stores the ratings-based value. The redshirt and endurance steps below may
                    ' still replace it.
                    structDepthChart(bPosition).Credits = nCredits
                End If
                ' Redshirt overrides every other outcome, including the injury value just
                ' computed.
                If structDepthChart(bPosition).Redshirt = True Then
                    structDepthChart(bPosition).Credits = -5
                Else
                    'Calculate the amount he should play if not
                    If structDepthChart(bPosition).Credits <= 0 Then
                        structDepthChart(bPosition).Credits = 1
                    End If
                    If structDepthChart(bPosition).InjuryID > 0 Then
                        ' Injuries with InjuryID 55 or above skip the endurance scaling and take
                        ' the -4 sentinel instead.
                        If structDepthChart(bPosition).InjuryID < 55 Then
                            ' Past half of InjuryLength, with TimeInjured above 30, or when half of
                            ' InjuryLength rounds down to 0, the credits take the full endurance
                            ' penalty.
                            If (PlayerList.Item(structDepthChart(bPosition).PlayerID).TimeInjured / PlayerList.Item(structDepthChart(bPosition).PlayerID).InjuryLength >= 0.5) Or (PlayerList.Item(structDepthChart(bPosition).PlayerID).TimeInjured > 30) Or (Int(PlayerList.Item(structDepthChart(bPosition).PlayerID).InjuryLength / 2) <= 0) Then
                                ' VB's / always yields a Double, so an InjuryLength of 0 gives
                                ' Infinity or NaN rather than raising an error, and the third test
                                ' routes that case here. Example: 900 credits with EffEndurance 70
                                ' gives 630.
                                structDepthChart(bPosition).Credits = Int(structDepthChart(bPosition).Credits * (InjuryList.Item(structDepthChart(bPosition).InjuryID).EffEndurance / 100))
                            Else
                                ' The partial penalty starts again from the ratings-based
                                ' nCredits, not from the floor of 1 applied above.
                                structDepthChart(bPosition).Credits = nCredits
                                i = Int(PlayerList.Item(structDepthChart(bPosition).PlayerID).InjuryLength / 2)
                                ' The multiplier eases linearly from 100% at TimeInjured 0 down to
                                ' EffEndurance% at TimeInjured = i, which is half the injury
                                ' length. This branch is reached only when i is above 0, so the
                                ' division is defined. Example: InjuryLength 20 (i = 10),
                                ' TimeInjured 4, EffEndurance 60 and nCredits 1000 give 60 + 40 *
                                ' 6 / 10 = 84, so Credits becomes 840.
                                structDepthChart(bPosition).Credits = Int(structDepthChart(bPosition).Credits * ((InjuryList.Item(structDepthChart(bPosition).InjuryID).EffEndurance + (((100 - InjuryList.Item(structDepthChart(bPosition).InjuryID).EffEndurance) * (i - (PlayerList.Item(structDepthChart(bPosition).PlayerID).TimeInjured))) / (i))) / 100))
                            End If
                        Else 'Special case, change as necessary
                            structDepthChart(bPosition).Credits = -4
                        End If
                    End If
                End If
            Else
                ' An empty slot gets -10, which places it below every real player and every other
                ' sentinel after the sort.
                structDepthChart(bPosition).Credits = -10
            End If
        Next

        'Sort the players by credits, highest first
        For bPosition = 1 To 15
            ' Bubble sort: 15 passes over the 14 adjacent pairs fully order 15 entries. Swapping
            ' only on strict < keeps entries with equal credits in their earlier slot order. The
            ' resulting order is positive credits, then 0, then -4, -5 and -10.
            For x = 1 To 14
                If structDepthChart(x).Credits < structDepthChart(x + 1).Credits Then
                    tempStruct = structDepthChart(x + 1)
                    structDepthChart(x + 1) = structDepthChart(x)
                    structDepthChart(x) = tempStruct
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Fills nDepthChart from the credit-sorted slots: first the five starters in slots 1 to 5, one
    ''' per position, then the bench from slot 6 onward. Each placement marks the entry Used so that
    ''' no player appears twice. Starters need Credits &gt; 0. The bench passes accept Credits &gt;=
    ''' 0, and the final pass takes any remaining real player.
    ''' </summary>
    Private Sub DepthChartSort()
        Dim bGoodPlayerIDAlreadySet As Boolean
        Dim bAlreadyUsed() As Short
        Dim bIsUsed() As Boolean
        Dim i, x, bPlayer As Short

        ' bAlreadyUsed collects bench IDs for the reordering at the end. bIsUsed(1 to 5) records
        ' whether each position already has a bench player.
        ReDim bAlreadyUsed(15)
        ReDim bIsUsed(5)

        'Pick the best players for the depth chart for each position
        'Start with the starting five
        For x = 1 To 5
            ' The five highest-credit entries get first claim on starting spots: each takes his
            ' natural Position if it is still open. Position indexes nDepthChart directly, so it
            ' must be 1 to 5 for these entries.
            If nDepthChart(structDepthChart(x).Position) = 0 And structDepthChart(x).Credits > 0 Then
                nDepthChart(structDepthChart(x).Position) = structDepthChart(x).PlayerID
                structDepthChart(x).Used = True
            Else
                ' Used is checked inside this loop, so once the player takes one open flagged
                ' spot, the later positions skip him. A player with no matching open spot stays
                ' unplaced for the passes below.
                For i = 1 To 5
                    If nDepthChart(i) = 0 Then
                        If i = 1 Then 'Point Guard
                            If structDepthChart(x).DepthPG = True And structDepthChart(x).Used = False And structDepthChart(x).Credits > 0 Then
                                nDepthChart(i) = structDepthChart(x).PlayerID
                                structDepthChart(x).Used = True
                            End If
                        ElseIf i = 2 Then
                            If structDepthChart(x).DepthSG = True And structDepthChart(x).Used = False And structDepthChart(x).Credits > 0 Then
                                nDepthChart(i) = structDepthChart(x).PlayerID
                                structDepthChart(x).Used = True
                            End If
                        ElseIf i = 3 Then
                            If structDepthChart(x).DepthSF = True And structDepthChart(x).Used = False And structDepthChart(x).Credits > 0 Then
                                nDepthChart(i) = structDepthChart(x).PlayerID
                                structDepthChart(x).Used = True
                            End If
                        ElseIf i = 4 Then
                            If structDepthChart(x).DepthPF = True And structDepthChart(x).Used = False And structDepthChart(x).Credits > 0 Then
                                nDepthChart(i) = structDepthChart(x).PlayerID
                                structDepthChart(x).Used = True
                            End If
                        ElseIf i = 5 Then
                            If structDepthChart(x).DepthC = True And structDepthChart(x).Used = False And structDepthChart(x).Credits > 0 Then
                                nDepthChart(i) = structDepthChart(x).PlayerID
                                structDepthChart(x).Used = True
                            End If
                        End If
                    End If
                Next i
            End If
        Next
        ' Second pass for starting spots that are still empty. It takes the highest-credit unused
        ' player whose natural Position falls in a nearby range: PG takes Position up to 2, SG up
        ' to 3, SF 2 to 4, PF 3 to 5, and C 4 or above.
        For x = 1 To 5
            If nDepthChart(x) = 0 Then
                If x = 1 Then
                    'Find top ranked player that plays PG as a 1 or 2
                    For i = 1 To 15
                        If structDepthChart(i).Position <= 2 And structDepthChart(i).Used = False And structDepthChart(i).Credits > 0 Then
                            nDepthChart(x) = structDepthChart(i).PlayerID
                            structDepthChart(i).Used = True
                            ' Setting the loop variable to 15 makes Next step past the end, so
                            ' only the first match is taken. The same idiom ends the searches
                            ' below.
                            i = 15
                        End If
                    Next
                ElseIf x = 2 Then
                    'Find top ranked player that plays SG as a 2 or 3
                    For i = 1 To 15
                        If structDepthChart(i).Position <= 3 And structDepthChart(i).Used = False And structDepthChart(i).Credits > 0 Then
                            nDepthChart(x) = structDepthChart(i).PlayerID
                            structDepthChart(i).Used = True
                            i = 15
                        End If
                    Next
                ElseIf x = 3 Then
                    'Find top ranked player that plays SF as 2,3,4
                    For i = 1 To 15
                        If (structDepthChart(i).Position > 1 And structDepthChart(i).Position <= 4) And structDepthChart(i).Used = False And structDepthChart(i).Credits > 0 Then
                            nDepthChart(x) = structDepthChart(i).PlayerID
                            structDepthChart(i).Used = True
                            i = 15
                        End If
                    Next
                ElseIf x = 4 Then
                    'Find top ranked player that plays PF as 3,4,5
                    For i = 1 To 15
                        If (structDepthChart(i).Position > 2 And structDepthChart(i).Position <= 5) And structDepthChart(i).Used = False And structDepthChart(i).Credits > 0 Then
                            nDepthChart(x) = structDepthChart(i).PlayerID
                            structDepthChart(i).Used = True
                            i = 15
                        End If
                    Next
                Else
                    'Find top ranked player that plays C as 4 or 5
                    For i = 1 To 15
                        If structDepthChart(i).Position >= 4 And structDepthChart(i).Used = False And structDepthChart(i).Credits > 0 Then
                            nDepthChart(x) = structDepthChart(i).PlayerID
                            structDepthChart(i).Used = True
                            i = 15
                        End If
                    Next
                End If
            End If
        Next

        'Fill any starting spot that is still open with the best available player
        For x = 1 To 5
            If nDepthChart(x) = 0 Then
                For i = 1 To 15
                    If structDepthChart(i).Used = False And structDepthChart(i).Credits > 0 Then
                        nDepthChart(x) = structDepthChart(i).PlayerID
                        structDepthChart(i).Used = True
                        i = 15
                    End If
                Next
            End If
        Next

        'Clear the position found
        For x = 1 To 5
            bIsUsed(x) = False
        Next

        'Check for all other players available
        bPlayer = 6
        ' First bench pass: for each position in turn, take the best unused player whose natural
        ' Position matches. The Credits >= 0 test keeps redshirts (-5), InjuryID 55 and above (-4)
        ' and empty slots (-10) out of this pass.
        For x = 1 To 5
            For i = 1 To 15
                If structDepthChart(i).Used = False And structDepthChart(i).Position = x And structDepthChart(i).Credits >= 0 Then 'Player only fills one depth position
                    nDepthChart(bPlayer) = structDepthChart(i).PlayerID

                    'Mark the player as used
                    structDepthChart(i).Used = True
                    bIsUsed(x) = True

                    'Increase our roster count
                    bPlayer = bPlayer + 1
                    ' At most one natural-position player per position is added in this pass.
                    i = 15
                End If
            Next
        Next

        'Now, search for 2nd/3rd-string players and shift them into place
        If bIsUsed(1) = False Then
            For i = 1 To 15
                If structDepthChart(i).Used = False And structDepthChart(i).DepthPG = True And structDepthChart(i).Credits >= 0 Then ' player can play PG
                    nDepthChart(bPlayer) = structDepthChart(i).PlayerID

                    'Mark the player as used
                    structDepthChart(i).Used = True
                    bIsUsed(1) = True

                    'Increase our roster count
                    bPlayer = bPlayer + 1
                    i = 15
                End If
            Next
        End If
        If bIsUsed(2) = False Then
            For i = 1 To 15
                If structDepthChart(i).Used = False And structDepthChart(i).DepthSG = True And structDepthChart(i).Credits >= 0 Then ' player can play SG
                    nDepthChart(bPlayer) = structDepthChart(i).PlayerID

                    'Mark the player as used
                    structDepthChart(i).Used = True
                    bIsUsed(2) = True

                    'Increase our roster count
                    bPlayer = bPlayer + 1
                    i = 15
                End If
            Next
        End If
        If bIsUsed(3) = False Then
            For i = 1 To 15
                If structDepthChart(i).Used = False And structDepthChart(i).DepthSF = True And structDepthChart(i).Credits >= 0 Then 'Player can play SF
                    nDepthChart(bPlayer) = structDepthChart(i).PlayerID

                    'Mark the player as used
                    structDepthChart(i).Used = True
                    bIsUsed(3) = True

                    'Increase our roster count
                    bPlayer = bPlayer + 1
                    i = 15
                End If
            Next
        End If
        If bIsUsed(4) = False Then
            For i = 1 To 15
                If structDepthChart(i).Used = False And structDepthChart(i).DepthPF = True And structDepthChart(i).Credits >= 0 Then 'player can play PF
                    nDepthChart(bPlayer) = structDepthChart(i).PlayerID

                    'Mark the player as used
                    structDepthChart(i).Used = True
                    bIsUsed(4) = True

                    'Increase our roster count
                    bPlayer = bPlayer + 1
                    i = 15
                End If
            Next
        End If
        If bIsUsed(5) = False Then
            For i = 1 To 15
                If structDepthChart(i).Used = False And structDepthChart(i).DepthC = True And structDepthChart(i).Credits >= 0 Then 'player can play C
                    nDepthChart(bPlayer) = structDepthChart(i).PlayerID

                    'Mark the player as used
                    structDepthChart(i).Used = True
                    bIsUsed(5) = True

                    'Increase our roster count
                    bPlayer = bPlayer + 1
                    i = 15
                End If
            Next
        End If
        ' Every remaining real player is appended in credit order, including those holding
        ' negative sentinel credits, so all real non-starters end up from slot 6 onward.
        For i = 1 To 15
            If structDepthChart(i).Used = False And structDepthChart(i).PlayerID > 0 Then
                nDepthChart(bPlayer) = structDepthChart(i).PlayerID
                structDepthChart(i).Used = True
                bPlayer = bPlayer + 1
            End If
        Next

        'Correct the indexing of the depth chart and the structDepthChart array
        bPlayer = 1
        For i = 1 To 15
            bGoodPlayerIDAlreadySet = False
            'First, find out if he is used on the bench
            For x = 6 To 15
                ' An empty entry's PlayerID of 0 also matches an empty bench slot, so zeros are
                ' collected too. Because empty entries were sorted last, those zeros land after
                ' the real players.
                If structDepthChart(i).PlayerID = nDepthChart(x) Then
                    bGoodPlayerIDAlreadySet = True
                End If
            Next
            'If he is already used, keep him in credit order
            If bGoodPlayerIDAlreadySet = True Then
                ' bPlayer now counts the IDs collected in bAlreadyUsed.
                bAlreadyUsed(bPlayer) = structDepthChart(i).PlayerID
                bPlayer = bPlayer + 1
            End If
        Next
        'Fix nDepthChart
        For i = 6 To 15
            ' bAlreadyUsed(1 to 10) maps onto bench slots 6 to 15.
            nDepthChart(i) = bAlreadyUsed(i - 5)
        Next

    End Sub
    ''' <summary>
    ''' Publishes nDepthChart to the team, sets each listed player's SubOut, and widens players'
    ''' position-eligibility flags. It then makes sure each position has bench cover. Flags are only
    ''' ever set to True here, never cleared, so they persist on the player records and feed the
    ''' next Initialize.
    ''' </summary>
    Private Sub SetupTeam(ByVal intTeam As Short)
        Dim nCount, nBestValue, nBestPlayer As Short
        Dim x, i As Short

        'Store the depth chart and set when each player should be subbed out
        For x = 1 To 15
            ' Written for every slot, zeros included, so the team's stored chart is fully
            ' overwritten.
            TeamList.Item(intTeam).SetDepthChart(nDepthChart(x), x)
            If nDepthChart(x) > 0 Then
                With PlayerList.Item(nDepthChart(x))
                    ' SubOut drops by 5 for each higher band of the player's stored Credits, not
                    ' the adjusted value in structDepthChart: 1600+ gives 50, 1250 gives 55, 1085
                    ' gives 60, 930 gives 65, 500 gives 70, 150 gives 75 and 50 gives 80. Below
                    ' 50, starters get 85 and bench players 90. Example: 1000 credits gives 65.
                    If .Credits >= 1600 Then
                        .SubOut = 50
                    ElseIf .Credits >= 1250 And .Credits < 1600 Then
                        .SubOut = 55
                    ElseIf .Credits >= 1085 And .Credits < 1250 Then
                        .SubOut = 60
                    ElseIf .Credits >= 930 And .Credits < 1085 Then
                        .SubOut = 65
                    ElseIf .Credits >= 500 And .Credits < 930 Then
                        .SubOut = 70
                    ElseIf .Credits >= 150 And .Credits < 500 Then
                        .SubOut = 75
                    ElseIf .Credits >= 50 And .Credits < 150 Then
                        .SubOut = 80
                    ElseIf x <= 5 Then
                        If .Credits >= 100 Then
                            .SubOut = 80
                        Else
                            .SubOut = 85
                        End If
                    Else
                        .SubOut = 90
                    End If
                End With
            End If
        Next

        'Set the positions each player is able to play
        For x = 1 To 15
            ' Reads back the chart just stored on the team.
            If TeamList.Item(intTeam).GetDepthChart(x) > 0 Then
                With PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x))
                    ' A player in starting slots 1 to 5 gains the flag of the slot he fills, even
                    ' if it is not his natural position.
                    If x = 1 Then
                        .DepthPG = True
                    ElseIf x = 2 Then
                        .DepthSG = True
                    ElseIf x = 3 Then
                        .DepthSF = True
                    ElseIf x = 4 Then
                        .DepthPF = True
                    ElseIf x = 5 Then
                        .DepthC = True
                    End If
                    ' Every listed player gains his natural flag plus neighbours allowed by size
                    ' or ratings. PG at Height 72+ adds SG. SG adds PG at Handling 45+ and SF at
                    ' Height 77+. SF at Height 78 or less adds SG at FGJ 38+ and PG at Handling
                    ' 60+; a taller SF adds PF at Weight 215+. PF at Height 79 or less adds SF,
                    ' otherwise C. C under 84 and at most 280 Weight adds PF.
                    If .Position = 1 Then
                        .DepthPG = True
                        If .Height >= 72 Then
                            .DepthSG = True
                        End If
                    ElseIf .Position = 2 Then
                        .DepthSG = True
                        If .GetHandling(1) >= 45 Then
                            .DepthPG = True
                        End If
                        If .Height >= 77 Then
                            .DepthSF = True
                        End If
                    ElseIf .Position = 3 Then
                        .DepthSF = True
                        If .Height <= 78 Then
                            If .GetFGJ(1) >= 38 Then
                                .DepthSG = True
                            End If
                            If .GetHandling(1) >= 60 Then
                                .DepthPG = True
                            End If
                        ElseIf .Weight >= 215 Then
                            .DepthPF = True
                        End If
                    ElseIf .Position = 4 Then
                        .DepthPF = True
                        If .Height <= 79 Then
                            .DepthSF = True
                        Else
                            .DepthC = True
                        End If
                    ElseIf .Position = 5 Then
                        .DepthC = True
                        If .Height < 84 And .Weight <= 280 Then
                            .DepthPF = True
                        End If
                    End If
                End With
            End If
        Next

        'Make sure the bench has a point guard
        nCount = 0
        For x = 6 To 15
            If TeamList.Item(intTeam).GetDepthChart(x) > 0 AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Position = 1 Or PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).DepthPG = True) AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Redshirt = False And PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).InjuryID < 55) Then
                nCount = nCount + 1
            End If
        Next
        If nCount < 1 Then
            ' This runs only when nCount is 0, so 2 - nCount is 2 and two rounds each flag the
            ' best remaining candidate. A player flagged in round one fails the DepthPG = False
            ' test, so round two picks someone else. Example: a bench SF with Handling 55 and an
            ' SG with Handling 50 both gain DepthPG.
            For x = 1 To 2 - nCount
                nBestValue = 0
                nBestPlayer = 0
                For i = 6 To 15
                    If TeamList.Item(intTeam).GetDepthChart(i) > 0 Then
                        With PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(i))
                            ' Candidates have Position up to 3 other than 1 and are ranked by
                            ' Handling. AndAlso skips the rating read for players already ruled
                            ' out. Because nBestValue starts at 0, a rating of 0 never wins.
                            If .Position <> 1 And .DepthPG = False And .Redshirt = False And .InjuryID < 55 AndAlso .GetHandling(1) > nBestValue And .Position <= 3 Then
                                nBestValue = .GetHandling(1)
                                nBestPlayer = .PlayerID
                            End If
                        End With
                    End If
                Next
                ' nBestPlayer stays 0 when nobody qualified, and then no flag is set in that
                ' round.
                If nBestPlayer > 0 Then
                    PlayerList.Item(nBestPlayer).DepthPG = True
                End If
            Next
        End If

        'Make sure the bench has a shooting guard
        nCount = 0
        For x = 6 To 15
            If TeamList.Item(intTeam).GetDepthChart(x) > 0 AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Position = 2 Or PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).DepthSG = True) AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Redshirt = False And PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).InjuryID < 55) Then
                nCount = nCount + 1
            End If
        Next
        If nCount < 1 Then
            For x = 1 To 2 - nCount
                nBestValue = 0
                nBestPlayer = 0
                For i = 6 To 15
                    If TeamList.Item(intTeam).GetDepthChart(i) > 0 Then
                        With PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(i))
                            ' SG candidates have Position below 4 other than 2 and are ranked by
                            ' Scoring.
                            If .Position <> 2 And .Position < 4 And .DepthSG = False And .Redshirt = False And .InjuryID < 55 AndAlso .GetScoring(1) > nBestValue Then
                                nBestValue = .GetScoring(1)
                                nBestPlayer = .PlayerID
                            End If
                        End With
                    End If
                Next
                If nBestPlayer > 0 Then
                    PlayerList.Item(nBestPlayer).DepthSG = True
                End If
            Next
        End If

        'Make sure the bench has a small forward
        nCount = 0
        For x = 6 To 15
            If TeamList.Item(intTeam).GetDepthChart(x) > 0 AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Position = 3 Or PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).DepthSF = True) AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Redshirt = False And PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).InjuryID < 55) Then
                nCount = nCount + 1
            End If
        Next
        If nCount < 1 Then
            For x = 1 To 2 - nCount
                nBestValue = 0
                nBestPlayer = 0
                For i = 6 To 15
                    If TeamList.Item(intTeam).GetDepthChart(i) > 0 Then
                        With PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(i))
                            ' SF candidates are any Position except 1 and 3, ranked by Scoring.
                            If .Position <> 3 And .Position <> 1 And .DepthSF = False And .Redshirt = False And .InjuryID < 55 AndAlso .GetScoring(1) > nBestValue Then
                                nBestValue = .GetScoring(1)
                                nBestPlayer = .PlayerID
                            End If
                        End With
                    End If
                Next
                If nBestPlayer > 0 Then
                    PlayerList.Item(nBestPlayer).DepthSF = True
                End If
            Next
        End If

        'Make sure the bench has a power forward
        nCount = 0
        For x = 6 To 15
            If TeamList.Item(intTeam).GetDepthChart(x) > 0 AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Position = 4 Or PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).DepthPF = True) AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Redshirt = False And PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).InjuryID < 55) Then
                nCount = nCount + 1
            End If
        Next
        If nCount < 1 Then
            For x = 1 To 2 - nCount
                nBestValue = 0
                nBestPlayer = 0
                For i = 6 To 15
                    If TeamList.Item(intTeam).GetDepthChart(i) > 0 Then
                        With PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(i))
                            ' PF candidates have Position above 2 other than 4 and are ranked by
                            ' Scoring.
                            If .Position <> 4 And .Position > 2 And .DepthPF = False And .Redshirt = False And .InjuryID < 55 AndAlso .GetScoring(1) > nBestValue Then
                                nBestValue = .GetScoring(1)
                                nBestPlayer = .PlayerID
                            End If
                        End With
                    End If
                Next
                If nBestPlayer > 0 Then
                    PlayerList.Item(nBestPlayer).DepthPF = True
                End If
            Next
        End If

        'Make sure the bench has a center
        nCount = 0
        For x = 6 To 15
            If TeamList.Item(intTeam).GetDepthChart(x) > 0 AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Position = 5 Or PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).DepthC = True) AndAlso (PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).Redshirt = False And PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(x)).InjuryID < 55) Then
                nCount = nCount + 1
            End If
        Next
        If nCount < 1 Then
            For x = 1 To 2 - nCount
                nBestValue = 0
                nBestPlayer = 0
                For i = 6 To 15
                    If TeamList.Item(intTeam).GetDepthChart(i) > 0 Then
                        With PlayerList.Item(TeamList.Item(intTeam).GetDepthChart(i))
                            ' C candidates are natural PFs or anyone at Height 81+, ranked by
                            ' Scoring. Natural centers already carry DepthC from the flag pass
                            ' above, so they fail the DepthC = False test.
                            If (.Position = 4 Or .Height >= 81) And .DepthC = False And .Redshirt = False And .InjuryID < 55 AndAlso .GetScoring(1) > nBestValue Then
                                nBestValue = .GetScoring(1)
                                nBestPlayer = .PlayerID
                            End If
                        End With
                    End If
                Next
                If nBestPlayer > 0 Then
                    PlayerList.Item(nBestPlayer).DepthC = True
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the team's substitution matrix. Rows 1 to 5 are positions; columns 1 to 20 each name
    ''' who holds that position in that column. Column 21 repeats column 1, and column 22 holds a
    ''' lineup built from the deepest players. Starters claim columns first through SetStarter,
    ''' bench slots then spend a minute budget, and any open cells are filled from the depth chart.
    ''' It reads only TeamList and PlayerList, so it can be rerun after the chart or the flags
    ''' change.
    ''' </summary>
    Public Sub UpdateSubMatrix(ByVal intTeam As Short)
        Dim bMultiplePositioner As Boolean
        Dim bDepthPG As Boolean
        Dim i, x, y As Short
        Dim w, n As Short
        Dim nRosteredPlayers As Short

        With TeamList.Item(intTeam)

            'First, create the substitution matrix
            For y = 1 To 5
                For i = 1 To 22
                    .SetSubMatrix(0, y, i)
                Next i
            Next

            'Set all players in there level of natural depth order
            nRosteredPlayers = 0
            For x = 1 To 15
                If .GetDepthChart(x) > 0 Then
                    If PlayerList.Item(.GetDepthChart(x)).Redshirt = False And PlayerList.Item(.GetDepthChart(x)).InjuryID < 55 Then
                        nRosteredPlayers = nRosteredPlayers + 1
                    End If
                End If
            Next


            'Set the first 5 positions
            If .GetDepthChart(1) > 0 Then 'If we have a PG
                ' Starters go first, so they take their columns before any bench player. An empty
                ' starting slot leaves its whole row open for the fill pass.
                SetStarter(intTeam, .GetDepthChart(1), 1)
            End If
            If .GetDepthChart(2) > 0 Then 'If we have a SG
                SetStarter(intTeam, .GetDepthChart(2), 2)
            End If
            If .GetDepthChart(3) > 0 Then 'If we have a SF
                SetStarter(intTeam, .GetDepthChart(3), 3)
            End If
            If .GetDepthChart(4) > 0 Then 'If we have a PF
                SetStarter(intTeam, .GetDepthChart(4), 4)
            End If
            If .GetDepthChart(5) > 0 Then 'If we have a C
                SetStarter(intTeam, .GetDepthChart(5), 5)
            End If

            ' The bench budget loop covers depth slots 6 up to 12 at most, and fewer when fewer
            ' players are eligible.
            If nRosteredPlayers > 12 Then
                x = 12
            Else
                x = nRosteredPlayers
            End If

            'Starters are set. Just assign the rest of the players to the substitution matrix
            For i = 6 To x
                If .GetDepthChart(i) > 0 Then

                    'Assign a value of extra credits to be used to the player
                    y = GetHoursPlayed(PlayerList.Item(.GetDepthChart(i)).Credits, False)

                    'Set this replacement for at least 1 minute of game time at their NATURAL position
                    'Loop through until we willbe set for at least 1 minute
                    x = 1
                    ' Natural position first: every still-open column in his own row, in column
                    ' order, until the budget runs out.
                    Do While x <= 20
                        If .GetSubMatrix(PlayerList.Item(.GetDepthChart(i)).Position, x) = 0 And y > 0 Then
                            .SetSubMatrix(PlayerList.Item(.GetDepthChart(i)).PlayerID, PlayerList.Item(.GetDepthChart(i)).Position, x)
                            ' y always starts even, so it reaches exactly 0 and the y > 0 test
                            ' stops further placements.
                            y = y - 2
                        End If
                        x = x + 1
                    Loop

                    'Optional: Set the player to play at other positions if able
                    If PlayerList.Item(.GetDepthChart(i)).DepthPG = True Then
                        x = 1
                        Do While x <= 20
                            If .GetSubMatrix(1, x) = 0 And y > 0 Then
                                bMultiplePositioner = True
                                For w = 1 To 5
                                    If .GetSubMatrix(w, x) = PlayerList.Item(.GetDepthChart(i)).PlayerID Then
                                        bMultiplePositioner = False
                                    End If
                                Next w
                                If bMultiplePositioner = True Then 'Player did not play here
                                    .SetSubMatrix(PlayerList.Item(.GetDepthChart(i)).PlayerID, 1, x)
                                    y = y - 2
                                End If
                            End If
                            x = x + 1
                        Loop
                    End If
                    If PlayerList.Item(.GetDepthChart(i)).DepthSG = True Then
                        x = 1
                        Do While x <= 20
                            If .GetSubMatrix(2, x) = 0 And y > 0 Then
                                bMultiplePositioner = True
                                For w = 1 To 5
                                    If .GetSubMatrix(w, x) = PlayerList.Item(.GetDepthChart(i)).PlayerID Then
                                        bMultiplePositioner = False
                                    End If
                                Next w
                                If bMultiplePositioner = True Then 'Player did not play here
                                    .SetSubMatrix(PlayerList.Item(.GetDepthChart(i)).PlayerID, 2, x)
                                    y = y - 2
                                End If
                            End If
                            x = x + 1
                        Loop
                    End If
                    If PlayerList.Item(.GetDepthChart(i)).DepthSF = True Then
                        x = 1
                        Do While x <= 20
                            If .GetSubMatrix(3, x) = 0 And y > 0 Then
                                bMultiplePositioner = True
                                For w = 1 To 5
                                    If .GetSubMatrix(w, x) = PlayerList.Item(.GetDepthChart(i)).PlayerID Then
                                        bMultiplePositioner = False
                                    End If
                                Next w
                                If bMultiplePositioner = True Then 'Player did not play here
                                    .SetSubMatrix(PlayerList.Item(.GetDepthChart(i)).PlayerID, 3, x)
                                    y = y - 2
                                End If
                            End If
                            x = x + 1
                        Loop

                    End If
                    If PlayerList.Item(.GetDepthChart(i)).DepthPF = True Then
                        x = 1
                        Do While x <= 20
                            If .GetSubMatrix(4, x) = 0 And y > 0 Then
                                bMultiplePositioner = True
                                For w = 1 To 5
                                    If .GetSubMatrix(w, x) = PlayerList.Item(.GetDepthChart(i)).PlayerID Then
                                        bMultiplePositioner = False
                                    End If
                                Next w
                                If bMultiplePositioner = True Then 'Player did not play here
                                    .SetSubMatrix(PlayerList.Item(.GetDepthChart(i)).PlayerID, 4, x)
                                    y = y - 2
                                End If
                            End If
                            x = x + 1
                        Loop
                    End If
                    If PlayerList.Item(.GetDepthChart(i)).DepthC = True Then
                        x = 1
                        Do While x <= 20
                            If .GetSubMatrix(5, x) = 0 And y > 0 Then
                                bMultiplePositioner = True
                                For w = 1 To 5
                                    If .GetSubMatrix(w, x) = PlayerList.Item(.GetDepthChart(i)).PlayerID Then
                                        bMultiplePositioner = False
                                    End If
                                Next w
                                If bMultiplePositioner = True Then 'Player did not play here
                                    .SetSubMatrix(PlayerList.Item(.GetDepthChart(i)).PlayerID, 5, x)
                                    y = y - 2
                                End If
                            End If
                            x = x + 1
                        Loop
                    End If
                End If
            Next i


            'Now, search for any open positions and try to add the players as needed
            For y = 1 To 5
                For x = 1 To 20
                    If .GetSubMatrix(y, x) = 0 Then
                        'Found an open spot, so try and fill it with a free agent, rookie, or any non-regular
                        'The correct level of player has been selected
                        For n = 1 To nRosteredPlayers
                            If .GetDepthChart(n) > 0 Then
                                ' bDepthPG is reused here, first as "eligible for row y" and then
                                ' as "already in this column", whatever the row.
                                bDepthPG = False
                                If y = 1 And PlayerList.Item(.GetDepthChart(n)).DepthPG = True Then
                                    bDepthPG = True
                                ElseIf y = 2 And PlayerList.Item(.GetDepthChart(n)).DepthSG = True Then
                                    bDepthPG = True
                                ElseIf y = 3 And PlayerList.Item(.GetDepthChart(n)).DepthSF = True Then
                                    bDepthPG = True
                                ElseIf y = 4 And PlayerList.Item(.GetDepthChart(n)).DepthPF = True Then
                                    bDepthPG = True
                                ElseIf y = 5 And PlayerList.Item(.GetDepthChart(n)).DepthC = True Then
                                    bDepthPG = True
                                End If
                                If bDepthPG = True Then
                                    'Make sure we d not aleady have him in there
                                    bDepthPG = False
                                    For w = 1 To 5
                                        ' Checks every row of column x. Row y itself holds 0 here,
                                        ' so it never matches a real ID.
                                        If .GetSubMatrix(w, x) = .GetDepthChart(n) Then
                                            bDepthPG = True
                                        End If
                                    Next w

                                    If bDepthPG = False Then
                                        ' After this placement n is set to the loop limit, which
                                        ' ends the search for this cell.
                                        .SetSubMatrix(.GetDepthChart(n), y, x)

                                        'Leave the loop
                                        n = nRosteredPlayers
                                    End If
                                End If

                            End If
                        Next n

                    End If
                Next x
            Next y

            'Add all "legal" players to the last column
            For y = 1 To 5
                ' Copies each row's column 1 value into column 21.
                .SetSubMatrix(.GetSubMatrix(y, 1), y, 21)
            Next

            'Go through and add all players except nonregulars to the next level
            For x = nRosteredPlayers To 1 Step -1
                If .GetDepthChart(x) > 0 Then
                    If .GetSubMatrix(PlayerList.Item(.GetDepthChart(x)).Position, 22) = 0 Then
                        'If the player depth at his primary position row is clear, then stick him there
                        .SetSubMatrix(.GetDepthChart(x), PlayerList.Item(.GetDepthChart(x)).Position, 22)
                    Else
                        'Otherwise, second value checking
                        For y = 1 To 5
                            ' Setting y to 5 ends the row search once he is placed, so each player
                            ' fills at most one cell of column 22.
                            If y = 1 And PlayerList.Item(.GetDepthChart(x)).DepthPG = True Then
                                If .GetSubMatrix(y, 22) = 0 Then 'Found an open spot
                                    .SetSubMatrix(.GetDepthChart(x), y, 22)
                                    y = 5
                                End If
                            ElseIf y = 2 And PlayerList.Item(.GetDepthChart(x)).DepthSG = True Then
                                If .GetSubMatrix(y, 22) = 0 Then 'Found an open spot
                                    .SetSubMatrix(.GetDepthChart(x), y, 22)
                                    y = 5
                                End If
                            ElseIf y = 3 And PlayerList.Item(.GetDepthChart(x)).DepthSF = True Then
                                If .GetSubMatrix(y, 22) = 0 Then 'Found an open spot
                                    .SetSubMatrix(.GetDepthChart(x), y, 22)
                                    y = 5
                                End If
                            ElseIf y = 4 And PlayerList.Item(.GetDepthChart(x)).DepthPF = True Then
                                If .GetSubMatrix(y, 22) = 0 Then 'Found an open spot
                                    .SetSubMatrix(.GetDepthChart(x), y, 22)
                                    y = 5
                                End If
                            ElseIf y = 5 And PlayerList.Item(.GetDepthChart(x)).DepthC = True Then
                                If .GetSubMatrix(y, 22) = 0 Then 'Found an open spot
                                    .SetSubMatrix(.GetDepthChart(x), y, 22)
                                    y = 5
                                End If
                            End If
                        Next y
                    End If
                End If
            Next

            'Add the next legal player to the team
            For y = 1 To 5
                ' A row still empty in column 22 takes the deepest player not yet anywhere in
                ' column 22, regardless of position flags. Setting x to 1 ends the search.
                If .GetSubMatrix(y, 22) = 0 Then
                    For x = nRosteredPlayers To 1 Step -1
                        If .GetDepthChart(x) > 0 Then
                            bDepthPG = True
                            For w = 1 To 5
                                If .GetSubMatrix(w, 22) = .GetDepthChart(x) Then
                                    bDepthPG = False
                                End If
                            Next w

                            If bDepthPG = True Then
                                .SetSubMatrix(.GetDepthChart(x), y, 22)
                                x = 1 'leave the loop
                            End If
                        End If
                    Next x
                End If
            Next y

        End With

    End Sub
    ''' <summary>
    ''' Places one starter in his row for a set of columns chosen from GetHoursPlayed with True,
    ''' which maps stored credits to 20 through 40 at 2 units per column. Columns left out stay open
    ''' for the bench and fill passes, and a filled cell is never overwritten.
    ''' </summary>
    Private Sub SetStarter(ByVal intTeam As Short, ByVal nPlayerID As Short, ByVal nPosition As Short)
        Dim x As Short
        Dim nPerfectPosition As Short

        With TeamList.Item(intTeam)


            'Set the option as a perfect position at his natural plateau
            nPerfectPosition = GetHoursPlayed(PlayerList.Item(nPlayerID).Credits, True)
            ' 40 gives every open column from 1 to 20.
            If nPerfectPosition = 40 Then
                For x = 1 To 20
                    If .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 38 Then
                ' Rnd() returns a value in [0, 1), so Int(Rnd() * 3) + 1 picks 1, 2 or 3 evenly.
                ' Each case leaves out a different column, so 38 fills 19 columns with the gap
                ' varying between calls.
                Select Case Int(Rnd() * 3) + 1
                    Case 1
                        For x = 1 To 20
                            If x <> 16 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                    Case 2
                        For x = 1 To 20
                            If x <> 17 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                    Case 3
                        For x = 1 To 20
                            If x <> 18 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                End Select
            ElseIf nPerfectPosition = 36 Then
                ' 36 fills 18 columns, leaving one of three random column pairs open.
                Select Case Int(Rnd() * 3) + 1
                    Case 1
                        For x = 1 To 20
                            If x <> 7 And x <> 16 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                    Case 2
                        For x = 1 To 20
                            If x <> 6 And x <> 15 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                    Case 3
                        For x = 1 To 20
                            If x <> 8 And x <> 17 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                End Select
            ElseIf nPerfectPosition = 34 Then
                ' 34 fills 17 columns. Column 5 is left open in every case, plus a random pair of
                ' other columns.
                Select Case Int(Rnd() * 3) + 1
                    Case 1
                        For x = 1 To 20
                            If x <> 5 And x <> 6 And x <> 16 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                    Case 2
                        For x = 1 To 20
                            If x <> 5 And x <> 15 And x <> 16 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x
                    Case 3
                        For x = 1 To 20
                            If x <> 5 And x <> 10 And x <> 15 And .GetSubMatrix(nPosition, x) = 0 Then
                                .SetSubMatrix(nPlayerID, nPosition, x)
                            End If
                        Next x

                End Select
            ElseIf nPerfectPosition = 32 Then
                ' Each fixed branch leaves out 20 minus value/2 columns: 32 leaves 4, 30 leaves 5,
                ' 28 leaves 6 and 26 leaves 7.
                For x = 1 To 20
                    If x <> 5 And x <> 10 And x <> 16 And x <> 17 And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 30 Then
                For x = 1 To 20
                    If x <> 4 And x <> 5 And x <> 10 And x <> 14 And x <> 18 And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 28 Then
                For x = 1 To 20
                    If x <> 6 And x <> 7 And x <> 8 And x <> 16 And x <> 17 And x <> 18 And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 26 Then
                For x = 1 To 20
                    If x <> 5 And x <> 6 And x <> 9 And x <> 10 And x <> 14 And x <> 17 And x <> 18 And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 24 Then ' 12 big 3
                ' 24 leaves out 8 columns, so the starter fills 12.
                For x = 1 To 20
                    If x <> 3 And x <> 4 And x <> 5 And x <> 9 And x <> 13 And x <> 14 And x <> 15 And x <> 16 And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 20 Then ' 10 big 5
                ' 20 leaves out 10 columns, so the starter fills 10.
                For x = 1 To 20
                    If x <> 4 And x <> 5 And x <> 6 And x <> 9 And x <> 10 And x <> 13 And x <> 14 And x <> 15 And x <> 18 And x <> 19 And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 16 Then
                ' From 16 down, the lists name the columns to fill instead of those to skip. 16
                ' fills 8, 12 fills 6, 8 fills 4 and 4 fills 2, split evenly between columns 1 to
                ' 10 and 11 to 20.
                For x = 1 To 20
                    If (x = 1 Or x = 2 Or x = 7 Or x = 8 Or x = 11 Or x = 12 Or x = 17 Or x = 18) And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 12 Then
                For x = 1 To 20
                    If (x = 1 Or x = 2 Or x = 3 Or x = 11 Or x = 12 Or x = 13) And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 8 Then
                For x = 1 To 20
                    If (x = 1 Or x = 2 Or x = 11 Or x = 12) And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            ElseIf nPerfectPosition = 4 Then ' 4 spots
                For x = 1 To 20
                    If (x = 1 Or x = 11) And .GetSubMatrix(nPosition, x) = 0 Then
                        .SetSubMatrix(nPlayerID, nPosition, x)
                    End If
                Next x
            End If
        End With


    End Sub
    ''' <summary>
    ''' Maps a credit value to an even number of units, charged at 2 per sub-matrix column. With
    ''' bFrom40 True, used for starters, the scale runs from 20 to 40 in uneven bands. With False,
    ''' used for bench players, it rises by 4 per 100 credits up to 24 at 600, then by 2 per 100 up
    ''' to 30 above 800. Negative credits fall in the lowest band, and the final branch of each
    ''' chain catches every remaining value, so a result is always assigned.
    ''' </summary>
    Private Function GetHoursPlayed(ByVal i As Integer, ByVal bFrom40 As Boolean) As Short
        If bFrom40 = True Then
            ' Example: 1000 falls in the 951 to 1250 band and returns 34. Values of 2140 or more
            ' return 40.
            If i <= 100 Then
                GetHoursPlayed = 20
            ElseIf i <= 160 Then
                GetHoursPlayed = 24
            ElseIf i <= 280 Then
                GetHoursPlayed = 26
            ElseIf i <= 400 Then
                GetHoursPlayed = 28
            ElseIf i <= 630 Then
                GetHoursPlayed = 30
            ElseIf i <= 950 Then
                GetHoursPlayed = 32
            ElseIf i <= 1250 Then
                GetHoursPlayed = 34
            ElseIf i <= 1600 Then
                GetHoursPlayed = 36
            ElseIf i < 2140 Then
                GetHoursPlayed = 38
            ElseIf i >= 2140 Then
                GetHoursPlayed = 40
            End If
        Else
            ' Example: 250 returns 12, and 900 returns 30.
            If i <= 100 Then
                GetHoursPlayed = 4
            ElseIf i <= 200 Then
                GetHoursPlayed = 8
            ElseIf i <= 300 Then
                GetHoursPlayed = 12
            ElseIf i <= 400 Then
                GetHoursPlayed = 16
            ElseIf i <= 500 Then
                GetHoursPlayed = 20
            ElseIf i <= 600 Then
                GetHoursPlayed = 24
            ElseIf i <= 700 Then
                GetHoursPlayed = 26
            ElseIf i <= 800 Then
                GetHoursPlayed = 28
            ElseIf i > 800 Then
                GetHoursPlayed = 30
            End If
        End If
    End Function
End Class
