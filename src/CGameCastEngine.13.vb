Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports EVBEMEX.modGlobal
Partial Public Class CGameCastEngine
    Private CorrectDefenderRating As Short 'keeps track of who is guarding the ball handler
    'Used to reference the correct defender's rating
    Private BlockedShotBy As Short 'keeps track of who blocks a shot
    ''' <summary>
    ''' The first index is the team (0 home, 1 away). The second is the player slot: 1-5 on court,
    ''' 1-12 on the roster.
    ''' </summary>
    Private OnCourtRatings(,) As TPlayerRatings
    Private OnCourtStats(,) As TPlayerStats
    Private RosterRatings(,) As TPlayerRatings
    Private GameSituations As TGameSituations
    Private Sub SetupFastBreakShot()
        'This procedure does the set up for a fast break shot.
        'It sets the position for the ball, ball handler and the defense strictly for a shot.
        'It also changes the player's location for both the offense and defense players.

        Dim OffensePlayer(5) As Short
        Dim DefensePlayer(5) As Short
        Dim PlayerArray(5) As Boolean
        Dim i As Short
        Dim j As Short
        Dim u As Short

        'Fastbreaks should not have assists
        GameSituations.PotentialAssistBy = 0

        'This Step chooses the correct defender for the correct ball handler
        If PlayState.DefenseSet <= 5 Then 'Man Defense
            CorrectDefenderRating = 0
            ' Takes the first nonzero OffenseLocation value as the defender slot. With all 16
            ' spots empty it stays 0 and falls to 1 below.
            For i = 1 To 16
                If GameSituations.OffenseLocation(i) > 0 Then
                    'If the ball handler is wide open and passes to a non-interior or close player
                    If CorrectDefenderRating = 0 Then
                        CorrectDefenderRating = GameSituations.OffenseLocation(i)
                    End If

                End If
            Next i
        ElseIf PlayState.DefenseSet = 6 Then
            ' Set 6 takes the on-ball defender from DefendedBy; with several matches the last one
            ' wins. The other spots are filled as in man defense below, where the test is <= 6.
            For i = 1 To 5
                If OnCourtRatings(GameSituations.Defenders, i).DefendedBy = GameSituations.PlayerWithBall Then
                    CorrectDefenderRating = i
                End If
            Next i
        ElseIf PlayState.DefenseSet <= 9 Then 'Triangle and Two combo
            CorrectDefenderRating = 3 'Defends with center
        ElseIf PlayState.DefenseSet = 10 Then '2-man
            CorrectDefenderRating = 1 'Defends with point guard
        End If

        ' Also covers any DefenseSet above 10, which none of the branches handle.
        If CorrectDefenderRating = 0 Then
            CorrectDefenderRating = 1 'defend with the point guard
        End If

        'Set all players as not in the array
        For i = 1 To 4
            OffensePlayer(i) = 0
            DefensePlayer(i) = 0
        Next i

        'This Step "marks" the players already set to be in location 16 or in interior
        For i = 1 To 5
            PlayerArray(i) = False
        Next i

        'This Step randomly chooses the offensive players and defense players to get out on the break
        If PlayState.DefenseSet <= 6 Then 'Man Defense
            For u = 0 To 1
                ' j restarts at 0 on each pass because each pass writes its own array from index
                ' 1.
                j = 0
                For i = 1 To 15
                    ' Defenders does not change inside the loop, so each pass of u fills exactly
                    ' one array. The pass where u equals Defenders fills DefensePlayer from
                    ' OffenseLocation; the other pass fills OffensePlayer from DefenseLocation.
                    If GameSituations.Defenders = u Then
                        If GameSituations.OffenseLocation(i) > 0 And GameSituations.OffenseLocation(i) <> CorrectDefenderRating Then
                            j = j + 1
                            DefensePlayer(j) = GameSituations.OffenseLocation(i) 'Set the player in the array
                        End If
                    ElseIf GameSituations.DefenseLocation(i) > 0 And GameSituations.DefenseLocation(i) <> GameSituations.PlayerWithBall Then
                        'This makes sure the defender not already placed in an array
                        If PlayerArray(GameSituations.DefenseLocation(i)) = False Then
                            PlayerArray(GameSituations.DefenseLocation(i)) = True
                            j = j + 1
                            OffensePlayer(j) = GameSituations.DefenseLocation(i) 'Set the player in the array
                        End If
                    End If
                Next i
            Next u
        ElseIf PlayState.DefenseSet = 7 Then
            'PG
            If GameSituations.PlayerWithBall = 1 Then
                OffensePlayer(1) = 4
                OffensePlayer(2) = 2
                OffensePlayer(3) = 3
                OffensePlayer(4) = 5
                'CG
            ElseIf GameSituations.PlayerWithBall = 2 Then
                OffensePlayer(1) = 4
                OffensePlayer(2) = 1
                OffensePlayer(3) = 3
                OffensePlayer(4) = 5
                'PF
            ElseIf GameSituations.PlayerWithBall = 3 Then
                OffensePlayer(1) = 4
                OffensePlayer(2) = 2
                OffensePlayer(3) = 1
                OffensePlayer(4) = 5
            End If
            ' A ball handler not matched above leaves the OffensePlayer entries at 0, so those
            ' four spots stay empty. The four defenders listed leave out slot 3, which is on the
            ' ball, so each defender appears once. Sets 8, 9 and 10 below follow the same rule.
            DefensePlayer(1) = 2
            DefensePlayer(2) = 1
            DefensePlayer(3) = 4
            DefensePlayer(4) = 5
        ElseIf PlayState.DefenseSet <= 9 Then 'Triangle Versions
            'PG
            If GameSituations.PlayerWithBall = 2 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 3
                OffensePlayer(3) = 4
                OffensePlayer(4) = 5
                'CG
            ElseIf GameSituations.PlayerWithBall = 3 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 5
                OffensePlayer(3) = 2
                OffensePlayer(4) = 4
                'SF
            ElseIf GameSituations.PlayerWithBall = 4 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 3
                OffensePlayer(3) = 2
                OffensePlayer(4) = 5
                'C
            ElseIf GameSituations.PlayerWithBall = 5 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 3
                OffensePlayer(3) = 2
                OffensePlayer(4) = 4
            End If
            DefensePlayer(1) = 2
            DefensePlayer(2) = 1
            DefensePlayer(3) = 4
            DefensePlayer(4) = 5
        ElseIf PlayState.DefenseSet = 10 Then '2-man
            If GameSituations.PlayerWithBall = 1 Then
                'PG
                OffensePlayer(1) = 2
                OffensePlayer(2) = 3
                OffensePlayer(3) = 4
                OffensePlayer(4) = 5
            ElseIf GameSituations.PlayerWithBall = 2 Then
                'CG
                OffensePlayer(1) = 1
                OffensePlayer(2) = 4
                OffensePlayer(3) = 3
                OffensePlayer(4) = 5
            End If
            DefensePlayer(1) = 2
            DefensePlayer(2) = 4
            DefensePlayer(3) = 3
            DefensePlayer(4) = 5
        End If

        'clear locations carried over from offensive set
        For u = 1 To 16
            GameSituations.OffenseLocation(u) = 0
            GameSituations.DefenseLocation(u) = 0
            GameSituations.DefenseLocation2(u) = 0
        Next

        'This step sets the players locations
        GameSituations.BallPosition = 16
        GameSituations.OffenseLocation(16) = GameSituations.PlayerWithBall
        GameSituations.DefenseLocation(16) = CorrectDefenderRating
        GameSituations.OffenseLocation(15) = OffensePlayer(1)
        GameSituations.OffenseLocation(6) = OffensePlayer(2)
        GameSituations.OffenseLocation(11) = OffensePlayer(3)
        GameSituations.OffenseLocation(1) = OffensePlayer(4)
        GameSituations.DefenseLocation(15) = DefensePlayer(1)
        GameSituations.DefenseLocation(6) = DefensePlayer(2)
        GameSituations.DefenseLocation(11) = DefensePlayer(3)
        GameSituations.DefenseLocation(1) = DefensePlayer(4)

        PlayState.PlayFlag = "FastBreakShot"

    End Sub
    ''' <summary>
    ''' Settles a fast-break shot. The order of checks is: offensive foul, then defensive foul with
    ''' a possible and-one, then block, then make or miss. It updates stats, score and plus/minus,
    ''' then sets the next play flag.
    ''' </summary>
    Private Sub SetupGetFastBreakShot()
        'This procedure does the set up for a players getting the ball in a fast break situation
        'This is where the players must get into the correct position for shooting based on
        'on how deep the defense gets back on the play.

        Dim MakeOrMissShot As Short 'Controls if the shot is made or missed if there is a foul.
        Dim CheckForFoul As Short 'Holds whether there is a foul on the play or not
        Dim BlockPercentage As Short
        Dim BlockChance As Short
        Dim AddToPointer As Short
        Dim LengthOfTime As Short
        Dim ExistsOnCourt As Boolean
        Dim PlayerResult As String
        Dim i As Short
        Dim j As Short

        'add game time for fb
        LengthOfTime = GetTimeOffClock(4, 7)
        TakeTimeOff(LengthOfTime)

        'Determine if offensive foul
        CheckForFoul = Int(Rnd() * 10) + 1
        ' CheckForFoul is 1 to 10, so rolls 5-10 give a 60% chance to test for an offensive foul.
        ' When the defender is any slot other than 1, the test always runs.
        If CheckForFoul >= 5 Or CorrectDefenderRating > 1 Then
            GameSituations.FoulOnPlay = CheckForOffFoul()
        Else
            GameSituations.FoulOnPlay = False
        End If

        AddToPointer = 0
        If GameSituations.FoulOnPlay = True Then
            'Change the possession
            SetupInteriorPass()
            SetupChangePossession()
            CheckForSubs()
            PlayState.PlayFlag = "ContinuePossession"
        Else
            MakeOrMissShot = Int(100 * Rnd()) + 1

            ' Rating_DrawFoul works as a percentage: a rating of 12 draws the defensive foul on 12
            ' of 100 rolls. A defender whose RosterStats already shows five fouls is never called
            ' for this one.
            If MakeOrMissShot <= OnCourtRatings(GameSituations.Possession, GameSituations.PlayerWithBall).Rating_DrawFoul And RosterStats(GameSituations.Defenders, CorrectDefenderRating).Fouls < 5 Then
                'Foul of defender
                GameSituations.FoulOnPlay = True 'Flags fouling on the play 
                SetupDefenseFoul()
                GameSituations.IsDeadball = True
                GameSituations.IsInbounds = False
                GameSituations.IsTimeout = False
                'foul must transition
                GameSituations.IsNewPossession = True
                PlayState.NewPlayStarted = True
                'allow player fouled to shoot

                OnCourtStats(GameSituations.Defenders, CorrectDefenderRating).Fouls += 1

                If GameSituations.Defenders = 0 Then
                    GameSituations.TeamFoulsHome = GameSituations.TeamFoulsHome + 1
                    ' Team fouls stop counting at 10. From the seventh foul on, the other team is
                    ' in the bonus. Index 0 is the home team, as the score updates show, so a home
                    ' foul sets BonusAway.
                    If GameSituations.TeamFoulsHome > 10 Then
                        GameSituations.TeamFoulsHome = 10
                    End If
                    If GameSituations.TeamFoulsHome >= 7 Then
                        GameSituations.BonusAway = True
                        ShootingPlayer = GameSituations.PlayerWithBall
                        ShootingTeam = GameSituations.Possession
                    End If
                Else
                    GameSituations.TeamFoulsAway = GameSituations.TeamFoulsAway + 1
                    If GameSituations.TeamFoulsAway > 10 Then
                        GameSituations.TeamFoulsAway = 10
                    End If
                    If GameSituations.TeamFoulsAway >= 7 Then
                        GameSituations.BonusHome = True
                        ShootingPlayer = GameSituations.PlayerWithBall
                        ShootingTeam = GameSituations.Possession
                    End If
                End If

                'Determine if player makes shot on foul
                MakeOrMissShot = Int(100 * Rnd()) + 1
                ' The shot falls on 25 of 100 rolls. A make here leads to one free throw below and
                ' a miss to two.
                If MakeOrMissShot <= 25 Then 'If shot is made and foul made
                    GameSituations.BasketScored = True
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGM = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGM + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIM = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIM + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Points = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Points + 2
                    If GameSituations.Possession = 0 Then
                        GameSituations.ScoreHome = GameSituations.ScoreHome + 2
                    Else
                        GameSituations.ScoreAway = GameSituations.ScoreAway + 2
                    End If
                    Teams(GameSituations.Possession).FastBreakPoints = Teams(GameSituations.Possession).FastBreakPoints + 2

                    SetupGetFoul(2)
                    PlayerResult = "FBMake"
                    ' AddToPointer is the point swing for the on/off-floor tallies. It stays 0 on
                    ' misses and blocks, so that block below runs only for made baskets.
                    AddToPointer = 2
                    frmGameCast.labPopUp1.Text = OnCourtRatings(GameSituations.Possession, GameSituations.PlayerWithBall).PlayerName & " (" & Teams(GameSituations.Possession).TeamAbbrev & ") - " & _
                        CStr(OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Points) & " PTS - " & _
                        CStr(OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGM) & "/" & _
                        CStr(OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA) & " FG"
                    'Add the team logo
                    'Make sure to load the picture
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameSituations.Possession).LogoPath)
                    frmGameCast.PopupTimer.Enabled = True

                Else 'Player misses shot on foul
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA + 1
                    GameSituations.BasketScored = False
                    ' Unlike an unfouled miss, a fouled miss is not a live ball: IsInbounds stays
                    ' False and play goes to free throws.
                    GameSituations.IsInbounds = False
                    PlayerResult = "FBMiss"
                End If

            Else 'no foul
                GameSituations.FoulOnPlay = False
                'Determine to see if shot is blocked
                MakeOrMissShot = Int(100 * Rnd()) + 1
                'changed layup block strategy
                BlockPercentage = Int((OnCourtRatings(GameSituations.Defenders, CorrectDefenderRating).Rating_Block - 30) * 0.3) 'make 30 rating base
                BlockChance = Int(Rnd() * 100) + 1
                If BlockChance <= BlockPercentage Then
                    'block
                    MakeOrMissShot = 500
                End If

                If MakeOrMissShot <= 95 Then 'basket is scored, open layup successful
                    GameSituations.BasketScored = True
                    GameSituations.IsInbounds = False
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGM = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGM + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIM = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIM + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Points = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Points + 2
                    If GameSituations.Possession = 0 Then
                        GameSituations.ScoreHome = GameSituations.ScoreHome + 2
                    Else
                        GameSituations.ScoreAway = GameSituations.ScoreAway + 2
                    End If
                    Teams(GameSituations.Possession).FastBreakPoints = Teams(GameSituations.Possession).FastBreakPoints + 2

                    SetupGetFoul(2)
                    PlayerResult = "FBMake"
                    AddToPointer = 2
                    frmGameCast.labPopUp1.Text = OnCourtRatings(GameSituations.Possession, GameSituations.PlayerWithBall).PlayerName & " (" & Teams(GameSituations.Possession).TeamAbbrev & ") - " & _
                        CStr(OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Points) & " PTS - " & _
                        CStr(OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGM) & "/" & _
                        CStr(OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA) & " FG"
                    'Add the team logo
                    'Make sure to load the picture
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameSituations.Possession).LogoPath)

                    frmGameCast.PopupTimer.Enabled = True

                ElseIf MakeOrMissShot <= 100 Then
                    'Missed shot
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA + 1
                    GameSituations.BasketScored = False 'no basket
                    GameSituations.IsInbounds = True
                    PlayerResult = "FBMiss"

                Else 'blocked shot
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGA + 1
                    OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).FGIA + 1
                    OnCourtStats(GameSituations.Defenders, CorrectDefenderRating).Blocks = OnCourtStats(GameSituations.Defenders, CorrectDefenderRating).Blocks + 1 'add block
                    GameSituations.BasketScored = False
                    GameSituations.IsInbounds = True
                    BlockedShotBy = CorrectDefenderRating
                    PlayerResult = "Blocked"
                    frmGameCast.labPopUp1.Text = OnCourtRatings(GameSituations.Defenders, CorrectDefenderRating).PlayerName & " (" & Teams(GameSituations.Defenders).TeamAbbrev & ") - " & _
                        CStr(OnCourtStats(GameSituations.Defenders, CorrectDefenderRating).Blocks) & " BLKS"
                    'Add the team logo
                    'Make sure to load the picture
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameSituations.Defenders).LogoPath)
                    frmGameCast.PopupTimer.Enabled = True

                End If
            End If
            'Take care of rebounding situation and potential assist
            If GameSituations.PotentialAssistBy > 0 Then
                If GameSituations.BasketScored = True Then
                    OnCourtStats(GameSituations.Possession, GameSituations.PotentialAssistBy).Assists = OnCourtStats(GameSituations.Possession, GameSituations.PotentialAssistBy).Assists + 1
                End If

                If PlayerResult = "FBMiss" Then
                    PlayerResult = "FBMisswPass"
                ElseIf PlayerResult = "FBMake" Then
                    PlayerResult = "FBMakewPass"
                End If
            End If
            SetupGetStats(PlayerResult)
            'This part of the procedure moves players on or off the floor

            If AddToPointer > 0 Then
                ' With a two-point make, each of the scoring five gains 2 in OnFloor and each of
                ' the defending five loses 2. Bench players get the same change in OffFloor.
                For j = 1 To 5
                    OnCourtStats(GameSituations.Possession, j).OnFloor = OnCourtStats(GameSituations.Possession, j).OnFloor + AddToPointer
                    OnCourtStats(GameSituations.Defenders, j).OnFloor = OnCourtStats(GameSituations.Defenders, j).OnFloor - AddToPointer
                Next j
                'put players on floor
                For j = 1 To 12
                    ExistsOnCourt = False
                    For i = 1 To 5
                        If RosterRatings(GameSituations.Possession, j).PlayerID = OnCourtRatings(GameSituations.Possession, i).PlayerID Then
                            ExistsOnCourt = True
                        End If
                    Next i
                    If ExistsOnCourt = False Then
                        RosterStats(GameSituations.Possession, j).OffFloor = RosterStats(GameSituations.Possession, j).OffFloor + AddToPointer
                    End If
                    ExistsOnCourt = False
                    For i = 1 To 5
                        If RosterRatings(GameSituations.Defenders, j).PlayerID = OnCourtRatings(GameSituations.Defenders, i).PlayerID Then
                            ExistsOnCourt = True
                        End If
                    Next i
                    If ExistsOnCourt = False Then
                        RosterStats(GameSituations.Defenders, j).OffFloor = RosterStats(GameSituations.Defenders, j).OffFloor - AddToPointer
                    End If
                Next j
            End If

            'Do a rebounding check
            If GameSituations.BasketScored = False And GameSituations.FoulOnPlay = False Then
                PlayState.PlayFlag = "ReboundBall"
                'Determines if there is a Foul procedure
            ElseIf GameSituations.FoulOnPlay = True Then
                ' These are set for every defensive foul, not only in the bonus.
                ShootingPlayer = GameSituations.PlayerWithBall
                ShootingTeam = GameSituations.Possession
                CheckForSubs()
                If GameSituations.BasketScored = True Then
                    PlayState.IsShootingFoul = True
                    PlayState.FoulShotsLeft = 1
                    PlayState.PlayFlag = "ShootFreeThrow"
                Else
                    PlayState.IsShootingFoul = True
                    PlayState.FoulShotsLeft = 2
                    PlayState.PlayFlag = "ShootFreeThrow"
                End If
            Else
                PlayState.PlayResult = "2 Points"
                SetupChangePossession()
                PlayState.PlayFlag = "ContinuePossession"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records a turnover and flags a new possession. With FoulOnPlay False it charges the passer
    ''' when PlayerDecision is "Pass", otherwise the ball handler, and shows a popup. With
    ''' FoulOnPlay True it records a charge with no popup. The defender credited is the slot held in
    ''' BlockedShotBy.
    ''' </summary>
    Private Sub SetupInteriorPass()
        'This procedure does set up for a possible turnover when a guard brings the ball to the inside.

        If GameSituations.FoulOnPlay = False Then
            If PlayState.PlayerDecision = "Pass" Then 'If there is a pass
                OnCourtStats(GameSituations.Possession, GameSituations.PotentialAssistBy).Turnovers = OnCourtStats(GameSituations.Possession, GameSituations.PotentialAssistBy).Turnovers + 1
                OnCourtStats(GameSituations.Defenders, BlockedShotBy).TOForced = OnCourtStats(GameSituations.Defenders, BlockedShotBy).TOForced + 1
                OnCourtStats(GameSituations.Defenders, BlockedShotBy).Touches = OnCourtStats(GameSituations.Defenders, BlockedShotBy).Touches + 1
                frmGameCast.labPopUp1.Text = OnCourtRatings(GameSituations.Possession, GameSituations.PotentialAssistBy).PlayerName & " (" & Teams(GameSituations.Possession).TeamAbbrev & ") - " & _
                    CStr(OnCourtStats(GameSituations.Possession, GameSituations.PotentialAssistBy).Turnovers) & " TOs"
                'Add the team logo
                'Make sure to load the picture
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameSituations.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            Else 'Turnover due to a ball handler activity 
                OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Turnovers = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Turnovers + 1
                OnCourtStats(GameSituations.Defenders, BlockedShotBy).TOForced = OnCourtStats(GameSituations.Defenders, BlockedShotBy).TOForced + 1
                OnCourtStats(GameSituations.Defenders, BlockedShotBy).Touches = OnCourtStats(GameSituations.Defenders, BlockedShotBy).Touches + 1
                frmGameCast.labPopUp1.Text = OnCourtRatings(GameSituations.Possession, GameSituations.PlayerWithBall).PlayerName & " (" & Teams(GameSituations.Possession).TeamAbbrev & ") - " & _
                    CStr(OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Turnovers) & " TOs"
                'Add the team logo
                'Make sure to load the picture
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameSituations.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            End If

            'Setup a change possession procedure
            GameSituations.IsNewPossession = True

        Else 'There is a charge on the player that made the shot.
            OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Turnovers = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Turnovers + 1
            OnCourtStats(GameSituations.Defenders, BlockedShotBy).TOForced = OnCourtStats(GameSituations.Defenders, BlockedShotBy).TOForced + 1
            OnCourtStats(GameSituations.Defenders, BlockedShotBy).Charges = OnCourtStats(GameSituations.Defenders, BlockedShotBy).Charges + 1
            GameSituations.IsNewPossession = True
        End If

    End Sub

    ''' <summary>
    ''' Picks the on-ball defender, may pass to a teammate (recording the passer for an assist),
    ''' then lays out all ten players for the fast-break shot.
    ''' </summary>
    Private Sub SetupInteriorFastBreakPass()
        'This procedure does the interior locations of players when a guard brings the ball to the inside.

        Dim ExistsOnCourt As Boolean
        Dim PassChance As Short
        Dim PassPlayer As Short
        Dim ReboundNotPlaced(5) As Boolean
        Dim OffensePlayer(4) As Short
        Dim DefensePlayer(4) As Short
        Dim i As Short
        Dim x As Short
        Dim PlayerCount As Short

        'Fastbreaks can have assists
        GameSituations.PotentialAssistBy = 0

        'This first step chooses the player who defends the ball if the ball gets passed
        CorrectDefenderRating = 0
        If PlayState.DefenseSet <= 6 Then 'Man Defense
            ' Takes the first nonzero OffenseLocation value, falling back to slot 1 when every
            ' spot is empty.
            For i = 1 To 16
                If GameSituations.OffenseLocation(i) > 0 Then
                    'If the ball handler is wide open and passes to a non-interior or close player
                    If CorrectDefenderRating = 0 Then
                        CorrectDefenderRating = GameSituations.OffenseLocation(i)
                    End If
                End If
            Next i
            If CorrectDefenderRating = 0 Then
                CorrectDefenderRating = 1
            End If
        ElseIf PlayState.DefenseSet = 7 Or PlayState.DefenseSet = 9 Or PlayState.DefenseSet = 10 Then
            CorrectDefenderRating = 5
        ElseIf PlayState.DefenseSet = 8 Then 'triangle-2 q
            If GameSituations.PlayerWithBall = 1 Then
                CorrectDefenderRating = 4
            Else
                CorrectDefenderRating = 5
            End If
        End If
        GameSituations.BallPosition = 16
        PlayState.PlayFlag = "FastBreakShot"
        ' PassChance 1-100 under 85 gives an 84% chance of a pass. The 2-man set (10) always
        ' passes.
        PassChance = Int(100 * Rnd()) + 1
        If PlayState.DefenseSet = 10 Then
            PassChance = 1
        End If
        If PassChance < 85 Then 'Pass the ball
            ExistsOnCourt = False
            If PlayState.DefenseSet <= 6 Then 'Man Defense
                ' Each teammate of the ball handler has an equal chance. At least four of the five
                ' draws are accepted, so the loop ends quickly.
                Do Until ExistsOnCourt = True
                    PassPlayer = Int(5 * Rnd()) + 1
                    If PassPlayer <> GameSituations.PlayerWithBall Then
                        ExistsOnCourt = True
                    End If
                Loop
            ElseIf PlayState.DefenseSet <= 9 Then 'Triangle Versions and 1-2-2
                'F or C
                PassPlayer = Int(2 * Rnd()) + 4
            ElseIf PlayState.DefenseSet = 10 Then 'Guard lane
                ' Maps the 50/50 draw to slot 3 or slot 5.
                PassPlayer = Int(2 * Rnd()) + 1
                If PassPlayer = 1 Then
                    PassPlayer = 3
                Else
                    PassPlayer = 5
                End If
            End If
            ' This must come before PlayerWithBall is overwritten, because it keeps the passer for
            ' assist credit and for the turnover in SetupInteriorPass.
            GameSituations.PotentialAssistBy = GameSituations.PlayerWithBall
            GameSituations.PlayerWithBall = PassPlayer
            OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Touches = OnCourtStats(GameSituations.Possession, GameSituations.PlayerWithBall).Touches + 1
        End If

        For i = 1 To 4
            OffensePlayer(i) = 0
            DefensePlayer(i) = 0
        Next i

        If PlayState.DefenseSet <= 6 Then
            For x = 0 To 1
                For i = 1 To 5
                    ReboundNotPlaced(i) = False
                Next i

                'This Step chooses the players for the rebounding situation
                PlayerCount = 0
                For i = 1 To 15
                    ' As in SetupFastBreakShot, each pass of x fills only one array. The x equal
                    ' to Defenders fills DefensePlayer from OffenseLocation; the other x fills
                    ' OffensePlayer from DefenseLocation.
                    If GameSituations.Defenders = x Then
                        If GameSituations.OffenseLocation(i) > 0 And GameSituations.OffenseLocation(i) <> CorrectDefenderRating Then
                            'This makes sure that there is only one offensive player chosen for outlet 1
                            If ReboundNotPlaced(GameSituations.OffenseLocation(i)) = False Then
                                ReboundNotPlaced(GameSituations.OffenseLocation(i)) = True
                                PlayerCount = PlayerCount + 1
                                DefensePlayer(PlayerCount) = GameSituations.OffenseLocation(i) 'Set the player in the array
                            End If
                        End If
                    ElseIf GameSituations.DefenseLocation(i) > 0 And GameSituations.DefenseLocation(i) <> GameSituations.PlayerWithBall Then
                        'This makes sure the defender not already placed in an array
                        If ReboundNotPlaced(GameSituations.DefenseLocation(i)) = False Then
                            ReboundNotPlaced(GameSituations.DefenseLocation(i)) = True
                            PlayerCount = PlayerCount + 1
                            OffensePlayer(PlayerCount) = GameSituations.DefenseLocation(i) 'Set the player in the array
                        End If
                    End If
                Next i
            Next x
        ElseIf PlayState.DefenseSet = 7 Then
            'PG
            If GameSituations.PlayerWithBall = 1 Then
                OffensePlayer(1) = 5 'CG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 2 'SG
                OffensePlayer(4) = 3 'SF
                'CG
            ElseIf GameSituations.PlayerWithBall = 2 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 1 'SG
                OffensePlayer(4) = 3 'SF
                'PF
            ElseIf GameSituations.PlayerWithBall = 4 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 1 'SG
                OffensePlayer(3) = 2 'CG
                OffensePlayer(4) = 3 'SF
            ElseIf GameSituations.PlayerWithBall = 5 Then
                OffensePlayer(1) = 4 'PG
                OffensePlayer(2) = 1 'SG
                OffensePlayer(3) = 2 'CG
                OffensePlayer(4) = 3 'SF
            End If
            ' A ball handler not matched above (slot 3 when no pass is made) leaves the
            ' OffensePlayer entries at 0. The four defenders listed leave out slot 5, which is on
            ' the ball.
            DefensePlayer(1) = 1
            DefensePlayer(2) = 3
            DefensePlayer(3) = 2
            DefensePlayer(4) = 4
        ElseIf PlayState.DefenseSet <= 9 Then 'Triangle Versions
            'PG
            If GameSituations.PlayerWithBall = 1 Then
                OffensePlayer(1) = 5 'CG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 2 'SF
                OffensePlayer(4) = 3 'C
                'CG
            ElseIf GameSituations.PlayerWithBall = 2 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 1 'SF
                OffensePlayer(4) = 3 'C
                'SF
            ElseIf GameSituations.PlayerWithBall = 4 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 1 'CG
                OffensePlayer(3) = 2 'PF
                OffensePlayer(4) = 3 'C
                'C
            ElseIf GameSituations.PlayerWithBall = 5 Then
                OffensePlayer(1) = 4 'PG
                OffensePlayer(2) = 1 'CG
                OffensePlayer(3) = 2 'PF
                OffensePlayer(4) = 3 'SF
            End If

            'check for weak side defender
            If CorrectDefenderRating = 4 Then
                DefensePlayer(1) = 5
            Else
                DefensePlayer(1) = 4
            End If
            DefensePlayer(2) = 2
            DefensePlayer(3) = 3
            DefensePlayer(4) = 1

        ElseIf PlayState.DefenseSet = 10 Then '2-man
            If GameSituations.PlayerWithBall = 3 Then
                'PF
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 4 'CG
                OffensePlayer(3) = 2 'PF
                OffensePlayer(4) = 1 'C
            ElseIf GameSituations.PlayerWithBall = 5 Then
                'C
                OffensePlayer(1) = 3 'PG
                OffensePlayer(2) = 4 'CG
                OffensePlayer(3) = 2 'PF
                OffensePlayer(4) = 1 'C
            End If
            ' Both lists leave out slot 5, which guards the ball in this set.
            If GameSituations.PlayerWithBall = 3 Then
                DefensePlayer(1) = 3 'SF
                DefensePlayer(2) = 4 'C
            Else
                'C
                DefensePlayer(1) = 4 'SF
                DefensePlayer(2) = 3 'C
            End If
            DefensePlayer(3) = 2 'PG
            DefensePlayer(4) = 1 'CG
        End If

        For i = 1 To 16
            'This step sets the players locations based on what set they were ran out of and how they got the ball.
            GameSituations.OffenseLocation(i) = 0
            GameSituations.DefenseLocation(i) = 0
            GameSituations.DefenseLocation2(i) = 0
        Next i
        ' Same layout as SetupFastBreakShot: spot 16 holds the ball, and entries 1-4 go to spots
        ' 15, 6, 11 and 1.
        GameSituations.OffenseLocation(16) = GameSituations.PlayerWithBall
        GameSituations.DefenseLocation(16) = CorrectDefenderRating
        GameSituations.OffenseLocation(15) = OffensePlayer(1)
        GameSituations.OffenseLocation(6) = OffensePlayer(2)
        GameSituations.OffenseLocation(11) = OffensePlayer(3)
        GameSituations.OffenseLocation(1) = OffensePlayer(4)
        GameSituations.DefenseLocation(15) = DefensePlayer(1)
        GameSituations.DefenseLocation(6) = DefensePlayer(2)
        GameSituations.DefenseLocation(11) = DefensePlayer(3)
        GameSituations.DefenseLocation(1) = DefensePlayer(4)

    End Sub
End Class
