Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports EVBEMEX.modGlobal
Partial Public Class CGameCastEngine
    Private CorrectDefenderRating As Short 'keeps track of who is guarding the ball handler
    'Used to reference the correct defender's rating
    ''' <summary>
    ''' The first index is the team (0 home, 1 away). The second is the player slot: 1-5 on court,
    ''' 1-12 on the roster.
    ''' </summary>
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
        GameClock.PotentialAssistBy = 0

        'This Step chooses the correct defender for the correct ball handler
        If CurrentPlay.DefenseSet <= 5 Then 'Man Defense
            CorrectDefenderRating = 0
            ' Takes the first nonzero OffenseLocation value as the defender slot. With all 16
            ' spots empty it stays 0 and falls to 1 below.
            For i = 1 To 16
                If GameClock.OffenseLocation(i) > 0 Then
                    'If the ball handler is wide open and passes to a non-interior or close player
                    If CorrectDefenderRating = 0 Then
                        CorrectDefenderRating = GameClock.OffenseLocation(i)
                    End If

                End If
            Next i
        ElseIf CurrentPlay.DefenseSet = 6 Then
            ' Set 6 takes the on-ball defender from DefendedBy; with several matches the last one
            ' wins. The other spots are filled as in man defense below, where the test is <= 6.
            For i = 1 To 5
                If courtPlayers(GameClock.Defenders, i).DefendedBy = GameClock.PlayerWithBall Then
                    CorrectDefenderRating = i
                End If
            Next i
        ElseIf CurrentPlay.DefenseSet <= 9 Then 'Triangle and Two combo
            CorrectDefenderRating = 3 'Defends with center
        ElseIf CurrentPlay.DefenseSet = 10 Then '2-man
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
        If CurrentPlay.DefenseSet <= 6 Then 'Man Defense
            For u = 0 To 1
                ' j restarts at 0 on each pass because each pass writes its own array from index
                ' 1.
                j = 0
                For i = 1 To 15
                    ' Defenders does not change inside the loop, so each pass of u fills exactly
                    ' one array. The pass where u equals Defenders fills DefensePlayer from
                    ' OffenseLocation; the other pass fills OffensePlayer from DefenseLocation.
                    If GameClock.Defenders = u Then
                        If GameClock.OffenseLocation(i) > 0 And GameClock.OffenseLocation(i) <> CorrectDefenderRating Then
                            j = j + 1
                            DefensePlayer(j) = GameClock.OffenseLocation(i) 'Set the player in the array
                        End If
                    ElseIf GameClock.DefenseLocation(i) > 0 And GameClock.DefenseLocation(i) <> GameClock.PlayerWithBall Then
                        'This makes sure the defender not already placed in an array
                        If PlayerArray(GameClock.DefenseLocation(i)) = False Then
                            PlayerArray(GameClock.DefenseLocation(i)) = True
                            j = j + 1
                            OffensePlayer(j) = GameClock.DefenseLocation(i) 'Set the player in the array
                        End If
                    End If
                Next i
            Next u
        ElseIf CurrentPlay.DefenseSet = 7 Then
            'PG
            If GameClock.PlayerWithBall = 1 Then
                OffensePlayer(1) = 4
                OffensePlayer(2) = 2
                OffensePlayer(3) = 3
                OffensePlayer(4) = 5
                'CG
            ElseIf GameClock.PlayerWithBall = 2 Then
                OffensePlayer(1) = 4
                OffensePlayer(2) = 1
                OffensePlayer(3) = 3
                OffensePlayer(4) = 5
                'PF
            ElseIf GameClock.PlayerWithBall = 3 Then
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
        ElseIf CurrentPlay.DefenseSet <= 9 Then 'Triangle Versions
            'PG
            If GameClock.PlayerWithBall = 2 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 3
                OffensePlayer(3) = 4
                OffensePlayer(4) = 5
                'CG
            ElseIf GameClock.PlayerWithBall = 3 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 5
                OffensePlayer(3) = 2
                OffensePlayer(4) = 4
                'SF
            ElseIf GameClock.PlayerWithBall = 4 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 3
                OffensePlayer(3) = 2
                OffensePlayer(4) = 5
                'C
            ElseIf GameClock.PlayerWithBall = 5 Then
                OffensePlayer(1) = 1
                OffensePlayer(2) = 3
                OffensePlayer(3) = 2
                OffensePlayer(4) = 4
            End If
            DefensePlayer(1) = 2
            DefensePlayer(2) = 1
            DefensePlayer(3) = 4
            DefensePlayer(4) = 5
        ElseIf CurrentPlay.DefenseSet = 10 Then '2-man
            If GameClock.PlayerWithBall = 1 Then
                'PG
                OffensePlayer(1) = 2
                OffensePlayer(2) = 3
                OffensePlayer(3) = 4
                OffensePlayer(4) = 5
            ElseIf GameClock.PlayerWithBall = 2 Then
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
            GameClock.OffenseLocation(u) = 0
            GameClock.DefenseLocation(u) = 0
            GameClock.DefenseLocation2(u) = 0
        Next

        'This step sets the players locations
        GameClock.BallPosition = 16
        GameClock.OffenseLocation(16) = GameClock.PlayerWithBall
        GameClock.DefenseLocation(16) = CorrectDefenderRating
        GameClock.OffenseLocation(15) = OffensePlayer(1)
        GameClock.OffenseLocation(6) = OffensePlayer(2)
        GameClock.OffenseLocation(11) = OffensePlayer(3)
        GameClock.OffenseLocation(1) = OffensePlayer(4)
        GameClock.DefenseLocation(15) = DefensePlayer(1)
        GameClock.DefenseLocation(6) = DefensePlayer(2)
        GameClock.DefenseLocation(11) = DefensePlayer(3)
        GameClock.DefenseLocation(1) = DefensePlayer(4)

        CurrentPlay.PlayFlag = "FastBreakShot"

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
            GameClock.FoulOnPlay = CheckForOffFoul()
        Else
            GameClock.FoulOnPlay = False
        End If

        AddToPointer = 0
        If GameClock.FoulOnPlay = True Then
            'Change the possession
            SetupInteriorPass()
            NewPossession()
            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        Else
            MakeOrMissShot = Int(100 * Rnd()) + 1

            ' Rating_DrawFoul works as a percentage: a rating of 12 draws the defensive foul on 12
            ' of 100 rolls. A defender whose court stats already show five fouls is never called
            ' for this one.
            If MakeOrMissShot <= courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_DrawFoul And courtPlayerStats(GameClock.Defenders, CorrectDefenderRating).Fouls < 5 Then
                'Foul of defender
                GameClock.FoulOnPlay = True 'Flags fouling on the play 
                SetupDefenseFoul()
                GameClock.IsDeadball = True
                GameClock.IsInbounds = False
                GameClock.IsTimeout = False
                'foul must transition
                GameClock.IsNewPossession = True
                CurrentPlay.NewPlayStarted = True
                'allow player fouled to shoot

                courtPlayerStats(GameClock.Defenders, CorrectDefenderRating).Fouls += 1

                If GameClock.Defenders = 0 Then
                    GameClock.TeamFoulsHome = GameClock.TeamFoulsHome + 1
                    ' Team fouls stop counting at 10. From the seventh foul on, the other team is
                    ' in the bonus. Index 0 is the home team, as the score updates show, so a home
                    ' foul sets BonusAway.
                    If GameClock.TeamFoulsHome > 10 Then
                        GameClock.TeamFoulsHome = 10
                    End If
                    If GameClock.TeamFoulsHome >= 7 Then
                        GameClock.BonusAway = True
                        ShootingPlayer = GameClock.PlayerWithBall
                        ShootingTeam = GameClock.Possession
                    End If
                Else
                    GameClock.TeamFoulsAway = GameClock.TeamFoulsAway + 1
                    If GameClock.TeamFoulsAway > 10 Then
                        GameClock.TeamFoulsAway = 10
                    End If
                    If GameClock.TeamFoulsAway >= 7 Then
                        GameClock.BonusHome = True
                        ShootingPlayer = GameClock.PlayerWithBall
                        ShootingTeam = GameClock.Possession
                    End If
                End If

                'Determine if player makes shot on foul
                MakeOrMissShot = Int(100 * Rnd()) + 1
                ' The shot falls on 25 of 100 rolls. A make here leads to one free throw below and
                ' a miss to two.
                If MakeOrMissShot <= 25 Then 'If shot is made and foul made
                    GameClock.BasketScored = True
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIM + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points + 2
                    If GameClock.Possession = 0 Then
                        GameClock.ScoreHome = GameClock.ScoreHome + 2
                    Else
                        GameClock.ScoreAway = GameClock.ScoreAway + 2
                    End If
                    Teams(GameClock.Possession).FastBreakPoints = Teams(GameClock.Possession).FastBreakPoints + 2

                    UpdateGameStats(2)
                    PlayerResult = "FBMake"
                    ' AddToPointer is the point swing for the on/off-floor tallies. It stays 0 on
                    ' misses and blocks, so that block below runs only for made baskets.
                    AddToPointer = 2
                    frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " (" & Teams(GameClock.Possession).TeamAbbrev & ") - " & _
                        CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points) & " PTS - " & _
                        CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM) & "/" & _
                        CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA) & " FG"
                    'Add the team logo
                    'Make sure to load the picture
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameClock.Possession).LogoPath)
                    frmGameCast.PopupTimer.Enabled = True

                Else 'Player misses shot on foul
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA + 1
                    GameClock.BasketScored = False
                    ' Unlike an unfouled miss, a fouled miss is not a live ball: IsInbounds stays
                    ' False and play goes to free throws.
                    GameClock.IsInbounds = False
                    PlayerResult = "FBMiss"
                End If

            Else 'no foul
                GameClock.FoulOnPlay = False
                'Determine to see if shot is blocked
                MakeOrMissShot = Int(100 * Rnd()) + 1
                'changed layup block strategy
                BlockPercentage = Int((courtPlayers(GameClock.Defenders, CorrectDefenderRating).Rating_Block - 30) * 0.3) 'make 30 rating base
                BlockChance = Int(Rnd() * 100) + 1
                If BlockChance <= BlockPercentage Then
                    'block
                    MakeOrMissShot = 500
                End If

                If MakeOrMissShot <= 95 Then 'basket is scored, open layup successful
                    GameClock.BasketScored = True
                    GameClock.IsInbounds = False
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIM + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points + 2
                    If GameClock.Possession = 0 Then
                        GameClock.ScoreHome = GameClock.ScoreHome + 2
                    Else
                        GameClock.ScoreAway = GameClock.ScoreAway + 2
                    End If
                    Teams(GameClock.Possession).FastBreakPoints = Teams(GameClock.Possession).FastBreakPoints + 2

                    UpdateGameStats(2)
                    PlayerResult = "FBMake"
                    AddToPointer = 2
                    frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " (" & Teams(GameClock.Possession).TeamAbbrev & ") - " & _
                        CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points) & " PTS - " & _
                        CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM) & "/" & _
                        CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA) & " FG"
                    'Add the team logo
                    'Make sure to load the picture
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameClock.Possession).LogoPath)

                    frmGameCast.PopupTimer.Enabled = True

                ElseIf MakeOrMissShot <= 100 Then
                    'Missed shot
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA + 1
                    GameClock.BasketScored = False 'no basket
                    GameClock.IsInbounds = True
                    PlayerResult = "FBMiss"

                Else 'blocked shot
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA + 1
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA + 1
                    courtPlayerStats(GameClock.Defenders, CorrectDefenderRating).Blocks = courtPlayerStats(GameClock.Defenders, CorrectDefenderRating).Blocks + 1 'add block
                    GameClock.BasketScored = False
                    GameClock.IsInbounds = True
                    ShotBlocker1 = CorrectDefenderRating
                    PlayerResult = "Blocked"
                    frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Defenders, CorrectDefenderRating).PlayerName & " (" & Teams(GameClock.Defenders).TeamAbbrev & ") - " & _
                        CStr(courtPlayerStats(GameClock.Defenders, CorrectDefenderRating).Blocks) & " BLKS"
                    'Add the team logo
                    'Make sure to load the picture
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameClock.Defenders).LogoPath)
                    frmGameCast.PopupTimer.Enabled = True

                End If
            End If
            'Take care of rebounding situation and potential assist
            If GameClock.PotentialAssistBy > 0 Then
                If GameClock.BasketScored = True Then
                    courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Assists = courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Assists + 1
                End If

                If PlayerResult = "FBMiss" Then
                    PlayerResult = "FBMisswPass"
                ElseIf PlayerResult = "FBMake" Then
                    PlayerResult = "FBMakewPass"
                End If
            End If
            doPlayText(PlayerResult)
            'This part of the procedure moves players on or off the floor

            If AddToPointer > 0 Then
                ' With a two-point make, each of the scoring five gains 2 in OnFloor and each of
                ' the defending five loses 2. Bench players get the same change in OffFloor.
                For j = 1 To 5
                    courtPlayerStats(GameClock.Possession, j).OnFloor = courtPlayerStats(GameClock.Possession, j).OnFloor + AddToPointer
                    courtPlayerStats(GameClock.Defenders, j).OnFloor = courtPlayerStats(GameClock.Defenders, j).OnFloor - AddToPointer
                Next j
                'put players on floor
                For j = 1 To 12
                    ExistsOnCourt = False
                    For i = 1 To 5
                        If rosterPlayers(GameClock.Possession, j).PlayerID = courtPlayers(GameClock.Possession, i).PlayerID Then
                            ExistsOnCourt = True
                        End If
                    Next i
                    If ExistsOnCourt = False Then
                        rosterPlayerStats(GameClock.Possession, j).OffFloor = rosterPlayerStats(GameClock.Possession, j).OffFloor + AddToPointer
                    End If
                    ExistsOnCourt = False
                    For i = 1 To 5
                        If rosterPlayers(GameClock.Defenders, j).PlayerID = courtPlayers(GameClock.Defenders, i).PlayerID Then
                            ExistsOnCourt = True
                        End If
                    Next i
                    If ExistsOnCourt = False Then
                        rosterPlayerStats(GameClock.Defenders, j).OffFloor = rosterPlayerStats(GameClock.Defenders, j).OffFloor - AddToPointer
                    End If
                Next j
            End If

            'Do a rebounding check
            If GameClock.BasketScored = False And GameClock.FoulOnPlay = False Then
                CurrentPlay.PlayFlag = "ReboundBall"
                'Determines if there is a Foul procedure
            ElseIf GameClock.FoulOnPlay = True Then
                ' These are set for every defensive foul, not only in the bonus.
                ShootingPlayer = GameClock.PlayerWithBall
                ShootingTeam = GameClock.Possession
                CheckForSubs()
                If GameClock.BasketScored = True Then
                    CurrentPlay.IsShootingFoul = True
                    CurrentPlay.FoulShotsLeft = 1
                    CurrentPlay.PlayFlag = "ShootFreeThrow"
                Else
                    CurrentPlay.IsShootingFoul = True
                    CurrentPlay.FoulShotsLeft = 2
                    CurrentPlay.PlayFlag = "ShootFreeThrow"
                End If
            Else
                CurrentPlay.PlayResult = "2 Points"
                NewPossession()
                CurrentPlay.PlayFlag = "ContinuePossession"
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

        If GameClock.FoulOnPlay = False Then
            If CurrentPlay.PlayerDecision = "Pass" Then 'If there is a pass
                courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Turnovers = courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Turnovers + 1
                courtPlayerStats(GameClock.Defenders, ShotBlocker1).TOForced = courtPlayerStats(GameClock.Defenders, ShotBlocker1).TOForced + 1
                courtPlayerStats(GameClock.Defenders, ShotBlocker1).Touches = courtPlayerStats(GameClock.Defenders, ShotBlocker1).Touches + 1
                frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " (" & Teams(GameClock.Possession).TeamAbbrev & ") - " & _
                    CStr(courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Turnovers) & " TOs"
                'Add the team logo
                'Make sure to load the picture
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameClock.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            Else 'Turnover due to a ball handler activity 
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Turnovers = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Turnovers + 1
                courtPlayerStats(GameClock.Defenders, ShotBlocker1).TOForced = courtPlayerStats(GameClock.Defenders, ShotBlocker1).TOForced + 1
                courtPlayerStats(GameClock.Defenders, ShotBlocker1).Touches = courtPlayerStats(GameClock.Defenders, ShotBlocker1).Touches + 1
                frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " (" & Teams(GameClock.Possession).TeamAbbrev & ") - " & _
                    CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Turnovers) & " TOs"
                'Add the team logo
                'Make sure to load the picture
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(GameClock.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            End If

            'Setup a change possession procedure
            GameClock.IsNewPossession = True

        Else 'There is a charge on the player that made the shot.
            courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Turnovers = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Turnovers + 1
            courtPlayerStats(GameClock.Defenders, ShotBlocker1).TOForced = courtPlayerStats(GameClock.Defenders, ShotBlocker1).TOForced + 1
            courtPlayerStats(GameClock.Defenders, ShotBlocker1).Charges = courtPlayerStats(GameClock.Defenders, ShotBlocker1).Charges + 1
            GameClock.IsNewPossession = True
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
        GameClock.PotentialAssistBy = 0

        'This first step chooses the player who defends the ball if the ball gets passed
        CorrectDefenderRating = 0
        If CurrentPlay.DefenseSet <= 6 Then 'Man Defense
            ' Takes the first nonzero OffenseLocation value, falling back to slot 1 when every
            ' spot is empty.
            For i = 1 To 16
                If GameClock.OffenseLocation(i) > 0 Then
                    'If the ball handler is wide open and passes to a non-interior or close player
                    If CorrectDefenderRating = 0 Then
                        CorrectDefenderRating = GameClock.OffenseLocation(i)
                    End If
                End If
            Next i
            If CorrectDefenderRating = 0 Then
                CorrectDefenderRating = 1
            End If
        ElseIf CurrentPlay.DefenseSet = 7 Or CurrentPlay.DefenseSet = 9 Or CurrentPlay.DefenseSet = 10 Then
            CorrectDefenderRating = 5
        ElseIf CurrentPlay.DefenseSet = 8 Then 'triangle-2 q
            If GameClock.PlayerWithBall = 1 Then
                CorrectDefenderRating = 4
            Else
                CorrectDefenderRating = 5
            End If
        End If
        GameClock.BallPosition = 16
        CurrentPlay.PlayFlag = "FastBreakShot"
        ' PassChance 1-100 under 85 gives an 84% chance of a pass. The 2-man set (10) always
        ' passes.
        PassChance = Int(100 * Rnd()) + 1
        If CurrentPlay.DefenseSet = 10 Then
            PassChance = 1
        End If
        If PassChance < 85 Then 'Pass the ball
            ExistsOnCourt = False
            If CurrentPlay.DefenseSet <= 6 Then 'Man Defense
                ' Each teammate of the ball handler has an equal chance. At least four of the five
                ' draws are accepted, so the loop ends quickly.
                Do Until ExistsOnCourt = True
                    PassPlayer = Int(5 * Rnd()) + 1
                    If PassPlayer <> GameClock.PlayerWithBall Then
                        ExistsOnCourt = True
                    End If
                Loop
            ElseIf CurrentPlay.DefenseSet <= 9 Then 'Triangle Versions and 1-2-2
                'F or C
                PassPlayer = Int(2 * Rnd()) + 4
            ElseIf CurrentPlay.DefenseSet = 10 Then 'Guard lane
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
            GameClock.PotentialAssistBy = GameClock.PlayerWithBall
            GameClock.PlayerWithBall = PassPlayer
            courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1
        End If

        For i = 1 To 4
            OffensePlayer(i) = 0
            DefensePlayer(i) = 0
        Next i

        If CurrentPlay.DefenseSet <= 6 Then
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
                    If GameClock.Defenders = x Then
                        If GameClock.OffenseLocation(i) > 0 And GameClock.OffenseLocation(i) <> CorrectDefenderRating Then
                            'This makes sure that there is only one offensive player chosen for outlet 1
                            If ReboundNotPlaced(GameClock.OffenseLocation(i)) = False Then
                                ReboundNotPlaced(GameClock.OffenseLocation(i)) = True
                                PlayerCount = PlayerCount + 1
                                DefensePlayer(PlayerCount) = GameClock.OffenseLocation(i) 'Set the player in the array
                            End If
                        End If
                    ElseIf GameClock.DefenseLocation(i) > 0 And GameClock.DefenseLocation(i) <> GameClock.PlayerWithBall Then
                        'This makes sure the defender not already placed in an array
                        If ReboundNotPlaced(GameClock.DefenseLocation(i)) = False Then
                            ReboundNotPlaced(GameClock.DefenseLocation(i)) = True
                            PlayerCount = PlayerCount + 1
                            OffensePlayer(PlayerCount) = GameClock.DefenseLocation(i) 'Set the player in the array
                        End If
                    End If
                Next i
            Next x
        ElseIf CurrentPlay.DefenseSet = 7 Then
            'PG
            If GameClock.PlayerWithBall = 1 Then
                OffensePlayer(1) = 5 'CG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 2 'SG
                OffensePlayer(4) = 3 'SF
                'CG
            ElseIf GameClock.PlayerWithBall = 2 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 1 'SG
                OffensePlayer(4) = 3 'SF
                'PF
            ElseIf GameClock.PlayerWithBall = 4 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 1 'SG
                OffensePlayer(3) = 2 'CG
                OffensePlayer(4) = 3 'SF
            ElseIf GameClock.PlayerWithBall = 5 Then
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
        ElseIf CurrentPlay.DefenseSet <= 9 Then 'Triangle Versions
            'PG
            If GameClock.PlayerWithBall = 1 Then
                OffensePlayer(1) = 5 'CG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 2 'SF
                OffensePlayer(4) = 3 'C
                'CG
            ElseIf GameClock.PlayerWithBall = 2 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 4 'PF
                OffensePlayer(3) = 1 'SF
                OffensePlayer(4) = 3 'C
                'SF
            ElseIf GameClock.PlayerWithBall = 4 Then
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 1 'CG
                OffensePlayer(3) = 2 'PF
                OffensePlayer(4) = 3 'C
                'C
            ElseIf GameClock.PlayerWithBall = 5 Then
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

        ElseIf CurrentPlay.DefenseSet = 10 Then '2-man
            If GameClock.PlayerWithBall = 3 Then
                'PF
                OffensePlayer(1) = 5 'PG
                OffensePlayer(2) = 4 'CG
                OffensePlayer(3) = 2 'PF
                OffensePlayer(4) = 1 'C
            ElseIf GameClock.PlayerWithBall = 5 Then
                'C
                OffensePlayer(1) = 3 'PG
                OffensePlayer(2) = 4 'CG
                OffensePlayer(3) = 2 'PF
                OffensePlayer(4) = 1 'C
            End If
            ' Both lists leave out slot 5, which guards the ball in this set.
            If GameClock.PlayerWithBall = 3 Then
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
            GameClock.OffenseLocation(i) = 0
            GameClock.DefenseLocation(i) = 0
            GameClock.DefenseLocation2(i) = 0
        Next i
        ' Same layout as SetupFastBreakShot: spot 16 holds the ball, and entries 1-4 go to spots
        ' 15, 6, 11 and 1.
        GameClock.OffenseLocation(16) = GameClock.PlayerWithBall
        GameClock.DefenseLocation(16) = CorrectDefenderRating
        GameClock.OffenseLocation(15) = OffensePlayer(1)
        GameClock.OffenseLocation(6) = OffensePlayer(2)
        GameClock.OffenseLocation(11) = OffensePlayer(3)
        GameClock.OffenseLocation(1) = OffensePlayer(4)
        GameClock.DefenseLocation(15) = DefensePlayer(1)
        GameClock.DefenseLocation(6) = DefensePlayer(2)
        GameClock.DefenseLocation(11) = DefensePlayer(3)
        GameClock.DefenseLocation(1) = DefensePlayer(4)

    End Sub
End Class
