' Turns a named game event into play-by-play text in GameLog, choosing among several stock
' phrasings at random. Names are looked up at call time from shared state: the team indexes
' GameStatus.Possession and GameStatus.Defenders select a side, and the court slots
' PlayerWithBall, PotentialAssistBy, HelpNeeded, Blocker and FastBreakDefender select a player in
' OnCourt, while GameTeams supplies school names. Many events also call ChangeMomentum. The
' fast-break and kicked-ball events write back to GameStatus (BallPosition, ShotClock), so the
' routine does more than log. Because nothing is cached, the caller must set possession and the
' relevant slots before calling, since the text describes whatever state exists at that moment.
Option Strict Off
Option Explicit On

Partial Public Class CSimEngine

    ''' <summary>
    ''' Topic is matched by plain string equality against a fixed chain of event names. A Topic that
    ''' matches none of them falls through every ElseIf, so the sub returns without writing a line,
    ''' changing momentum or touching GameStatus. Each branch reads OnCourt(team, slot) with CInt on
    ''' both indexes, so the team and slot fields in GameStatus and the slot fields on this class
    ''' must hold valid array indexes whenever a branch that uses them runs.
    ''' </summary>
    Private Sub WriteGameLogPhrase(ByVal Topic As String)
        'This sub helps add some variety to the game log by having some stock phrases for the events that need them
        'There are variable statements for the shots and the general plays to allow for actions by all positions in the key
        'Foul statements are generic enough that most give an example that players should readily understand.

        Dim Sel As Short

        'First we randomly choose one of the phrases
        If Topic = "Made2" Or Topic = "Made3" Or Topic = "Missed" Then
            ' Rnd returns a value in [0, 1), so 20 * Rnd() lies in [0, 20), Int truncates it to
            ' 0..19, and adding 1 gives Sel from 1 to 20 with equal odds. For example, Rnd() =
            ' 0.43 gives Int(8.6) + 1 = 9. Only these three topics draw from twenty, and their
            ' chains test 1 through 19 with Else catching 20.
            Sel = Int(20 * Rnd()) + 1
        Else
            ' Every other topic draws Sel from 1 to 5: the chains test 1 through 4 and Else
            ' catches 5. Some topics later overwrite Sel (FBMake, FBMakewPass, and Made2 near the
            ' basket), so the drawn value is not always the phrasing that gets written.
            Sel = Int(5 * Rnd()) + 1
        End If

        'Then we assign the best phrase to each game situation and send it to the game log

        If Topic = "JumpBall" Then
            ' Possession must already hold the team that won the tip, because every phrasing
            ' credits that side. Slot 5 on each side is read as the jumper, and phrasing 1 also
            ' names slot 1 of the winning team as the player the ball is tipped to. No momentum
            ' changes on a jump ball.
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), 5).LastName + " tips the ball back to " + OnCourt(CInt(GameStatus.Possession), 1).LastName + " for " + GameTeams(CInt(GameStatus.Possession)).SchoolName)
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), 5).PlayerName + " wins the jump for " + GameTeams(CInt(GameStatus.Possession)).SchoolName)
            ElseIf Sel = 3 Then
                GameLog.WriteLine(GameTeams(CInt(GameStatus.Possession)).SchoolName + " wins the jump ball")
            ElseIf Sel = 4 Then
                ' This is the only JumpBall phrasing that reads the Defenders side, where it names
                ' the losing team's slot 5 player.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), 5).PlayerName + " outjumps " + OnCourt(CInt(GameStatus.Defenders), 5).PlayerName + " to win the tip off")
            Else
                GameLog.WriteLine("The ball goes up...and " + GameTeams(CInt(GameStatus.Possession)).SchoolName + " gets control of the ball")
            End If
        ElseIf Topic = "Inbound" Then
            If Sel = 1 Then
                ' PlayerWithBall must already point at the receiver of the inbound pass. No
                ' inbounder is named in any phrasing, so PotentialAssistBy is not read here.
                GameLog.WriteLine("The ball is inbounded to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " gets the inbounds pass")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(GameTeams(CInt(GameStatus.Possession)).SchoolName + " inbounds the ball")
            ElseIf Sel = 4 Then
                GameLog.WriteLine("The ball is passed in to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " takes the inbounds pass")
            End If
        ElseIf Topic = "BallUp" Then
            If Sel = 1 Then
                ' Names only the ball handler on the Possession side. Bringing the ball up changes
                ' neither momentum nor any GameStatus field.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " brings the ball over half court")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " dribbles the ball over half court")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " brings it across the timeline")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " dribbles it up to the top of the key")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " advances the ball past midcourt")
            End If
        ElseIf Topic = "Outlet" Then
            If Sel = 1 Then
                ' PotentialAssistBy is the passer and PlayerWithBall the receiver, both on the
                ' Possession side, so the ball must already have been moved to the receiver before
                ' this call. The five phrasings differ only in word order and in whether the full
                ' name or last name is used.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " sends the outlet pass to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " outlets the ball to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " passes it over to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " receives the outlet pass from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName)
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " sends the outlet pass to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            End If
        ElseIf Topic = "PressPass" Then
            If Sel = 1 Then
                ' Uses the same passer/receiver roles as Outlet and also writes text only.
                ' Phrasings 3 and 4 are worded almost exactly like their Outlet counterparts.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " sends the pass to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " passes the ball to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " passes it over to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " receives the pass from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName)
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " sends the pass to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            End If
        ElseIf Topic = "DribbleStolen" Then
            ' Momentum goes to the Defenders before the line is written. Possession must still be
            ' the team that lost the ball: the victim is read on the Possession side at
            ' PlayerWithBall and the stealer on the Defenders side at HelpNeeded. If possession
            ' were swapped before this call, the two names would come out reversed.
            ChangeMomentum(GameStatus.Defenders, 2)
            If Sel = 1 Then
                ' HelpNeeded is used as the Defenders slot for the player making the play. The
                ' same slot also names the fouler under Foul and the blocker under Blocked, so it
                ' must be set to the right defender before any of these topics.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " rips the ball from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + "!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + " steals the dribble!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " makes a great defensive play and takes the ball from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " has the ball stripped by " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + "!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " steals the ball from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "!")
            End If
        ElseIf Topic = "PassStolen" Then
            ' Follows the same ordering rule as DribbleStolen, with momentum of 2 to the
            ' Defenders. The victim named here is the passer at PotentialAssistBy rather than
            ' PlayerWithBall, and the intended receiver is never mentioned.
            ChangeMomentum(GameStatus.Defenders, 2)
            If Sel = 1 Then
                ' The stealer is read from HelpNeeded on the Defenders side, and the passer from
                ' PotentialAssistBy on the Possession side.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " steals the pass from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + "!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + " intercepts the pass!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + " steps in and picks off the pass from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + "!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + "'s pass was stolen by " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + "!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + " picks off the bad pass!")
            End If
        ElseIf Topic = "TenSeconds" Then
            ' Sends momentum of 1 to the Defenders. Phrasings 1 and 5 are the same sentence, so
            ' that line appears with odds of two in five. Phrasings 2 and 3 name a school from
            ' opposite sides: the forcing team and the offending team.
            ChangeMomentum(GameStatus.Defenders, 1)
            If Sel = 1 Then
                GameLog.WriteLine("The referee calls a ten second violation!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(GameTeams(CInt(GameStatus.Defenders)).SchoolName + " forces a ten second violation!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(GameTeams(CInt(GameStatus.Possession)).SchoolName + " is whistled for a ten second violation!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(GameTeams(CInt(GameStatus.Possession)).SchoolName + " is whistled for a backcourt violation!")
            Else
                GameLog.WriteLine("The referee calls a ten second violation!")
            End If
        ElseIf Topic = "BadPass" Then
            ' Sends momentum of 1 to the Defenders for a turnover out of bounds. PotentialAssistBy
            ' is the passer and PlayerWithBall the intended receiver, both still on the Possession
            ' side, so possession must not have changed yet.
            ChangeMomentum(GameStatus.Defenders, 1)
            If Sel = 1 Then
                ' This phrasing puts the blame on the receiver for not handling the pass.
                ' Phrasings 2 to 4 blame the passer, and phrasing 5 names nobody.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " can't handle the pass from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName)
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " throws a terrible pass over the head of " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            ElseIf Sel = 3 Then
                GameLog.WriteLine("Whoa! That was a horrible pass out of bounds by " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName)
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + "'s pass for " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " sails out of bounds")
            Else
                GameLog.WriteLine("That pass is in the seats, folks!")
            End If
        ElseIf Topic = "BadDribble" Then
            ' Sends momentum of 1 to the Defenders. Only the ball handler on the Possession side
            ' is named, so this must be called before possession changes. Four phrasings report
            ' traveling and the fifth reports palming.
            ChangeMomentum(GameStatus.Defenders, 1)
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is whistled for traveling!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine("Traveling violation called on " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " has been called for traveling!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " took too many steps there!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is whistled for palming the ball!")
            End If
        ElseIf Topic = "BadShotDribble" Then
            ' Covers a shot waved off for traveling and sends momentum of 1 to the Defenders. The
            ' sub changes no score, possession or ball position here; only momentum and the log
            ' are affected.
            ChangeMomentum(GameStatus.Defenders, 1)
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " misses the shot...but there's a whistle. The ref says he traveled!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine("The ref blows the whistle. He says " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " moved his pivot foot!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + "'s shot goes up...but its not going to count - traveling has been called!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " puts one in....NO! The ref is waiving off the basket and calling a travel.")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is called for a traveling violation!")
            End If
        ElseIf Topic = "Foul" Then
            ' A defensive foul is charged in the text to the Defenders player at HelpNeeded, and
            ' momentum does not change. The count is read directly from OnCourtStats when the sub
            ' runs, so the printed number includes this foul only if the caller has already added
            ' it.
            If Sel = 1 Then
                ' The vbCrLf inside this single WriteLine splits the entry into two log lines:
                ' first the call, then the running count. For example, if Fouls holds 3, the
                ' second line reads "That is foul number 3 on him".
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " is whistled for the foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(HelpNeeded)).Fouls) + " on him")
            ElseIf Sel = 2 Then
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " commits the foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(HelpNeeded)).Fouls) + " on him")
            ElseIf Sel = 3 Then
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + " is whistled for the foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(HelpNeeded)).Fouls) + " on him")
            ElseIf Sel = 4 Then
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + " commits the foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(HelpNeeded)).Fouls) + " on him")
            Else
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " is going to be charged with that foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(HelpNeeded)).Fouls) + " on him")
            End If
        ElseIf Topic = "OffFoul" Then
            ' The foul belongs to the ball handler on the Possession side, but momentum of 1 goes
            ' to the Defenders. Possession must therefore not have been swapped before this call.
            ' The count comes from that player's OnCourtStats entry.
            ChangeMomentum(GameStatus.Defenders, 1)
            If Sel = 1 Then
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is whistled for the offensive foul! " + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).Fouls) + " on him")
            ElseIf Sel = 2 Then
                ' This phrasing names the defender at HelpNeeded as the one drawing the charge.
                ' The foul count after the line break still comes from the offensive player's
                ' OnCourtStats entry, and that player is named in place of "him".
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " draws the charge! " + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).Fouls) + " on " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            ElseIf Sel = 3 Then
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " is whistled for the charge! " + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).Fouls) + " on him")
            ElseIf Sel = 4 Then
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " commits the offensive foul! " + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).Fouls) + " on him")
            Else
                GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is called for a charge! " + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).Fouls) + " on him")
            End If
        ElseIf Topic = "Injury" Then
            ' All five branches write the same sentence, so Sel has no effect on the output. No
            ' player is named and momentum does not change.
            If Sel = 1 Then
                GameLog.WriteLine("There is an injury on the play!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine("There is an injury on the play!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine("There is an injury on the play!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine("There is an injury on the play!")
            Else
                GameLog.WriteLine("There is an injury on the play!")
            End If
        ElseIf Topic = "PassNormal" Then
            ' Announces that the current ball handler intends to pass. Nothing is moved, so
            ' PlayerWithBall is still the passer when this runs. Phrasings 1 and 5 are identical.
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is looking to make a pass")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " surveys the defense")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " fires off a pass")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " looks for an open man")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is looking to make a pass")
            End If
        ElseIf Topic = "PassDef" Then
            'Variables: The defender close to the shooter gives it trouble
            If Sel = 1 Then
                ' PassDef, PassHt, PassWt and PassDoubled each give a reason why the ball handler
                ' passes up a shot. All four read only PlayerWithBall on the Possession side and
                ' change neither momentum nor any GameStatus field.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " to shoot...no, he can't get enough separation. Great hustle by the D!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " wants the shot but can't lose his man")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " is forced to look for a pass")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " looks like he wanted that shot but couldn't get free")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is being smothered. What great ball pressure by his defender!")
            End If
        ElseIf Topic = "PassHt" Then
            If Sel = 1 Then
                ' Gives a height-mismatch reason for passing. The defender is never named, so no
                ' defender slot needs to be valid for this topic.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is trying to get a shot off but that height disadvantage is too much")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " can't seem to get a shot over his taller defender")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " wants to shoot but he's got a big hand in his face")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is having difficulty adjusting to his taller defender")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " has to give it up, his defender is just too tall for him")
            End If
        ElseIf Topic = "PassWt" Then
            If Sel = 1 Then
                ' Gives a strength or weight reason for passing and follows the same single-name
                ' pattern as PassHt.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is really getting shoved around by his defender")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " just can't match strength with his man")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " is trying to back his man down but can't do it")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is giving up alot of weight in this matchup")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is forced to give it up, he just can't match size with his man")
            End If
        ElseIf Topic = "PassDoubled" Then
            If Sel = 1 Then
                ' Gives a double-team reason for passing. As with the other pass reasons, only the
                ' ball handler is read.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is swamped by the double team and can't get a shot off")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " can't seem to get a shot with the double team on him")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " struggling to put up a shot with the double team on him")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is really bothered by the double team")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " has to give it up, the double team shut him down")
            End If
        ElseIf Topic = "ShotNormal" Then
            If Sel = 1 Then
                ' ShotNormal through ShotOpen only announce the attempt and change no momentum.
                ' Momentum tied to a shot comes from the outcome topics: Made2, Made3, Blocked and
                ' Blocked2.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " puts up a shot")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " takes a shot")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " puts up a shot")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " lets one go")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " shoots")
            End If
        ElseIf Topic = "ShotDef" Then
            'In this case, the shooter exploits some distance between him and the closest defender
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " has got a lot of space to put one up")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " easily puts one up over his lazy defender")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " is poorly guarded...and he's going to take it")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " gets great separation and puts one up")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " fires a shot and his defender doesn't even raise an arm")
            End If
        ElseIf Topic = "ShotHt" Then
            ' In this case, the closest defender is shorter and the shooter will have a height advantage on the shot
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " exploits the height advantage and puts up a shot")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " is tempted to take advantage of this height mismatch")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " shoots easily over his shorter defender")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s man has no chance of stopping this shot")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " uses the height mismatch to his advantage and puts up a shot")
            End If
        ElseIf Topic = "ShotWt" Then
            'In this case, the shooter has some advantage in size on the defender.
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is having his way with his man down low")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " out muscles his defender and puts up a shot")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " is enjoying a big weight size advantage over his man")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " looks to shoot - he's a beast in the post tonight!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " gets little resistance from his smaller defender on this shot")
            End If
        ElseIf Topic = "ShotOpen" Then
            If Sel = 1 Then
                ' Phrasing 4 mentions a double team. Like every phrasing in this routine, it is
                ' picked by Sel alone, without reading any game state.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is wide open and puts up a shot")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " with no defender and he's going to shoot")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " left alone and puts up a shot")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s man went to double and he's got a wide open look")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is wide open and shoots")
            End If
        ElseIf Topic = "DriveNormal" Then
            If Sel = 1 Then
                ' Announces a drive by the ball handler with text only. Nothing in this branch
                ' records or decides the drive's outcome.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is looking to take his man to the basket")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " is getting ready to make his move off the dribble")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " puts it on the floor")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " attempts to drive to the basket")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " is trying to go to the hole")
            End If
        ElseIf Topic = "PassOK" Then
            If Sel = 1 Then
                ' Confirms a completed pass by naming only the receiver, so PlayerWithBall must
                ' already point at the receiver. PotentialAssistBy is not read here.
                GameLog.WriteLine("The pass is taken by " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " catches the pass")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " receives the pass")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " with the ball")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " gets a pass")
            End If
        ElseIf Topic = "PassHelp" Then
            If Sel = 1 Then
                ' The passer at PotentialAssistBy drew the help defense and PlayerWithBall
                ' received the pass. Phrasing 2 names only the passer, phrasing 3 only the
                ' receiver, and the rest name both. No momentum is given for the assist.
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " draws the help and makes a nice pass to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " drives, sees the help coming....finds the open man and hits him ")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " receives a sweet pass")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " draws an extra defender and kicks it to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " with the drive and the dish to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            End If
        ElseIf Topic = "Made3" Then
            ' Every made three sends 3 to ChangeMomentum for the scoring team before the phrasing
            ' is chosen. All twenty outcomes therefore carry the same momentum and differ only in
            ' text.
            ChangeMomentum(GameStatus.Possession, 3)
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " knocks it down for three!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " puts it through from downtown!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s shot hits nothing but the bottom of the net!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " puts it through from downtown!")
            ElseIf Sel = 5 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " drills the trifecta!")
            ElseIf Sel = 6 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " from way downtown....BANG!")
            ElseIf Sel = 7 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " sticks it from deep for three!")
            ElseIf Sel = 8 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " sinks the triple try!")
            ElseIf Sel = 9 Then
                GameLog.WriteLine("There's a three pointer for " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName)
            ElseIf Sel = 10 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " shows off his range and hits the three")
            ElseIf Sel = 11 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " sinks the long one")
            ElseIf Sel = 12 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " rattles home the three ball")
            ElseIf Sel = 13 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " with a beautiful looking three pointer")
            ElseIf Sel = 14 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " fills it up from long range")
            ElseIf Sel = 15 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " drains the triple")
            ElseIf Sel = 16 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " buries it from behind the arc!")
            ElseIf Sel = 17 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " drops in a triple off the glass! Oh My!")
            ElseIf Sel = 18 Then
                GameLog.WriteLine("Did " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " call the bank on that triple?")
            ElseIf Sel = 19 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " hits a three ball from DEEP!")
            Else
                ' Reached only when Sel is 20, because the chain tests 1 through 19 explicitly. It
                ' names no player.
                GameLog.WriteLine("SWISH! It's good for three!")
            End If
        ElseIf Topic = "Made2" Then
            ' BallPosition 16 selects the close-range branch, which has layup and dunk text. Any
            ' other position uses the twenty jump-shot phrasings. The fast-break topics further
            ' down also set BallPosition to 16.
            If GameStatus.BallPosition = 16 Then
                ' A player whose PrefDunk is 0 is forced to Sel 1, the layup, so he never dunks in
                ' this branch. Any other PrefDunk keeps the 1..20 draw: Sel 1 gives the layup (1
                ' in 20), Sel 2 the named dunk, and 3..20 the generic line. For example, Sel 9
                ' with PrefDunk 1 logs "SLAM DUNK!!!" and sends 3 to ChangeMomentum. The
                ' preference is looked up in PlayerList by the PlayerID stored in the OnCourt
                ' entry.
                If PlayerList.Item(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerID).PrefDunk = 0 Then Sel = 1
                If Sel = 1 Then
                    ' A close-range layup carries momentum of 1, the same as an ordinary two.
                    ChangeMomentum(GameStatus.Possession, 1)
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " lays it in for an easy bucket")
                ElseIf Sel = 2 Then
                    ' Both dunk outcomes send 3, matching a made three. A dunking player at
                    ' position 16 therefore gets 3 on 19 of every 20 draws.
                    ChangeMomentum(GameStatus.Possession, 3)
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " throws down a monster dunk!!!")
                Else
                    ChangeMomentum(GameStatus.Possession, 3)
                    ' The generic dunk line names no player and covers Sel 3 through 20.
                    GameLog.WriteLine("SLAM DUNK!!!")
                End If
            Else
                ' Away from position 16, every made two sends 1 to ChangeMomentum, whichever of
                ' the twenty phrasings is drawn.
                ChangeMomentum(GameStatus.Possession, 1)
                If Sel = 1 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " hits the shot")
                ElseIf Sel = 2 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " rattles one home")
                ElseIf Sel = 3 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s shot hits nothing but the bottom of the net")
                ElseIf Sel = 4 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " knocks the shot down")
                ElseIf Sel = 5 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " hits the deuce")
                ElseIf Sel = 6 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " with a great looking bucket there")
                ElseIf Sel = 7 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " hits a tough shot in traffic")
                ElseIf Sel = 8 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " with the kiss off the glass!")
                ElseIf Sel = 9 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " fills it up")
                ElseIf Sel = 10 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " drains the bucket")
                ElseIf Sel = 11 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " scores. How in the world did he get that one to fall?")
                ElseIf Sel = 12 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " buries the J")
                ElseIf Sel = 13 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s shot is good")
                ElseIf Sel = 14 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + "'s shot hits the iron, bounces up and in!")
                ElseIf Sel = 15 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " with a textbook jumper")
                ElseIf Sel = 16 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " gets it to fall")
                ElseIf Sel = 17 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " got a great look there and knocked it down")
                ElseIf Sel = 18 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " made it look easy there")
                ElseIf Sel = 19 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " playing some sweet string music tonight")
                Else
                    ' Reached only for Sel 20, and it names no player.
                    GameLog.WriteLine("It's Good!")
                End If
            End If
        ElseIf Topic = "Missed" Then
            ' A miss changes no momentum and no GameStatus field. Rebounds are logged under their
            ' own topics, DefRebound and OffRebound.
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " missed that one")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " missed that one badly")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s shot is off the iron")
            ElseIf Sel = 4 Then
                ' This phrasing names nobody, and neither do phrasings 8, 11, 15 and 20.
                GameLog.WriteLine("BRICK!")
            ElseIf Sel = 5 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " can't find the mark")
            ElseIf Sel = 6 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " comes up short")
            ElseIf Sel = 7 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s shot rattles in and out")
            ElseIf Sel = 8 Then
                GameLog.WriteLine("The shot is off the mark")
            ElseIf Sel = 9 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " had a good look but couldn't convert")
            ElseIf Sel = 10 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s shot is off the glass and bounces away")
            ElseIf Sel = 11 Then
                GameLog.WriteLine("The shot rattles out")
            ElseIf Sel = 12 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " was a little to strong on that one")
            ElseIf Sel = 13 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + "'s shot hits the iron and bounces off")
            ElseIf Sel = 14 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " clangs one off the rim")
            ElseIf Sel = 15 Then
                GameLog.WriteLine("No good. That one barely grazed the rim")
            ElseIf Sel = 16 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " can't get the shot to fall")
            ElseIf Sel = 17 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " didn't get a real good look at that one")
            ElseIf Sel = 18 Then
                GameLog.WriteLine("I bet " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " wishes he could have that one back")
            ElseIf Sel = 19 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " with a good look but can't get it to fall")
            Else
                GameLog.WriteLine("It's off the mark!")
            End If
        ElseIf Topic = "Blocked" Then
            ' The blocker is read from HelpNeeded on the Defenders side, and momentum of 2 goes to
            ' the Defenders. Blocked2 writes the same sentences but reads the Blocker slot
            ' instead, so the topic sent must match whichever slot holds the shot blocker.
            ChangeMomentum(GameStatus.Defenders, 2)
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + " with the block!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " got a piece of that shot!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine("The shot is rejected by " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName)
            ElseIf Sel = 4 Then
                GameLog.WriteLine("What a fantastic block by " + OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).PlayerName + "!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(HelpNeeded)).LastName + " says get that stuff outta here!")
            End If
        ElseIf Topic = "Blocked2" Then
            ' The text and momentum are identical to Blocked; only the defender slot changes, from
            ' HelpNeeded to Blocker.
            ChangeMomentum(GameStatus.Defenders, 2)
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(Blocker)).PlayerName + " with the block!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(Blocker)).LastName + " got a piece of that shot!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine("The shot is rejected by " + OnCourt(CInt(GameStatus.Defenders), CInt(Blocker)).PlayerName)
            ElseIf Sel = 4 Then
                GameLog.WriteLine("What a fantastic block by " + OnCourt(CInt(GameStatus.Defenders), CInt(Blocker)).PlayerName + "!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Defenders), CInt(Blocker)).LastName + " says get that stuff outta here!")
            End If
        ElseIf Topic = "DefRebound" Then
            ' The rebounder is read from the Possession side at PlayerWithBall. Possession must
            ' already have passed to the rebounding team, and PlayerWithBall must already name the
            ' rebounder. Otherwise a player from the shooting team would be named.
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " pulls down the board")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " grabs the defensive rebound")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " rebounds the ball")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " grabs the board")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " comes away with the rebound")
            End If
        ElseIf Topic = "OffRebound" Then
            ' Possession stays with the same team on an offensive rebound, but PlayerWithBall must
            ' already be the rebounder. Neither rebound topic changes momentum.
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " pulls down the board")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " grabs the offensive rebound")
            ElseIf Sel = 3 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " rebounds the ball")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " grabs the board")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " comes away with an offensive rebound")
            End If
        ElseIf Topic = "FBMake" Then
            ' A PrefDunk below 2 restricts the outcome to the layup phrasings: Sel 1 and 2 become
            ' 4 and 3 becomes 5, so 4 comes up three times in five and 5 twice. A PrefDunk of 2 or
            ' more restricts it to dunks: 4 becomes 1 and 5 becomes 2, so 1 and 2 each come up two
            ' times in five and 3 once. This threshold is 2, while Made2 tests for exactly 0, so a
            ' PrefDunk of 1 allows dunks in Made2's close-range branch but gives layups here.
            If PlayerList.Item(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerID).PrefDunk < 2 Then
                ' The two Ifs run one after the other. The first one never produces 3, so the
                ' second only catches a 3 that was originally drawn.
                If Sel <= 2 Then Sel = 4
                If Sel = 3 Then Sel = 5
            Else
                ' In the same way, 4 becomes 1, which the next test for 5 cannot match, so each
                ' drawn value is remapped at most once.
                If Sel = 4 Then Sel = 1
                If Sel = 5 Then Sel = 2
            End If
            ' Every fast-break make leaves BallPosition at 16, the value Made2 treats as close
            ' range. The write persists in GameStatus for whatever code runs next.
            GameStatus.BallPosition = 16
            ' Dunk outcomes 1 to 3 send momentum of 3 and layups 4 and 5 send 1. Through the
            ' remapping, the momentum a fast-break make earns is decided by PrefDunk rather than
            ' by chance.
            If Sel = 1 Then
                ChangeMomentum(GameStatus.Possession, 3)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " slams it home on the fast break!")
            ElseIf Sel = 2 Then
                ChangeMomentum(GameStatus.Possession, 3)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " with a thunderous dunk on the break!!")
            ElseIf Sel = 3 Then
                ChangeMomentum(GameStatus.Possession, 3)
                GameLog.WriteLine("WOW! What a jam on the break by " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName)
            ElseIf Sel = 4 Then
                ChangeMomentum(GameStatus.Possession, 1)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " lays one in on the break")
            Else
                ChangeMomentum(GameStatus.Possession, 1)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " with an easy bucket on the fast break")
            End If
        ElseIf Topic = "FBMiss" Then
            ' There is no PrefDunk remapping and no momentum here. The miss phrasing, dunk or
            ' layup, comes straight from the 1..5 draw, and BallPosition is still set to 16.
            GameStatus.BallPosition = 16
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " misses the breakaway dunk!!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " goes for a dunk on the break but misses!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine("Oh My! I can't believe " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " missed the wide open dunk on the break!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine("How embarassing, " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " had a wide open layup on the break and choked!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " blows a breakaway layup!")
            End If
            ' When FoulOnPlay is set, a second two-line foul entry follows the miss, charged to
            ' the Defenders player at FastBreakDefender and showing his current OnCourtStats foul
            ' count. It is written whatever Sel was, and it uses FastBreakDefender rather than
            ' HelpNeeded.
            If GameStatus.FoulOnPlay Then GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(FastBreakDefender)).LastName + " is whistled for the foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(FastBreakDefender)).Fouls) + " on him")
        ElseIf Topic = "FBMakewPass" Then
            ' Uses the same PrefDunk remapping as FBMake, keyed on the finisher at PlayerWithBall.
            ' The passer at PotentialAssistBy is only named, and his preference is never read.
            If PlayerList.Item(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerID).PrefDunk < 2 Then
                If Sel <= 2 Then Sel = 4
                If Sel = 3 Then Sel = 5
            Else
                If Sel = 4 Then Sel = 1
                If Sel = 5 Then Sel = 2
            End If
            ' Writes the same BallPosition 16 as the other fast-break topics.
            GameStatus.BallPosition = 16
            ' Every phrasing needs both PotentialAssistBy and PlayerWithBall to be valid slots on
            ' the Possession side.
            If Sel = 1 Then
                ChangeMomentum(GameStatus.Possession, 3)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " pushes it up to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " who throws down a jam!")
            ElseIf Sel = 2 Then
                ChangeMomentum(GameStatus.Possession, 3)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " passes to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " who slams it down on the break")
            ElseIf Sel = 3 Then
                ChangeMomentum(GameStatus.Possession, 3)
                GameLog.WriteLine("WOW!! A sweet alley-oop pass by " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " for a jam on the break!")
            ElseIf Sel = 4 Then
                ' Layup phrasings 4 and 5 send momentum of 1 and dunks send 3, the same split as
                ' FBMake.
                ChangeMomentum(GameStatus.Possession, 1)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " gets a great pass from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " and lays it in on the break")
            Else
                ChangeMomentum(GameStatus.Possession, 1)
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " lobs it ahead to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " who scores on the break")
            End If
            ' Adds the same optional foul line as FBMiss, naming FastBreakDefender.
            If GameStatus.FoulOnPlay Then GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(FastBreakDefender)).LastName + " is whistled for the foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(FastBreakDefender)).Fouls) + " on him")
        ElseIf Topic = "FBMisswPass" Then
            ' Like FBMiss, this applies no remapping and no momentum, but it names both the passer
            ' and the receiver.
            GameStatus.BallPosition = 16
            If Sel = 1 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " lobs it ahead to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " but he misses the easy score!")
            ElseIf Sel = 2 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " passes to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " who chokes on a wide open dunk!")
            ElseIf Sel = 3 Then
                GameLog.WriteLine("WOW!! A sweet alley-oop pass by " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " but he bricks the jam!!")
            ElseIf Sel = 4 Then
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " gets a great pass from " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " but can't convert on the layup!")
            Else
                GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + " pushes it up to " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " who misses the layup on the break!")
            End If
            ' Adds the optional foul line, as in the other fast-break topics.
            If GameStatus.FoulOnPlay Then GameLog.WriteLine("FOUL! " + OnCourt(CInt(GameStatus.Defenders), CInt(FastBreakDefender)).LastName + " is whistled for the foul" + vbCrLf & "That is foul number " + CStr(OnCourtStats(CInt(GameStatus.Defenders), CInt(FastBreakDefender)).Fouls) + " on him")
        ElseIf Topic = "PassStop" Then
            ' A stopped pass is described as a kicked ball when BallPosition is one of 1, 6, 7,
            ' 10, 11, 14 or 15, and as a deflection out of bounds at any other position. Only the
            ' kicked-ball branch changes the shot clock, and neither branch changes momentum.
            If GameStatus.BallPosition = 1 Or GameStatus.BallPosition = 6 Or GameStatus.BallPosition = 7 Or GameStatus.BallPosition = 10 Or GameStatus.BallPosition = 11 Or GameStatus.BallPosition = 14 Or GameStatus.BallPosition = 15 Then
                If Sel = 1 Then
                    GameLog.WriteLine("The pass intended for " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " was kicked by his defender.")
                ElseIf Sel = 2 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + "'s pass is kicked by the defense - it may be illegal but still effective at stopping the pass!")
                ElseIf Sel = 3 Then
                    GameLog.WriteLine("The pass is stopped but it was off the defender's foot - a kicked ball")
                ElseIf Sel = 4 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + "'s pass is off the defender's foot and whistled dead")
                Else
                    GameLog.WriteLine("The pass is knocked away...but the ref calls a kicked ball")
                End If
                ' A kicked ball raises a shot clock below 15 back up. A shot clock already at 15
                ' or more is left as it is.
                If GameStatus.ShotClock < 15 Then
                    ' With a minute or more on the game clock, the shot clock can always be set to
                    ' 15.
                    If GameStatus.Minutes > 0 Then
                        GameStatus.ShotClock = 15
                    ElseIf GameStatus.Seconds >= 15 Then
                        GameStatus.ShotClock = 15
                    Else
                        ' Otherwise the shot clock is capped at the seconds remaining, so it never
                        ' exceeds the game clock. For example, 0 minutes, 9 seconds and a shot
                        ' clock of 6 give 9.
                        GameStatus.ShotClock = GameStatus.Seconds
                    End If
                End If
            Else
                ' A deflection out of bounds is text only: the shot clock keeps its current value
                ' and BallPosition is unchanged.
                If Sel = 1 Then
                    GameLog.WriteLine("The pass intended for " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).LastName + " was knocked out of bounds")
                ElseIf Sel = 2 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).PlayerName + " has his pass deflected out of bounds")
                ElseIf Sel = 3 Then
                    GameLog.WriteLine("The pass goes out of bounds but the ref says it was last touched by the defense")
                ElseIf Sel = 4 Then
                    GameLog.WriteLine(OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PotentialAssistBy)).LastName + "'s pass for " + OnCourt(CInt(GameStatus.Possession), CInt(GameStatus.PlayerWithBall)).PlayerName + " was deflected out of bounds")
                Else
                    GameLog.WriteLine("The pass was deflected out of bounds")
                End If
            End If
        End If

    End Sub
End Class
