Partial Public Class CGameCastEngine

    Public Function CheckForFoul() As Boolean
        hei.FoulOnPlay = False

        Dim Foul As Boolean
        Dim ToSteal As Short
        Dim Minus As Short
        Dim DefReceiver As Short
        Dim FullFoulsHome, FullFoulsAway As Short
        Dim SkipPlayer As Boolean

        ' Passes start from a small fixed base, so fouls stay rare. Other decisions start from a 1
        ' to 100 roll.
        If B7AAA.PlayerDecision = "Pass" Then

            ToSteal = 5
            DefReceiver = hei.DefenseLocation(hei.BallPosition)
            ' Slot 0 means nobody guards the ball spot, and the pass check is skipped.
            If hei.DefenseLocation(hei.BallPosition) = 0 Then DefReceiver = 0

            If DefReceiver > 0 Then
                ' Discipline 90+ gives 2; under 40 gives 8.
                If hec(hei.Defenders, DefReceiver).Rating_Discipline >= 90 Then
                    ToSteal = ToSteal - 3
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 80 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 90 Then
                    ToSteal = ToSteal - 2
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 70 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 80 Then
                    ToSteal = ToSteal - 1
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 60 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 70 Then
                    ToSteal = ToSteal - 0
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 50 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 60 Then
                    ToSteal = ToSteal + 1
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 40 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 50 Then
                    ToSteal = ToSteal + 2
                Else
                    ToSteal = ToSteal + 3
                End If
            Else
                ToSteal = 0
            End If

            If DefReceiver > 0 Then

                ' Intentional foul. Later steps can still lower it, and in the last 5 seconds they
                ' zero it.
                If hee(hei.Defenders).IntFoul = 1 Then
                    ToSteal = 100
                End If

                If hec(hei.Defenders, DefReceiver).Rating_Discipline >= 65 Then
                    If hei.Half = 1 Then
                        If hed(hei.Defenders, DefReceiver).Fouls >= 2 Then
                            ToSteal = ToSteal - 1
                        End If
                    ElseIf hei.Half >= 2 Then
                        If hed(hei.Defenders, DefReceiver).Fouls >= 4 Then
                            ToSteal = ToSteal - 1
                        End If
                    End If
                End If

                If hei.BallPosition <= 5 Then
                    ToSteal = ToSteal - 1
                ElseIf hei.BallPosition >= 12 And hei.BallPosition <> 14 Then
                    ToSteal = ToSteal + 2
                Else
                    ToSteal = ToSteal + 1
                End If

                If hei.Minutes = 0 And hei.Seconds < 5 Then
                    ToSteal = 0
                End If

                If (TeamList.Item(hee(hei.Defenders).TeamID).CurrentPrestige + TeamList.Item(hee(hei.Defenders).TeamID).HistoricalPrestige) - (TeamList.Item(hee(hei.Possession).TeamID).CurrentPrestige) - TeamList.Item(hee(hei.Possession).TeamID).HistoricalPrestige >= 50 Then
                    ToSteal = Int(ToSteal * 0.9)
                End If

                ' The roll is 1 to 100, so ToSteal 5 gives a 5 percent chance.
                Dim test As Short = Int(Rnd() * 100) + 1
                If test <= ToSteal Then
                    Foul = True
                    hei.FoulOnPlay = True

                    Call ResetShotClock()
                    hei.IsDeadball = True
                    hei.IsInbounds = False
                    hei.IsTimeout = False
                    hei.IsNewPossession = True
                    B7AAA.NewPlayStarted = True
                Else
                    Foul = False
                    hei.FoulOnPlay = False
                End If
            Else
                Foul = False
                hei.FoulOnPlay = False
            End If
        Else
            ToSteal = Int(100 * Rnd()) + 1
            FullFoulsHome = 0
            FullFoulsAway = 0
            ' FullFouls totals free-throw attempts per team. A roster player found in lineup slots
            ' 1 to 5 counts with his hed figure and skips hej, so on-court players are never
            ' counted twice.
            For Player = 1 To hee(0).NumPlayers
                SkipPlayer = False

                For Hold = 1 To 5
                    If hef(0, Player).PlayerID = hec(0, Hold).PlayerID Then
                        SkipPlayer = True
                        FullFoulsHome += hed(0, Hold).FTA
                    End If
                Next

                If Not SkipPlayer Then FullFoulsHome += hej(0, Player).FTA
            Next

            For Player = 1 To hee(1).NumPlayers
                SkipPlayer = False

                For Hold = 1 To 5
                    If hef(1, Player).PlayerID = hec(1, Hold).PlayerID Then
                        SkipPlayer = True
                        FullFoulsAway += hed(1, Hold).FTA
                    End If
                Next

                If Not SkipPlayer Then FullFoulsAway += hej(1, Player).FTA
            Next

            ' Bias applies only once both teams total 10 or more attempts. If one side has three
            ' times the other (12 against 4, say), fouls against that side's opponent drop to a
            ' tenth and the reverse rises by a quarter. A side with zero attempts is always
            ' matched by the other side's test.
            If (FullFoulsHome + FullFoulsAway) >= 10 Then
                If hei.Possession = 0 Then
                    If FullFoulsHome >= (FullFoulsAway * 3) Then
                        ToSteal = Int(ToSteal * 0.1)
                    ElseIf FullFoulsAway >= (FullFoulsHome * 3) Then
                        ToSteal = Int(ToSteal * 1.25)
                    End If
                Else
                    If FullFoulsHome >= FullFoulsAway * 3 Then
                        ToSteal = Int(ToSteal * 1.25)
                    ElseIf FullFoulsAway >= FullFoulsHome * 3 Then
                        ToSteal = Int(ToSteal * 0.1)
                    End If
                End If
            End If

            ' With the ball at position 0, only DefenseSet 6 supplies a defender. Otherwise
            ' DefReceiver stays 0 and no foul is called.
            If hei.BallPosition > 0 Then
                DefReceiver = hei.DefenseLocation(hei.BallPosition)
                If hei.DefenseLocation(hei.BallPosition) = 0 Then DefReceiver = 0
            ElseIf B7AAA.DefenseSet = 6 Then
                DefReceiver = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
            End If

            If DefReceiver > 0 Then
                If hec(hei.Defenders, DefReceiver).Rating_Discipline >= 85 Then
                    ToSteal = Int(ToSteal * 0.95)
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 70 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 85 Then
                    ToSteal = Int(ToSteal * 0.975)
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 60 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 70 Then
                    ToSteal = Int(ToSteal * 1)
                ElseIf hec(hei.Defenders, DefReceiver).Rating_Discipline >= 45 And hec(hei.Defenders, DefReceiver).Rating_Discipline < 60 Then
                    ToSteal = Int(ToSteal * 1.025)
                Else
                    ToSteal = Int(ToSteal * 1.05)
                End If
            Else
                ' Without a defender the value sits far below any threshold, so this branch can
                ' never call a foul.
                ToSteal = -1000
            End If

            If DefReceiver > 0 Then
                If B7AAA.DefensePressure = 5 Then
                    ToSteal += 3
                ElseIf B7AAA.DefensePressure = 4 Then
                    ToSteal += 1
                ElseIf B7AAA.DefensePressure <= 2 Then
                    ToSteal -= 3
                End If

                If B7AAA.DefenseSet > 1 And B7AAA.DefenseSet < 6 And hei.BallPosition <= 12 Then
                    ToSteal -= 15
                ElseIf B7AAA.DefenseSet >= 6 Then
                    ToSteal += 2
                End If

                If hei.BallPosition <= 5 Then
                    ToSteal = Int(ToSteal * 0.4)
                ElseIf hei.BallPosition >= 12 And hei.BallPosition <> 14 Then
                    ToSteal = Int(ToSteal * 1.15)
                Else
                    ToSteal = Int(ToSteal * 1.05)
                End If

                ' Tired defenders foul more. Energy 60 gives 40 * 5 = 200, then 200 / 50 = 4
                ' added; the Short conversion rounds fractional results such as 2.7 to 3.
                Minus = Int(100 - hec(hei.Defenders, DefReceiver).Rating_CurrentEnergy) * 5
                Minus = Minus / 50
                ToSteal = ToSteal + Minus

                ' FoulRate 10 is neutral. FoulRate 20 adds Int(3.5) = 3 after summing.
                ToSteal = Int(ToSteal + ((heh.FoulRate - 10) * 0.35))

                ' A favour gap above 5 is capped at +5. Otherwise the raw difference is added and
                ' may be negative.
                If hei.Possession = 0 Then
                    If heh.HomeFavor - heh.VisitorFavor > 5 Then
                        ToSteal = ToSteal + 5
                    Else
                        ToSteal = ToSteal + heh.HomeFavor
                        ToSteal = ToSteal - heh.VisitorFavor
                    End If
                Else
                    If heh.VisitorFavor - heh.HomeFavor > 5 Then
                        ToSteal = ToSteal + 5
                    Else
                        ToSteal = ToSteal + heh.VisitorFavor
                        ToSteal = ToSteal - heh.HomeFavor
                    End If
                End If

                ' IntFoul forces 100, but the steps after it still scale or zero it. With 4 or
                ' more fouls on the defender it falls to 10.
                If hee(hei.Defenders).IntFoul = 1 Then
                    ToSteal = 100
                End If

                If hed(hei.Defenders, DefReceiver).Fouls >= 4 Then
                    If ToSteal >= 100 Then
                        ToSteal = 10
                    Else
                        ToSteal = Int(ToSteal * 0.9)
                    End If
                End If

                If hec(hei.Defenders, DefReceiver).Rating_Scoring >= 45 Then
                    ToSteal = Int(ToSteal * 0.9)
                End If

                If hec(hei.Possession, hei.PlayerWithBall).Rating_Scoring >= 45 Then
                    ToSteal = Int(ToSteal * 1.3)
                End If

                If TeamList.Item(hee(hei.Possession).TeamID).HistoricalPrestige - TeamList.Item(hee(hei.Defenders).TeamID).HistoricalPrestige >= 50 Then
                    ToSteal = Int(ToSteal * 1.15)
                ElseIf TeamList.Item(hee(hei.Possession).TeamID).HistoricalPrestige - TeamList.Item(hee(hei.Defenders).TeamID).HistoricalPrestige >= 30 Then
                    ToSteal = Int(ToSteal * 1.1)
                ElseIf TeamList.Item(hee(hei.Possession).TeamID).HistoricalPrestige - TeamList.Item(hee(hei.Defenders).TeamID).HistoricalPrestige <= -50 Then
                    ToSteal = Int(ToSteal * 0.95)
                ElseIf TeamList.Item(hee(hei.Possession).TeamID).HistoricalPrestige - TeamList.Item(hee(hei.Defenders).TeamID).HistoricalPrestige <= -30 Then
                    ToSteal = Int(ToSteal * 1.02)
                Else
                    ToSteal = Int(ToSteal * 1.07)
                End If

                ' No fouls are called in the last 5 seconds of a half, or when the fouled side
                ' leads by 20 or more.
                If hei.Minutes = 0 And hei.Seconds < 5 Then
                    ToSteal = 0
                End If

                ' Past the second half the chance is halved, except for intentional fouls.
                If hei.Half > 2 And hee(hei.Defenders).IntFoul <> 1 Then
                    ToSteal = Int(ToSteal * 0.5)
                End If

                'END GAME LOGIC
                If hei.Possession = 0 And hei.ScoreHome - hei.ScoreAway >= 20 Then
                    ToSteal = 0
                ElseIf hei.Possession = 1 And hei.ScoreAway - hei.ScoreHome >= 20 Then
                    ToSteal = 0
                End If

                ' DrawFoul 70 means ToSteal must reach 31. DrawFoul 0 needs 101, which the Pass
                ' roll can never meet.
                If ToSteal >= (101 - hec(hei.Possession, hei.PlayerWithBall).Rating_DrawFoul) Then
                    Foul = True
                    ' Only the fouled ball handler can be injured. An injury zeroes energy and
                    ' endurance along with setting IsOutOfGame.
                    hec(hei.Possession, hei.PlayerWithBall).IsOutOfGame = CheckForInjury()
                    If hec(hei.Possession, hei.PlayerWithBall).IsOutOfGame Then
                        hec(hei.Possession, hei.PlayerWithBall).Rating_CurrentEnergy = 0
                        hec(hei.Possession, hei.PlayerWithBall).Rating_Endurance = 0
                    End If

                    hei.FoulOnPlay = True

                    Call ResetShotClock()
                    hei.IsDeadball = True
                    hei.IsInbounds = False
                    hei.IsTimeout = False
                    hei.IsNewPossession = True
                    B7AAA.NewPlayStarted = True
                Else
                    Foul = False
                    hei.FoulOnPlay = False
                End If
            Else
                Foul = False
                hei.FoulOnPlay = False
            End If
        End If

        If Foul = True Then
            ' DefReceiver is always above 0 here because both foul paths require it.
            hed(hei.Defenders, DefReceiver).Fouls += 1

            If hei.Defenders = 0 Then
                hei.TeamFoulsHome += 1
                ' Team fouls stop at 10. From 7 onward the other side is in the bonus, and the
                ' fouled ball handler is recorded as the shooter.
                If hei.TeamFoulsHome > 10 Then hei.TeamFoulsHome = 10

                If hei.TeamFoulsHome >= 7 Then
                    hei.BonusAway = True
                    ShootingPlayer = hei.PlayerWithBall
                    ShootingTeam = hei.Possession
                End If
            Else
                hei.TeamFoulsAway += 1
                If hei.TeamFoulsAway > 10 Then hei.TeamFoulsAway = 10

                If hei.TeamFoulsAway >= 7 Then
                    hei.BonusHome = True
                    ShootingPlayer = hei.PlayerWithBall
                    ShootingTeam = hei.Possession
                End If
            End If

            B3AAA = DefReceiver
            Call hhr("Foul")
        End If

        Return Foul
    End Function
    Public Function CheckForOffFoul() As Boolean
        hei.FoulOnPlay = False

        Dim Foul As Boolean
        Dim ToSteal As Short
        Dim Minus As Short
        Dim DefReceiver As Short

        ' The offensive roll is 1 to 97. The threshold at 380 is 100 minus a tenth of the
        ' defender's rating: Rating_Defender 80 needs 92.
        ToSteal = Int(97 * Rnd()) + 1
        DefReceiver = hei.DefenseLocation(hei.BallPosition)

        If DefReceiver > 0 Then
            If hec(hei.Possession, hei.PlayerWithBall).Rating_Discipline >= 85 Then
                ToSteal = Int(ToSteal * 0.85)
            ElseIf hec(hei.Possession, hei.PlayerWithBall).Rating_Discipline >= 70 And hec(hei.Possession, hei.PlayerWithBall).Rating_Discipline < 85 Then
                ToSteal = Int(ToSteal * 0.9)
            ElseIf hec(hei.Possession, hei.PlayerWithBall).Rating_Discipline >= 60 And hec(hei.Possession, hei.PlayerWithBall).Rating_Discipline < 70 Then
                ToSteal = Int(ToSteal * 1)
            ElseIf hec(hei.Possession, hei.PlayerWithBall).Rating_Discipline >= 45 And hec(hei.Possession, hei.PlayerWithBall).Rating_Discipline < 60 Then
                ToSteal = Int(ToSteal * 1.025)
            Else
                ToSteal = Int(ToSteal * 1.05)
            End If
        Else
            ToSteal = -1000
        End If

        Minus = Int(100 - hec(hei.Possession, hei.PlayerWithBall).Rating_CurrentEnergy) * 5
        Minus = Minus / 50
        ToSteal = ToSteal + Minus

        ToSteal = ToSteal + Int((heh.FoulRate - 10) * 0.35)

        If hei.Possession = 0 Then
            ToSteal = ToSteal + heh.HomeFavor
            ToSteal = ToSteal - heh.VisitorFavor
        Else
            ToSteal = ToSteal + heh.VisitorFavor
            ToSteal = ToSteal - heh.HomeFavor
        End If

        ' Only exactly 4 fouls cut the chance; 5 or more do not.
        If hed(hei.Possession, hei.PlayerWithBall).Fouls = 4 Then
            ToSteal = Int(ToSteal * 0.65)
        End If

        If hec(hei.Possession, hei.PlayerWithBall).Rating_Scoring >= 85 Then
            ToSteal = Int(ToSteal * 0.85)
        End If

        If hei.Minutes = 0 And hei.Seconds < 5 Then
            ToSteal = 0
        End If

        If ToSteal >= 100 - (hec(hei.Defenders, DefReceiver).Rating_Defender / 10) Then
            Foul = True
            hei.FoulOnPlay = True
            Call ResetShotClock()
            hei.IsDeadball = True
            hei.IsInbounds = False
            hei.IsTimeout = False
            hei.IsNewPossession = True
            B7AAA.NewPlayStarted = True
        Else
            Foul = False
            hei.FoulOnPlay = False
        End If

        If Foul Then
            ' Offensive fouls are charged to the ball handler and to the team in possession, and
            ' they never grant a bonus.
            hed(hei.Possession, hei.PlayerWithBall).Fouls += 1

            If hei.Possession = 0 Then
                hei.TeamFoulsHome = hei.TeamFoulsHome + 1
                If hei.TeamFoulsHome > 10 Then hei.TeamFoulsHome = 10
            Else
                hei.TeamFoulsAway = hei.TeamFoulsAway + 1
                If hei.TeamFoulsAway > 10 Then hei.TeamFoulsAway = 10
            End If

            B3AAA = DefReceiver
            Call hhr("OffFoul")
        End If

        Return Foul
    End Function
    Public Function CheckForInjury() As Boolean
        Dim Injured As Boolean
        Dim ToInjure As Short

        If hec(hei.Possession, hei.PlayerWithBall).Durability >= 80 Then
            ToInjure = 650
        ElseIf hec(hei.Possession, hei.PlayerWithBall).Durability >= 60 And hec(hei.Possession, hei.PlayerWithBall).Durability < 80 Then
            ToInjure = 450
        ElseIf hec(hei.Possession, hei.PlayerWithBall).Durability >= 40 And hec(hei.Possession, hei.PlayerWithBall).Durability < 60 Then
            ToInjure = 300
        ElseIf hec(hei.Possession, hei.PlayerWithBall).Durability >= 20 And hec(hei.Possession, hei.PlayerWithBall).Durability < 40 Then
            ToInjure = 180
        Else
            ToInjure = 80
        End If

        ' The chance is 1 in ToInjure. Durability 80+ gives 1 in 650; under 20 gives 1 in 80.
        Dim TestInjure As Short = Int(ToInjure * Rnd()) + 1
        If TestInjure = 1 Then
            Injured = True
            Call hhr("Injury")
        Else
            Injured = False
        End If

        Return Injured
    End Function
    Public Sub TakeTimeOff(ByVal intSecs As Short)
        Dim CurMinutes As Short
        Dim Loop1, Loop2 As Short

        CurMinutes = hei.Minutes
        hei.HSeconds = hei.HSeconds - intSecs
        hei.ShotClock = hei.ShotClock - intSecs

        ' On running past zero, only the seconds actually left are credited. With 10 left and
        ' intSecs 15, HSeconds hits -5 and intSecs becomes 10. The shot clock is not clamped.
        If hei.HSeconds < 0 Then
            intSecs = intSecs + hei.HSeconds
            hei.HSeconds = 0
        End If

        ' HSeconds is total seconds left: 905 gives 15:05.
        hei.Seconds = hei.HSeconds Mod 60
        hei.Minutes = Int(hei.HSeconds / 60)

        If hei.Seconds <= 0 And hei.Minutes <= 0 Then
            hei.Seconds = 0
            hei.Minutes = 0
        End If

        hei.TimeOffClock = hei.TimeOffClock + intSecs

        ' Playing time goes to lineup slots 1 to 5 of both teams.
        For Loop1 = 0 To 1
            For Loop2 = 1 To 5
                hed(Loop1, Loop2).SecondsPlayed += intSecs
            Next
        Next

        ' Media timeouts fire when the minute moves from 16, 12, 8 or 4 to the next one down. A
        ' single call that skips a whole minute (16:05 to 14:59) does not set the flag.
        If (CurMinutes = 16 And hei.Minutes = 15) Or (CurMinutes = 12 And hei.Minutes = 11) Or (CurMinutes = 8 And hei.Minutes = 7) Or (CurMinutes = 4 And hei.Minutes = 3) Then
            hei.MediaTimeOut = True
        End If

        hea += intSecs
        heb += intSecs
    End Sub
    ''' <summary>
    ''' The shot clock never exceeds the time left in the half: 20 seconds left sets it to 20.
    ''' </summary>
    Private Sub ResetShotClock()
        If hei.Minutes > 0 Then
            hei.ShotClock = 35
        Else
            If hei.Seconds >= 35 Then
                hei.ShotClock = 35
            Else
                hei.ShotClock = hei.Seconds
            End If
        End If
    End Sub
End Class
