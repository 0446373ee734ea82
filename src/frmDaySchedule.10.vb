Partial Public Class frmDaySchedule
    Inherits LoadOnceForm

    ''' <summary>
    ''' Moves each conference tournament forward by one day, then rates today's tournament games for
    ''' teams that have a human coach. For each conference with ConfTourn set, it counts today's
    ''' games of that tournament and picks a branch by GetTournType and by that count. It then reads
    ''' the winners from the previous schedule day and writes them into today's games. Yesterday's
    ''' games must already have scores, because a winner is picked only by comparing HomeScore with
    ''' VisitorScore. The bracket writes come before the rating pass, so RatePlayers sees games that
    ''' are already filled, and g_iProgress is set to 1 at the end.
    ''' </summary>
    Private Sub DC_Start()
        ' When several names in one Dim share a trailing As, they all take that type, so i_Seed
        ' and i_Tm2 are Short arrays and every loop index here is a Short. i_Tm1 is a
        ' conference-game index in the bracket code and a team index in the rating pass, so its
        ' value carries no meaning from one loop to the next.
        Dim i_Game, i_Rd, i_Conf, i_Seed(), i_Tm2(), i_Tm1, i_Opp As Short
        Dim i_Score, i_Cnt As Short
        ' ReDo is used only by the "8b" and "9b" branches, and stays True while today has no
        ' seed-1 game for the conference. i_Tm3 decides, game by game, whether the rating pass
        ' rates a game.
        Dim ReDo, i_Tm3 As Boolean
        ' i_Tm2 and i_Seed are indexed by the home seed of the game a team won yesterday, not by
        ' the team's own seed. After an upset, i_Tm2(1) can hold the 8 seed, and i_Seed(1) then
        ' holds 8. Index 8 is the largest any pairing below reads (9 - 1), so elements 0 to 8 are
        ' enough and element 0 is never used.
        ReDim i_Seed(8)
        ' The two arrays are written in step. Each write of a winning team into i_Tm2 at a key is
        ' paired with that team's seed in i_Seed at the same key, so one key reads as one record
        ' of team and seed.
        ReDim i_Tm2(8)
        ' ConferenceList is walked by position from 1 to Count. Each conference is bracketed only
        ' from games that carry its own tournament number, so one conference's games never feed
        ' another's.
        For i_Conf = 1 To ConferenceList.Count  'For each conference in this league...
            ' A conference without ConfTourn set is skipped entirely, and none of its games are
            ' counted or filled here.
            If ConferenceList.Item(i_Conf).ConfTourn = True Then
                'Determine how many teams need to remain in the playoffs for this round.
                i_Cnt = 0
                ' Cleared per conference so that winners from the previous conference never carry
                ' over. A key with no matching result yesterday stays at team 0 and seed 0, and
                ' those zeros are what get written into today's games.
                For i_Tm1 = 1 To 8
                    i_Tm2(i_Tm1) = 0
                    i_Seed(i_Tm1) = 0
                Next i_Tm1
                ' i_Cnt is the number of this conference's tournament games today, and each branch
                ' below uses it to tell which round is being set up. For example, under "8a", 2
                ' means two slots to fill from four results and 1 means the final.
                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                    ' A game belongs to this conference's tournament when its TournamentNumber
                    ' equals ConferenceID + 10. For conference 3, that is tournament number 13.
                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                        i_Cnt = i_Cnt + 1
                    End If
                Next i_Tm1
                ' With no games for this conference today, neither today's nor yesterday's
                ' schedule is touched for it.
                If i_Cnt > 0 Then
                    ' Unlike the other formats, this one does not test i_Cnt. It runs on every day
                    ' this conference has tournament games and writes only into today's HomeSeed 0
                    ' slot, putting the winner keyed 1 at home and the winner keyed 2 as visitor.
                    If ConferenceList.Item(i_Conf).GetTournType = "4a" Then
                            ' Yesterday's games keyed 1 and 2 are read into i_Tm2 and i_Seed under
                            ' the same keys. If no game of this conference had that HomeSeed
                            ' yesterday, the entry keeps the zeros set at the start of the
                            ' conference.
                            For i_Game = 1 To 2
                                ' Yesterday's results sit one schedule day back, at GameDate -
                                ' 197, so that day must exist in ScheduleList whenever a
                                ' conference has tournament games today.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' The key is matched against yesterday's HomeSeed, so a game
                                    ' is found only while its HomeSeed still equals the key. A
                                    ' slot whose HomeSeed was overwritten with a winner's seed is
                                    ' found under that new value instead. Both sides of And are
                                    ' evaluated here, which costs only extra property reads.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                        ' Only a strictly higher home score picks the home team,
                                        ' so a tie is credited to the visitor.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            ' The home side won, so its team and HomeSeed are
                                            ' stored under key i_Game. For example, if yesterday's
                                            ' game keyed 1 ended 70 to 62 for the home side,
                                            ' i_Tm2(1) gets its Home team and i_Seed(1) gets 1.
                                            i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            ' The visitor won or the score was level, so the
                                            ' visitor's team and VisitorSeed go under the same
                                            ' key. If a visitor with VisitorSeed 4 won the game
                                            ' keyed 1, i_Seed(1) holds 4.
                                            i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                        ' Setting the loop variable to Count ends this For after
                                        ' the current pass, so only the first matching game of
                                        ' yesterday is used for each key.
                                        i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    End If
                                Next i_Tm1
                            Next i_Game
                            'Now, need to assign teams to the final game
                            For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                ' Only today's games of this conference with HomeSeed 0 are
                                ' written. The scan has no early exit, but once a slot is written
                                ' its HomeSeed stops being 0, unless i_Seed(1) was 0. If every
                                ' game of this conference today already has a nonzero HomeSeed,
                                ' nothing matches and the day stays as scheduled.
                                If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                    ' The winner keyed 1 takes the home side of this slot.
                                    ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                    ' The slot's HomeSeed of 0 is overwritten with the winner's
                                    ' own seed, and later rounds find games by reading that value
                                    ' back. After an upset, the game that would have carried
                                    ' HomeSeed 1 carries the seed that beat the 1 seed instead.
                                    ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                    ' The winner keyed 2 takes the visitor side. If no game keyed
                                    ' 2 was found yesterday, team 0 and seed 0 are written here.
                                    ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                    ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                End If
                            Next i_Tm1
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "6a" Then
                            ' Two games today: yesterday's games keyed 3 and 4 are read, and their
                            ' winners become visitors in today's games hosted by seeds 1 and 2.
                            If i_Cnt = 2 Then
                                ' Only keys 3 and 4 are read in this round, because seeds 1 and 2
                                ' already host today's games. Keys 1 and 2 stay at 0 and are never
                                ' read on this day.
                                For i_Game = 3 To 4
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        ' Yesterday's games hosted by seeds 3 and 4 are matched by
                                        ' exact HomeSeed, so those games must still carry 3 and 4.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            ' Stops at the first match, so if yesterday listed two
                                            ' games of this conference keyed 3, only the earlier
                                            ' one in the list counts.
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Walks today's games hosted by seeds 1 and 2, whose home teams
                                ' are already in place from the schedule.
                                For i_Game = 1 To 2
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        ' The match needs HomeSeed exactly equal to 1 or 2. A game
                                        ' with either value is written once, and then the scan
                                        ' ends.
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            ' Key 5 - i_Game pairs game 1 with 4 and game 2 with
                                            ' 3. Only the visitor side is written, and the home
                                            ' side of the game is left as scheduled.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                            ' The seed travels with the team. Seed 2's game gets
                                            ' the seed of whoever won the game keyed 3, for
                                            ' example 6 if a visitor with VisitorSeed 6 won it.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                            ' Ends the scan after the first game found for this
                                            ' host seed.
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 1 Then
                                ' One game today, which is the final. This loop has no early exit,
                                ' so every game of this conference from yesterday is examined.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' Games hosted by 1, 4 or 5 count as the top half and feed the
                                    ' home side of the final. Every other game of this conference
                                    ' feeds the visitor side.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        ' The winner of a top-half game is kept in key 1. With no
                                        ' early exit, a later top-half game in the list would
                                        ' replace it, so exactly one top-half game is expected
                                        ' yesterday.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            ' The visitor of a top-half game won or tied, so that
                                            ' visitor and its VisitorSeed fill key 1.
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' Any other game of this conference from yesterday, such
                                        ' as one hosted by seed 2, supplies the visitor side of
                                        ' the final through key 2.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            ' On the bottom half, a visitor win or a tie stores
                                            ' the visitor and its VisitorSeed in key 2.
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' The final is today's slot for this conference that still has
                                ' HomeSeed 0. Writing it replaces that 0 with i_Seed(1).
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ' The top-half winner goes to the home side, with its own
                                        ' seed written as HomeSeed.
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ' The bottom-half winner goes to the visitor side. A side
                                        ' that found no result yesterday is written as team 0 and
                                        ' seed 0.
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "8a" Then
                            ' Two games today: all four of yesterday's games keyed 1 to 4 are read
                            ' and paired into today's two empty slots.
                            If i_Cnt = 2 Then
                                ' Reads yesterday's four games keyed 1 to 4 by exact HomeSeed. For
                                ' example, if the game keyed 2 was won by a visitor with
                                ' VisitorSeed 7, i_Tm2(2) holds that team and i_Seed(2) holds 7.
                                For i_Game = 1 To 4
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Two passes over today's games. Pass 1 fills the first empty slot
                                ' using keys 1 and 4, and pass 2 fills the next empty slot using
                                ' keys 2 and 3.
                                For i_Game = 1 To 2
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        ' Filling a slot replaces its HomeSeed of 0 with a
                                        ' winner's seed, so the pass for i_Game 2 skips it and
                                        ' finds the next empty slot. If i_Seed(1) is still 0
                                        ' because no result was found, the slot keeps HomeSeed 0
                                        ' and the second pass overwrites it.
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                            ' The home side gets the first key's winner and its
                                            ' seed. With i_Seed(1) = 8 and i_Seed(4) = 5, the slot
                                            ' becomes HomeSeed 8 v VisitorSeed 5.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(i_Game)
                                            ' For i_Game 1 the slot gets winner 1 v winner 4, and
                                            ' for i_Game 2 it gets winner 2 v winner 3. The first
                                            ' winner of each pair takes the home side.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                            ' Ends the scan after one slot, so each pass fills
                                            ' exactly one empty slot of this conference.
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 1 Then
                                ' Every game of this conference from yesterday is sorted into key
                                ' 1 or key 2 by its HomeSeed. Games written by the i_Cnt = 2
                                ' branch carry a winner's seed there, not a fixed slot number.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' Semifinal HomeSeed values were copied from the winners'
                                    ' seeds, so the top-half semifinal can carry 1, 8, 4 or 5. Any
                                    ' of these sends its winner to the home side of the final.
                                    ' Every other game of this conference from yesterday is sent
                                    ' to the visitor side, and if more than one matches on a side,
                                    ' the last one scanned is kept.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        ' For example, a game with HomeSeed 8 won by its visitor
                                        ' puts that visitor into key 1 with its VisitorSeed. The
                                        ' visitor's seed, not 8, then becomes the final's
                                        ' HomeSeed.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' A game whose HomeSeed is outside the top-half set, such
                                        ' as 2, 3, 6 or 7, is scored here and feeds the visitor
                                        ' side of the final.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Writes the final into the slot of this conference that still has
                                ' HomeSeed 0, as in the "8a" and "6a" finals.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ' The visitor side and its seed come from key 2, which is
                                        ' 0 if no bottom-half game was found yesterday.
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "8b" Then
                            ' This format has two days with two games each. The check below on
                            ' seed 1 tells them apart.
                            If i_Cnt = 2 Then
                                ' Starts by assuming that today has no game hosted by seed 1. The
                                ' scan below clears the flag if it finds one.
                                ReDo = True
                                ' This scan has no early exit. It only records whether any game of
                                ' this conference today has HomeSeed 1.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    ' Both HomeSeed and the tournament number must match, so a
                                    ' seed-1 game from another conference does not change the
                                    ' flag.
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 1 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ReDo = False
                                    End If
                                Next i_Tm1
                                ' If today has no game hosted by seed 1, this is the earlier of
                                ' the two days with two games, and yesterday's games keyed 5 and 6
                                ' feed the games hosted by 3 and 4. If today does have a game
                                ' hosted by seed 1, the semifinal branch below runs instead.
                                If ReDo = True Then
                                    ' On this earlier day, only keys 5 and 6 are read. Keys 1 to 4
                                    ' stay at 0 and are not used until the next two-game day.
                                    For i_Game = 5 To 6
                                        For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                                If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                    i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                    i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                                Else
                                                    i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                    i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                                End If
                                                i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                            End If
                                        Next i_Tm1
                                    Next i_Game
                                    ' Walks today's games hosted by seeds 3 and 4. Their home side
                                    ' stays as scheduled and only the visitor side is written.
                                    For i_Game = 3 To 4
                                        For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                            If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                                ' Key 9 - i_Game gives game 3 v winner keyed 6 and
                                                ' game 4 v winner keyed 5.
                                                ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(9 - i_Game)
                                                ' The seed is written along with the team. For
                                                ' example, if a visitor with VisitorSeed 11 won the
                                                ' game keyed 6, seed 3's game gets VisitorSeed 11.
                                                ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(9 - i_Game)
                                                ' Ends the scan once the game for this host seed is
                                                ' written.
                                                i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                            End If
                                        Next i_Tm1
                                    Next i_Game
                                Else
                                    ' Semifinal day: yesterday's games keyed 3 and 4 feed today's
                                    ' games hosted by 1 and 2.
                                    For i_Game = 3 To 4
                                        ' Yesterday's games hosted by 3 and 4 still carry those
                                        ' HomeSeed values, because the earlier two-game day wrote
                                        ' only their visitor side, so an exact match finds them.
                                        For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                                If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                    i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                    i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                                Else
                                                    i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                    i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                                End If
                                                i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                            End If
                                        Next i_Tm1
                                    Next i_Game
                                    ' Walks today's games hosted by seeds 1 and 2. Their home side
                                    ' is already set, and only a visitor is added.
                                    For i_Game = 1 To 2
                                        For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                            If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                                ' Seed 1 gets the winner keyed 4 and seed 2 the
                                                ' winner keyed 3, filling the visitor side only.
                                                ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                                ' The visitor's seed comes from the same key as the
                                                ' team. It can differ from the key, for example 6
                                                ' when the key-3 game was won by seed 6.
                                                ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                                i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                            End If
                                        Next i_Tm1
                                    Next i_Game
                                End If
                            ElseIf i_Cnt = 1 Then
                                ' The final reads every game of this conference from yesterday.
                                ' The semifinals hosted by 1 and 2 keep HomeSeed 1 and 2 from the
                                ' schedule, so seed 1's game is in the top-half set and seed 2's
                                ' game is not.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' The top-half set matches the one used for "8a", because
                                    ' semifinal HomeSeed values can be any seed from that half.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Fills the empty final slot of this conference with key 1 at home
                                ' and key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "9a" Then
                            ' Four games today: only yesterday's game keyed 8 is read. Today's
                            ' other three games are not touched by this branch.
                            If i_Cnt = 4 Then
                                ' Reads only the game keyed 8 and stops at the first match. Keys 1
                                ' to 7 stay at 0 on this day.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(8) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(8) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(8) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(8) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                        i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    End If
                                Next
                                ' Walks today's games to find the one hosted by seed 1.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    ' The winner keyed 8 becomes the visitor of the game hosted by
                                    ' seed 1. Only the first such game is written.
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 1 Then
                                        ' The home side and HomeSeed 1 are left as they are, so
                                        ' the next day's exact-match read still finds this game
                                        ' under key 1.
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(8)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(8)
                                        i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                    End If
                                Next
                            ElseIf i_Cnt = 2 Then
                                ' Two games today: as in "8a", four results keyed 1 to 4 fill two
                                ' empty slots, giving 1 v 4 and 2 v 3.
                                For i_Game = 1 To 4
                                    ' Keys 1 to 4 are matched by exact HomeSeed. Seed 1's game
                                    ' still has HomeSeed 1, because the four-game day wrote only
                                    ' its visitor, and the games hosted by 2, 3 and 4 were not
                                    ' written at all.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Pass 1 pairs keys 1 and 4 in the first empty slot, and pass 2
                                ' pairs keys 2 and 3 in the next one.
                                For i_Game = 1 To 2
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                            ' The home side of each slot gets its first key's
                                            ' winner. Its seed becomes the slot's HomeSeed, which
                                            ' the final then uses to sort the slot into a half.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 1 Then
                                ' The final scans every game of this conference from yesterday
                                ' without an early exit and sorts each one into key 1 or key 2 by
                                ' HomeSeed.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' The top half also includes 9, because the winner that came
                                    ' through the game keyed 8 may be seed 9. That winner's seed
                                    ' then became the semifinal's HomeSeed.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 9 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' A semifinal whose HomeSeed is outside {1, 8, 9, 4, 5},
                                        ' such as 2 or 7, supplies the visitor side of the final.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Writes the final into this conference's empty slot, putting key
                                ' 1 at home and key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "9b" Then
                            ' As with "8b", the seed-1 check separates the two days on which this
                            ' conference has two games.
                            If i_Cnt = 2 Then
                                ' Same starting assumption as "8b": no seed-1 game today until the
                                ' scan below finds one.
                                ReDo = True
                                ' The scan runs over all of today's games, and any game of this
                                ' conference hosted by seed 1 sets the flag to False.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 1 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ReDo = False
                                    End If
                                Next i_Tm1
                                ' When no seed-1 game exists today, this is the earlier two-game
                                ' day, and yesterday's single-elimination results feed today's
                                ' games.
                                If ReDo = True Then
                                    ' Keys 4, 5 and 6 are read. Key 6 feeds the game hosted by
                                    ' seed 3, and keys 4 and 5 meet in the empty slot.
                                    For i_Game = 4 To 6
                                        ' Keys 4, 5 and 6 are matched by exact HomeSeed, and each
                                        ' search stops at its first match. Keys 1 to 3 stay at 0.
                                        For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                                If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                    i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                    i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                                Else
                                                    i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                    i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                                End If
                                                i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                            End If
                                        Next i_Tm1
                                    Next i_Game
                                    ' This scan has no early exit. Every game hosted by seed 3 and
                                    ' every empty slot of this conference today is written.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        ' Seed 3's game keeps its home side and is given the
                                        ' winner keyed 6 as its visitor.
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 3 Then
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(6)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(6)
                                        ElseIf ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                            ' The winner keyed 4 takes the home side and the
                                            ' winner keyed 5 the visitor side. The slot's HomeSeed
                                            ' becomes i_Seed(4).
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(4)
                                            ' For example, if the winner keyed 4 carried seed 9,
                                            ' this slot's HomeSeed becomes 9. The next day
                                            ' therefore cannot find this game by HomeSeed 4 and
                                            ' has to use its catch-all branch.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(4)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5)
                                        End If
                                    Next i_Tm1
                                Else
                                    ' Yesterday's game hosted by seed 3 fills key 3. Any other
                                    ' game of this conference from yesterday fills key 4, and if
                                    ' there are several, the last one scanned is kept.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        ' One pass over yesterday sorts each game of this
                                        ' conference into key 3 or key 4, with no early exit.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 3 Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                ' Seed 3's game was won at home, so key 3 keeps its
                                                ' team and HomeSeed 3.
                                                i_Tm2(3) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(3) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(3) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(3) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                        ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                            ' No HomeSeed test is made here. Whatever game is not
                                            ' hosted by seed 3 is taken as the key-4 game, which
                                            ' includes the slot filled the day before under the
                                            ' winner's seed.
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                        End If
                                    Next i_Tm1
                                    ' Seed 1 gets the winner keyed 4 (5 - 1) and seed 2 the winner
                                    ' keyed 3 (5 - 2), as visitors.
                                    For i_Game = 1 To 2
                                        ' Walks today's games hosted by seeds 1 and 2, which keep
                                        ' their home side from the schedule.
                                        For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                            If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                                ' Each host seed gets its visitor from key 5 -
                                                ' i_Game, and the visitor's seed is written with it.
                                                ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                                ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                                i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                            End If
                                        Next i_Tm1
                                    Next i_Game
                                End If
                            ElseIf i_Cnt = 1 Then
                                ' The final scans all of yesterday's games of this conference,
                                ' with no early exit, and sorts them by HomeSeed.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' The top-half set includes 8 and 9 in the same way as for
                                    ' "9a".
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 9 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' A semifinal whose HomeSeed is not in the top-half set,
                                        ' for example seed 2's game, feeds the visitor side.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Fills this conference's empty final slot with key 1 at home and
                                ' key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "10a" Then
                            ' Three games today: yesterday's games keyed 5, 6 and 7 are read.
                            If i_Cnt = 3 Then
                                ' Keys 5, 6 and 7 are read by exact HomeSeed. Keys 1 to 4 stay at
                                ' 0 on this three-game day.
                                For i_Game = 5 To 7
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Walks today's games hosted by seeds 2, 3 and 4. Each one keeps
                                ' its home side and only receives a visitor.
                                For i_Game = 2 To 4
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            ' Key 9 - i_Game gives game 2 v winner keyed 7, game 3
                                            ' v winner keyed 6, and game 4 v winner keyed 5. The
                                            ' game hosted by seed 1 is not touched on this day.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(9 - i_Game)
                                            ' The seed travels with the team. For example, game 2
                                            ' gets i_Seed(7), which is 10 if a visitor with
                                            ' VisitorSeed 10 won the game keyed 7.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(9 - i_Game)
                                            ' Ends the scan once this host seed's game is written.
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 2 Then
                                ' Two games today: the winners keyed 2, 3 and 4 are read. The game
                                ' hosted by seed 1 keeps its own home side and takes the winner
                                ' keyed 4.
                                For i_Game = 2 To 4
                                    ' Keys 2, 3 and 4 are matched exactly. Those games still carry
                                    ' HomeSeed 2, 3 and 4, because the three-game day wrote only
                                    ' their visitors.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' This scan has no early exit, so it writes both the game hosted
                                ' by seed 1 and the empty slot in one pass.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    ' The game hosted by seed 1 keeps its home side and HomeSeed 1
                                    ' and gets the winner keyed 4 as visitor.
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 1 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(4)
                                        ' The visitor's seed comes from key 4 along with the team.
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(4)
                                    ElseIf ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ' The empty slot gets winner keyed 2 at home v winner
                                        ' keyed 3.
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(2)
                                        ' The slot's HomeSeed becomes i_Seed(2), for example 7 if
                                        ' seed 7 won the game keyed 2. Since 7 is not in the
                                        ' final's top-half set, this game then feeds the visitor
                                        ' side of the final.
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(3)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(3)
                                    End If
                                Next i_Tm1

                            ElseIf i_Cnt = 1 Then
                                ' The final scans yesterday's games of this conference with no
                                ' early exit. Seed 1's game keeps HomeSeed 1 and so always lands
                                ' in key 1.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' The top-half set includes 10, because the winner that came
                                    ' into seed 1's game and then won there may carry seed 10 onto
                                    ' the semifinal.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 10 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' Games outside the top-half set, such as the slot that
                                        ' took key 2's seed, are scored into key 2.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Fills this conference's empty final slot with key 1 at home and
                                ' key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "10b" Then
                            ' Four games today: only yesterday's games keyed 7 and 8 are read.
                            If i_Cnt = 4 Then
                                ' Only keys 7 and 8 are read, by exact HomeSeed. Keys 1 to 6 stay
                                ' at 0 on this four-game day.
                                For i_Game = 7 To 8
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Walks today's games hosted by seeds 1 and 2. The other two games
                                ' of the day are not written by this branch.
                                For i_Game = 1 To 2
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            ' Seed 1 gets the winner keyed 8 (9 - 1) and seed 2
                                            ' the winner keyed 7 (9 - 2). Today's other games are
                                            ' left as scheduled.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(9 - i_Game)
                                            ' The seed goes with the team. For example, if a
                                            ' visitor with VisitorSeed 10 won the game keyed 7,
                                            ' seed 2's game gets VisitorSeed 10.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(9 - i_Game)
                                            ' Ends the scan after the first game with this host
                                            ' seed.
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 2 Then
                                ' Two games today: as in "8a", the four results keyed 1 to 4 fill
                                ' two empty slots with 1 v 4 and 2 v 3.
                                For i_Game = 1 To 4
                                    ' Keys 1 to 4 are matched by exact HomeSeed. Seeds 1 and 2
                                    ' kept their HomeSeed because the four-game day wrote only
                                    ' their visitors, and the games hosted by 3 and 4 were not
                                    ' written.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Pass 1 fills the first empty slot with keys 1 and 4, and pass 2
                                ' fills the next with keys 2 and 3.
                                For i_Game = 1 To 2
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                            ' Each slot's HomeSeed becomes the home winner's seed.
                                            ' The final uses that value to sort the slot into a
                                            ' half.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 1 Then
                                ' The top-half set for this format is {1, 8, 9, 4, 5}. A slot
                                ' filled from key 1 carries one of those seeds, so it feeds the
                                ' home side. A slot with HomeSeed such as 2, 3 or 7 feeds the
                                ' visitor side.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 9 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' Any other game of this conference from yesterday is
                                        ' scored into key 2. With no early exit, the last such
                                        ' game in the list wins out.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Fills the empty final slot of this conference with key 1 at home
                                ' and key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "11a" Or ConferenceList.Item(i_Conf).GetTournType = "11b" Then
                            ' Both "11a" and "11b" share this logic. With four games today,
                            ' yesterday's games keyed 6, 7 and 8 are read.
                            If i_Cnt = 4 Then
                                ' Keys 6, 7 and 8 are read by exact HomeSeed, and each search
                                ' stops at its first match. Keys 1 to 5 stay at 0.
                                For i_Game = 6 To 8
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Walks today's games hosted by seeds 1, 2 and 3. Each keeps its
                                ' home side and receives only a visitor.
                                For i_Game = 1 To 3
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            ' Games hosted by 1, 2 and 3 get the winners keyed 8,
                                            ' 7 and 6. The game hosted by seed 4 is not touched.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(9 - i_Game)
                                            ' The visitor's seed comes from key 9 - i_Game. For
                                            ' example, seed 1's game gets i_Seed(8), which differs
                                            ' from 8 when the game keyed 8 was won by its visitor.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(9 - i_Game)
                                            ' Ends the scan after the first game with this host
                                            ' seed.
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 2 Then
                                ' Two games today: the same 1 v 4 and 2 v 3 fill as "8a".
                                For i_Game = 1 To 4
                                    ' Keys 1 to 4 are matched exactly. Seeds 1 to 3 kept their
                                    ' HomeSeed because only their visitors were written, and seed
                                    ' 4's game was not touched on the four-game day.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Pass 1 pairs keys 1 and 4 in the first empty slot, and pass 2
                                ' pairs keys 2 and 3 in the next.
                                For i_Game = 1 To 2
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 1 Then
                                ' The final scans yesterday's games of this conference with no
                                ' early exit and sorts each one into key 1 or key 2.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' The top-half set includes 8 and 9 because semifinal HomeSeed
                                    ' values come from the winners' seeds.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 9 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' A semifinal whose HomeSeed is not in the top-half set,
                                        ' such as 2, 3, 6 or 7, is scored into key 2 for the
                                        ' visitor side.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Fills this conference's empty final slot, putting key 1 at home
                                ' and key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "12a" Or ConferenceList.Item(i_Conf).GetTournType = "12b" Then
                            ' Both "12a" and "12b" share this logic. With four games today,
                            ' yesterday's games keyed 5 to 8 are read.
                            If i_Cnt = 4 Then
                                ' Keys 5 to 8 are read by exact HomeSeed, and each search stops at
                                ' its first match. Keys 1 to 4 stay at 0 on this day.
                                For i_Game = 5 To 8
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Walks today's games hosted by seeds 1 to 4. Each one keeps its
                                ' home side and receives a visitor from keys 8 down to 5.
                                For i_Game = 1 To 4
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            ' Games hosted by 1 to 4 get the winners keyed 8, 7, 6
                                            ' and 5, as visitors.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(9 - i_Game)
                                            ' The visitor's seed comes with the team. For example,
                                            ' if a visitor with VisitorSeed 12 won the game keyed
                                            ' 5, seed 4's game gets VisitorSeed 12.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(9 - i_Game)
                                            ' Ends the scan after the first game with this host
                                            ' seed.
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 2 Then
                                ' Keys 1 to 4 are matched exactly. All four games still carry
                                ' HomeSeed 1 to 4, because the four-game day wrote only their
                                ' visitor side.
                                For i_Game = 1 To 4
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Pass 1 fills the first empty slot with keys 1 and 4, and pass 2
                                ' fills the next with keys 2 and 3. Each slot's HomeSeed becomes
                                ' its home winner's seed.
                                For i_Game = 1 To 2
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 1 Then
                                ' The final scans yesterday's games of this conference with no
                                ' early exit. The top-half set {1, 8, 9, 4, 5, 12} covers every
                                ' seed that can reach the slot filled from key 1.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' The top-half set includes 12, since the winner coming
                                    ' through the game keyed 5 may be seed 12.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 9 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 5 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 12) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' A semifinal with any other HomeSeed, such as 2, 3, 6, 7,
                                        ' 10 or 11, is scored into key 2 for the visitor side.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Fills this conference's empty final slot with key 1 at home and
                                ' key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    ElseIf ConferenceList.Item(i_Conf).GetTournType = "13a" Then
                            ' Four games today: yesterday's games keyed 4 to 8 are read. Key 4 is
                            ' needed because the 4 seed may be placed through an empty slot rather
                            ' than hosting a scheduled game.
                            If i_Cnt = 4 Then
                                ' Each key from 4 to 8 is searched by exact HomeSeed and stops at
                                ' its first match. Keys 1 to 3 stay at 0 on this day.
                                For i_Game = 4 To 8
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' Four passes, one for each host seed from 1 to 4. On each pass
                                ' the first matching game gets its visitor from key 9 - i_Game.
                                For i_Game = 1 To 4
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            ' Key 9 - i_Game pairs 1 v 8, 2 v 7, 3 v 6 and 4 v 5.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(9 - i_Game)
                                            ' The seed is written with the team. For example, if
                                            ' the game keyed 8 was won by a visitor with
                                            ' VisitorSeed 9, seed 1's game gets VisitorSeed 9.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(9 - i_Game)
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        ElseIf ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 And i_Game = 4 Then
                                            ' The empty slot gets the winner keyed 4 at home. Its
                                            ' HomeSeed becomes that winner's seed, for example 13
                                            ' after an upset, which the next day has to allow for.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(4)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(4)
                                            ' On this pass 9 - i_Game is 5, so the visitor is the
                                            ' winner keyed 5.
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(9 - i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(9 - i_Game)
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 2 Then
                                ' Two games today: keys 1 to 3 are found by exact HomeSeed. Key 4
                                ' needs the wider search that follows.
                                For i_Game = 1 To 3
                                    ' Keys 1 to 3 still carry HomeSeed 1 to 3, because the
                                    ' four-game day wrote only their visitors, so an exact match
                                    ' finds them.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = i_Game Then
                                            If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                            Else
                                                i_Tm2(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                                i_Seed(i_Game) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                            End If
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                                ' A separate scan finds the key-4 game under either value it can
                                ' carry, and stops at its first match.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' On the earlier day, the winner of the 4 v 13 game was
                                    ' written into a HomeSeed 0 slot under its own seed. That game
                                    ' therefore now carries HomeSeed 4 or HomeSeed 13, depending
                                    ' on who won, and both are tested to find it.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 13) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(4) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                        ' Stops at the first match, so only one game can fill key
                                        ' 4.
                                        i_Tm1 = ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    End If
                                Next
                                ' The two empty slots get 1 v 4 and 2 v 3, with the first of each
                                ' pair at home.
                                For i_Game = 1 To 2
                                    ' Pass 1 fills the first empty slot with keys 1 and 4, and
                                    ' pass 2 fills the next with keys 2 and 3. Each slot's
                                    ' HomeSeed becomes its home winner's seed.
                                    For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                        If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(5 - i_Game)
                                            ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(5 - i_Game)
                                            i_Tm1 = ScheduleList.Item(League.GameDate - 196).Count
                                        End If
                                    Next i_Tm1
                                Next i_Game
                            ElseIf i_Cnt = 1 Then
                                ' The final scans yesterday's games of this conference with no
                                ' early exit. If more than one game lands in a key, the last one
                                ' in the list wins out.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 1 - 196).Count
                                    ' Every seed that can reach the top-half semifinal as its
                                    ' HomeSeed is listed. Every other game of this conference from
                                    ' yesterday goes to the visitor side of the final.
                                    If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And (ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 1 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 8 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 9 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 4 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 6 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 12 Or ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed = 13) Then
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(1) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    ElseIf ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 Then
                                        ' Games with any other HomeSeed, for example 2, 3 or 7,
                                        ' are scored into key 2 and feed the visitor side.
                                        If ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeScore > ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorScore Then
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Home
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).HomeSeed
                                        Else
                                            i_Tm2(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).Visitor
                                            i_Seed(2) = ScheduleList.Item(League.GameDate - 1 - 196).Item(i_Tm1).VisitorSeed
                                        End If
                                    End If
                                Next i_Tm1
                                ' Fills this conference's empty final slot with key 1 at home and
                                ' key 2 as visitor.
                                For i_Tm1 = 1 To ScheduleList.Item(League.GameDate - 196).Count
                                    If ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).TournamentNumber = ConferenceList.Item(i_Conf).ConferenceID + 10 And ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = 0 Then
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Home = i_Tm2(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).HomeSeed = i_Seed(1)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).Visitor = i_Tm2(2)
                                        ScheduleList.Item(League.GameDate - 196).Item(i_Tm1).VisitorSeed = i_Seed(2)
                                    End If
                                Next i_Tm1
                            End If
                    End If
                End If
            End If
        Next i_Conf

        'Make sure all human teams play their games
        For i_Tm1 = 1 To TeamList.Count
            ' Or evaluates both sides, so both coach lookups always run. The team is handled if
            ' either coach found is human.
            If CoachList.Item(TeamList.Item(i_Tm1).GetCoachID(1)).IsHuman = True Or CoachList.Item(TeamList.Item(i_Tm1).GetCoachID(TeamList.Item(i_Tm1).GetAssignedCoach(2))).IsHuman = True Then
                ' This is the same schedule day the bracket code above just filled, so today's
                ' games already carry the teams advanced from yesterday.
                i_Rd = League.GameDate - 196
                ' i_Score walks today's games by index here and does not hold a score.
                For i_Score = 1 To ScheduleList.Item(i_Rd).Count
                    ' Non-tournament games are never rated by this loop.
                    If ScheduleList.Item(i_Rd).Item(i_Score).Tournament = True Then
                        ' A tournament game is assumed rateable until the conference-day limit
                        ' below rules it out.
                        i_Tm3 = True
                        ' i_Cnt is reused here as a schedule-day limit that depends on the team's
                        ' conference prestige. Its game count from the bracket code is no longer
                        ' needed once the conference loop is done.
                        If ConferenceList.Item(TeamList.Item(i_Tm1).ConferenceID).Prestige <= 23 Then
                            ' Prestige 23 or lower gives a limit of 109, so the team's own
                            ' conference games are skipped up to GameDate 305 and rated from 306
                            ' on. The limit depends only on the team's conference but is worked
                            ' out again for each game, with the same result each time.
                            i_Cnt = 109
                        ElseIf ConferenceList.Item(TeamList.Item(i_Tm1).ConferenceID).Prestige <= 39 Then
                            ' Prestige from 24 to 39 gives a limit of 111.
                            i_Cnt = 111
                        ElseIf ConferenceList.Item(TeamList.Item(i_Tm1).ConferenceID).Prestige <= 59 Then
                            ' Prestige from 40 to 59 gives a limit of 114, so own-conference games
                            ' are rated from GameDate 311 on.
                            i_Cnt = 114
                        Else
                            ' Prestige of 60 or more gives the latest limit, 117, so
                            ' own-conference games are rated only from GameDate 314 on.
                            i_Cnt = 117
                        End If
                        ' Only games of the team's own conference tournament are held back by the
                        ' limit. Games of any other tournament that the team appears in are rated
                        ' on any day.
                        If ScheduleList.Item(i_Rd).Item(i_Score).TournamentNumber = ConferenceList.Item(TeamList.Item(i_Tm1).ConferenceID).ConferenceID + 10 Then
                            ' Since i_Rd is GameDate - 196, this skips the game while i_Rd is at
                            ' most i_Cnt. For example, with prestige 30 the limit is 111, so the
                            ' game is skipped up to GameDate 307 and rated from 308 on.
                            If League.GameDate <= i_Cnt + 196 Then
                                ' The game is skipped for rating today but is still left in the
                                ' schedule.
                                i_Tm3 = False
                            End If
                        End If
                    Else
                        ' A game with Tournament not set is never rated by this pass.
                        i_Tm3 = False
                    End If
                    ' Only tournament games that passed the day limit get here, and each one is
                    ' then checked for the team's side.
                    If i_Tm3 = True Then
                        ' A team found on neither side of the game leaves i_Opp at 0.
                        If ScheduleList.Item(i_Rd).Item(i_Score).Home = TeamList.Item(i_Tm1).TeamID Then
                            ' The team is at home, so its opponent is the visitor.
                            i_Opp = ScheduleList.Item(i_Rd).Item(i_Score).Visitor
                        ElseIf ScheduleList.Item(i_Rd).Item(i_Score).Visitor = TeamList.Item(i_Tm1).TeamID Then
                            ' The team is the visitor, so its opponent is the home team.
                            i_Opp = ScheduleList.Item(i_Rd).Item(i_Score).Home
                        Else
                            ' The game does not involve this team, so it is left unrated for this
                            ' team.
                            i_Opp = 0
                        End If
                        ' A slot filled with team 0, because no result was found yesterday, never
                        ' reaches RatePlayers either.
                        If i_Opp > 0 Then
                            ' Called with the team's TeamID and then its opponent. A game between
                            ' two teams that both have a human coach is reached once from each
                            ' team's pass, so it is called twice, once from each side.
                            RatePlayers(TeamList.Item(i_Tm1).TeamID, i_Opp)
                        End If
                    End If
                Next i_Score
            End If
        Next i_Tm1
        ' This is set only after every conference bracket and every human team's game for today
        ' has been handled.
        g_iProgress = 1
    End Sub
End Class
