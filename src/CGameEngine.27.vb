Option Strict Off
Option Explicit On

Imports DAO
Imports System.Math

Partial Public Class CGameEngine

    ''' <summary>
    ''' Writes one play-by-play entry for the play named by sType. It appends a randomly chosen
    ''' sentence to txtPBP, sets the short labPBP summary, and for some plays shows a referee
    ''' signal, plays crowd sounds and calls UpdateMomentum. It reads Possession, Defenders and the
    ''' PlayerWith* slots as the caller left them and, apart from BallPosition and ShotClock,
    ''' changes no game state itself. An sType that matches no branch still draws a number but
    ''' writes nothing and only rescrolls the log.
    ''' </summary>
    Private Sub PBP_BallHandling(ByVal sType As String)
        ' lrand holds the single draw that every branch uses to pick its wording, and the
        ' fast-break branches rewrite it before use. As a local it starts at 0 on each call, so no
        ' value carries over from the previous entry. The largest value it ever holds is 20.
        Dim lrand As Short

        ' Shot results draw from 1 to 20 and every other type draws from 1 to 5. Rnd returns at
        ' least 0 and below 1, so Int(20 * Rnd()) + 1 gives 1 for 0.0 and Int(19.4) + 1 = 20 for
        ' 0.97. Each chain's final Else catches the top value. Adding a type to this list without
        ' extending its chain would send draws 5 to 20 to that Else line. A 20-phrase chain left
        ' off this list could never show its phrases 6 to 19.
        If sType = "Made2" Or sType = "Made3" Or sType = "Missed" Then
            ' Rnd is never negative, so Int only drops the fraction and the result runs from 0 to
            ' 19 before the +1. Each of 1 to 20 comes up about one time in twenty. A value this
            ' small always fits in a Short.
            lrand = CShort(Int(20 * Rnd()) + 1)
        Else
            ' This is the same formula over five values. Rnd 0.5 gives Int(2.5) + 1 = 3, and Rnd
            ' 0.99 gives Int(4.95) + 1 = 5, so each of 1 to 5 comes up about one time in five.
            ' Every five-phrase chain tests 1 to 4 and lets its Else take 5.
            lrand = CShort(Int(5 * Rnd()) + 1)
        End If

        ' The jump ball assigns txtPBP.Text instead of appending to it, so it wipes everything
        ' logged before. Every other type adds a new line after the existing text. Slot 5 of each
        ' side takes the jump, slot 1 of the winning side receives one version of the tip, and
        ' Possession must already name the team that won it.
        If sType = "JumpBall" Then
            ' The jump ball plays no sound and calls no UpdateMomentum, so the tip changes only
            ' the two text fields. All five choices treat Possession as the winner, so the school
            ' credited is whatever Possession held when the call was made.
            If lrand = 1 Then
                ' This is the only jump-ball phrasing that names slot 1 of the winning side as the
                ' receiver of the tip. The other four mention only the jumper at slot 5 or the
                ' school.
                frmGameScreen.txtPBP.Text = CourtPlayers(Game.Possession, 5).LastName & " tips the ball back to " & CourtPlayers(Game.Possession, 1).LastName & " for " & Teams(Game.Possession).SchoolName
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = CourtPlayers(Game.Possession, 5).PlayerName & " wins the jump for " & Teams(Game.Possession).SchoolName
            ElseIf lrand = 3 Then
                ' Draw 3 names only the school, so it reads no CourtPlayers slot at all.
                frmGameScreen.txtPBP.Text = Teams(Game.Possession).SchoolName & " wins the jump ball"
            ElseIf lrand = 4 Then
                ' This is the one jump-ball line that reads the Defenders side, naming its slot 5
                ' as the losing jumper. Defenders must already hold the other team when this runs,
                ' or the sentence names the same side twice.
                frmGameScreen.txtPBP.Text = CourtPlayers(Game.Possession, 5).PlayerName & " outjumps " & CourtPlayers(Game.Defenders, 5).PlayerName & " to win the tip off"
            Else
                frmGameScreen.txtPBP.Text = "The ball goes up...and " & Teams(Game.Possession).SchoolName & " gets control of the ball"
            End If
            ' The top bar gets the same short text whatever the draw, so only the log varies
            ' between jump-ball calls.
            frmTopBar.labPBP.Text = Teams(Game.Possession).SchoolName & " wins the jump"
        ElseIf sType = "Inbound" Then
            ' The "chant" sound plays on every inbound before any wording is chosen, whichever
            ' team has the ball. This branch calls no UpdateMomentum.
            playSound("chant")
            If lrand = 1 Then
                ' PlayerWithBall must already point at the receiver of the inbound pass, because
                ' every phrasing and the top-bar text read that slot. Nothing here records who
                ' threw the ball in.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The ball is inbounded to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " gets the inbounds pass"
            ElseIf lrand = 3 Then
                ' Draw 3 names only the school and no player, so this line reads Teams but no
                ' CourtPlayers slot.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & Teams(Game.Possession).SchoolName & " inbounds the ball"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The ball is passed in to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " takes the inbounds pass"
            End If
            ' The top bar always uses LastName, whatever form the log used. For example, a draw of
            ' 1 logs the full PlayerName, while the bar shows only the surname.
            frmTopBar.labPBP.Text = "Ball inbounded to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
        ElseIf sType = "BallUp" Then
            ' BallUp follows the inbound pattern: "chant" first, no momentum, and the ball handler
            ' read from PlayerWithBall on Possession.
            playSound("chant")
            If lrand = 1 Then
                ' Draws 1, 2 and 5 use PlayerName, and draws 3 and 4 use LastName. About three
                ' calls in five therefore show the full name in the log.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " brings the ball over half court"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " dribbles the ball over half court"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " brings it across the timeline"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " dribbles it up to the top of the key"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " advances the ball past midcourt"
            End If
            ' The top bar reads the same handler slot as the log, so it always matches the player
            ' named above.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " brings it up"
        ElseIf sType = "Outlet" Then
            If lrand = 1 Then
                ' Outlet reads two slots on the same team: PotentialAssistBy as the passer and
                ' PlayerWithBall as the receiver. Both must be set before the call. If they hold
                ' the same index, the sentence names one player passing to himself.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " sends the outlet pass to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " outlets the ball to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " passes it over to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 4 Then
                ' Draw 4 puts the receiver first, but the roles do not change: PlayerWithBall
                ' receives and PotentialAssistBy passes.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " receives the outlet pass from " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " sends the outlet pass to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            End If
            ' The top bar joins the two surnames in passer-then-receiver order for every draw.
            ' Because it runs after the chain, it shows even when the log used full names.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " outlets to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
           
        ElseIf sType = "PressPass" Then
            If lrand = 1 Then
                ' PressPass uses the same two slots and the same passer-to-receiver roles as
                ' Outlet; only the verbs differ. Like Outlet, it plays no sound and changes no
                ' momentum.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " sends the pass to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " passes the ball to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " passes it over to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 4 Then
                ' This line mirrors the Outlet draw 4: the receiver is named first and the passer
                ' last, but the slots read are unchanged.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " receives the pass from " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " sends the pass to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            End If
            ' The top-bar verb is "passes to" here, against "outlets to" for Outlet. That verb is
            ' the only thing on the bar that separates the two types.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " passes to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName

        ElseIf sType = "DribbleStolen" Then
            ' Possession and Defenders are still the sides from before the turnover. Possession
            ' names the player who lost the ball and Defenders names the stealer at
            ' PlayerWithOther. Any change of possession has to come after this call, or the names
            ' are read from the wrong team. A steal adds 2 momentum to the defense.
            UpdateMomentum(Game.Defenders, 2)
            ' Crowd reactions follow team index 0 throughout this routine. A play that helps team
            ' 0 draws "cheer", and a play that helps the other side draws "ohh" or "boo". Every
            ' branch that plays a reaction repeats this test.
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            ' Every phrasing reads the thief from Defenders at DefSpot, so DefSpot has to index
            ' the defender who made the steal when this runs. Draw 2 names only the thief. The
            ' other four also name the ball handler who lost it.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).LastName & " rips the ball from " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & "!"
            ElseIf lrand = 2 Then
                ' This phrasing reads no Possession slot, so it works even if PlayerWithBall no
                ' longer points at the ball handler.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).PlayerName & " steals the dribble!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).LastName & " makes a great defensive play and takes the ball from " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "!"
            ElseIf lrand = 4 Then
                ' Draw 4 puts the victim first, by LastName, and the thief last, by full
                ' PlayerName. It reads the same two slots as the other draws.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " has the ball stripped by " & CourtPlayers(Game.Defenders, DefSpot).PlayerName & "!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).LastName & " steals the ball from " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "!"
            End If
            ' The top bar names only the defender, always by LastName, and reads the same DefSpot
            ' slot as the log.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, DefSpot).LastName & " steals the dribble"
        ElseIf sType = "PassStolen" Then
            ' A pass steal uses the same sides as a dribble steal. PotentialAssistBy is the passer
            ' on Possession, PlayerWithOther is the thief on Defenders, and the defense gains 2
            ' momentum.
            UpdateMomentum(Game.Defenders, 2)
            ' For example, with Defenders = 1, team 1 gets the 2 momentum above and the "ohh"
            ' sound plays. The team-0 crowd reacts to losing the ball.
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            If lrand = 1 Then
                ' The victim here is PotentialAssistBy, the passer, not PlayerWithBall. Draws 2
                ' and 5 name only the thief; draws 1, 3 and 4 also name the passer.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).LastName & " steals the pass from " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & "!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).PlayerName & " intercepts the pass!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).PlayerName & " steps in and picks off the pass from " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & "!"
            ElseIf lrand = 4 Then
                ' The possessive form puts the passer first. It still reads PotentialAssistBy on
                ' Possession and DefSpot on Defenders, like the other pass-steal draws.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & "'s pass was stolen by " & CourtPlayers(Game.Defenders, DefSpot).LastName & "!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).PlayerName & " picks off the bad pass!"
            End If
            ' The top bar names only the thief at DefSpot, as in the dribble steal, with "the
            ' pass" in place of "the dribble".
            frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, DefSpot).LastName & " steals the pass"
        ElseIf sType = "TenSeconds" Then
            ' The referee picture is shown by copying the Image of the imgRef_10sec control into
            ' imgRef and then making imgRef visible. Nothing in this routine hides it again, so it
            ' stays up until other code changes it.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_10sec.Image
            frmGameScreen.imgRef.Visible = True
            ' The whistle is triggered before the crowd sound below, so a ten-second call fires
            ' two sounds in order: whistle, then cheer or ohh.
            playSound("whistle")
            ' A violation is worth 1 momentum to the defense, half of what a steal or block gives
            ' in this routine.
            UpdateMomentum(Game.Defenders, 1)
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The referee calls a ten second violation!"
            ElseIf lrand = 2 Then
                ' Draw 2 credits the defending school, draws 3 and 4 blame the offensive school,
                ' and draws 1 and 5 name no team. Possession must therefore still be the side that
                ' committed the violation.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & Teams(Game.Defenders).SchoolName & " forces a ten second violation!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & Teams(Game.Possession).SchoolName & " is whistled for a ten second violation!"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & Teams(Game.Possession).SchoolName & " is whistled for a backcourt violation!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The referee calls a ten second violation!"
            End If
            ' The top bar has one fixed text and reads no game state.
            frmTopBar.labPBP.Text = "Ten Second violation"
        ElseIf sType = "BadPass" Then
            ' A bad pass shows the dead-ball image, the same one the team rebounds and the
            ' deflected PassStop case use.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_dead.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            UpdateMomentum(Game.Defenders, 1)
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            If lrand = 1 Then
                ' PlayerWithBall here is the intended receiver, not someone holding the ball.
                ' Draws 1, 2 and 4 name both players, draw 3 names only the passer, and draw 5
                ' names neither.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " can't handle the pass from " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " throws a terrible pass over the head of " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "Whoa! That was a horrible pass out of bounds by " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & "'s pass for " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " sails out of bounds"
            Else
                ' Draw 5 reads no player or team at all.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "That pass is in the seats, folks!"
            End If
            ' The top bar always blames the passer at PotentialAssistBy, even for draw 1, where
            ' the log says the receiver could not handle the pass.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " throws the pass away"
        ElseIf sType = "BadDribble" Then
            ' A traveling call shows the travel image, and BadShotDribble below uses the same
            ' image.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_travel.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            UpdateMomentum(Game.Defenders, 1)
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            If lrand = 1 Then
                ' Every phrasing names the ball handler at PlayerWithBall on Possession. The
                ' defense is not named, so DefSpot is not read.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is whistled for traveling!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "Traveling violation called on " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " has been called for traveling!"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " took too many steps there!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " traveled!"
            End If
            ' BadDribble and BadShotDribble write the same "turns it over" top bar, so only the
            ' log separates a plain travel from one on a shot.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " turns it over"
        ElseIf sType = "BadShotDribble" Then
            ' BadShotDribble runs the same signal, whistle, momentum and crowd steps as
            ' BadDribble. Only the wording, which mentions the shot, differs.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_travel.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            UpdateMomentum(Game.Defenders, 1)
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            If lrand = 1 Then
                ' The wording varies in how the shot ended: draw 1 says it missed, draw 4 says it
                ' went in and was waved off, and draw 3 leaves it in the air. None of this affects
                ' the score, which this routine never touches.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the shot...but there's a whistle. The ref says he traveled!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The ref blows the whistle. He says " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " moved his pivot foot!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & "'s shot goes up...but its not going to count - traveling has been called!"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " puts one in....NO! The ref is waiving off the basket and calling a travel."
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is called for a traveling violation!"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " turns it over"
        ElseIf sType = "Foul" Then
            ' The defensive-foul image is the same one the fast-break branches show when
            ' FoulOnPlay is set.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_deffoul.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            ' Here the defense committed the foul, so the sounds are reversed from the steal
            ' branches: team 0 fouling draws "boo", and the other side fouling draws "cheer". A
            ' defensive foul calls no UpdateMomentum in this branch.
            If Game.Defenders = 0 Then playSound("boo") Else playSound("cheer")
            ' Every phrasing ends with a second vbNewLine and the foul count, so a defensive foul
            ' always adds two lines to the log. For example, a stored count of 3 gives "FOUL! ..."
            ' and then "That is foul number 3 on him".
            If lrand = 1 Then
                ' The foul count is read from CourtStats as stored at this moment. The foul must
                ' already be counted for "foul number" to include this one. The same holds for the
                ' top bar text below.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, DefSpot).LastName & " is whistled for the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, DefSpot).Fouls & " on him"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, DefSpot).LastName & " commits the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, DefSpot).Fouls & " on him"
            ElseIf lrand = 3 Then
                ' Draws 3 and 4 use the full PlayerName, while draws 1, 2 and 5 use LastName. All
                ' five read the count from the same CourtStats entry.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, DefSpot).PlayerName & " is whistled for the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, DefSpot).Fouls & " on him"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, DefSpot).PlayerName & " commits the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, DefSpot).Fouls & " on him"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, DefSpot).LastName & " is going to be charged with that foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, DefSpot).Fouls & " on him"
            End If
            ' The count appears in parentheses. For example, a stored Fouls of 4 shows "... is
            ' called for a foul (4)".
            frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, DefSpot).LastName & " is called for a foul (" & CourtStats(Game.Defenders, DefSpot).Fouls & ")"
        ElseIf sType = "OffFoul" Then
            ' The offensive-foul image is used only in this branch of the routine.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_offfoul.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            ' An offensive foul gives the defense 1 momentum. The defensive Foul branch above
            ' gives none.
            UpdateMomentum(Game.Defenders, 1)
            ' Both outcomes favor the defense, so team 0 defending hears "cheer" and team 0 on
            ' offense hears "boo". The "ohh" sound is not used here.
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("boo")
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is whistled for the offensive foul! " & vbNewLine & "That is foul number " & CourtStats(Game.Possession, Game.PlayerWithBall).Fouls & " on him"
            ElseIf lrand = 2 Then
                ' Draw 2 is the only offensive-foul phrasing that names the defender who drew the
                ' charge, read from Defenders at DefSpot. DefSpot must be valid even though the
                ' foul is charged to the ball handler.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, DefSpot).LastName & " draws the charge! " & vbNewLine & "That is foul number " & CourtStats(Game.Possession, Game.PlayerWithBall).Fouls & " on " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is whistled for the charge! " & vbNewLine & "That is foul number " & CourtStats(Game.Possession, Game.PlayerWithBall).Fouls & " on him"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " commits the offensive foul! " & vbNewLine & "That is foul number " & CourtStats(Game.Possession, Game.PlayerWithBall).Fouls & " on him"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is called for a charge! " & vbNewLine & "That is foul number " & CourtStats(Game.Possession, Game.PlayerWithBall).Fouls & " on him"
            End If
            ' The count shown is the ball handler's own CourtStats entry at PlayerWithBall on
            ' Possession. It reflects his total as stored when this line runs.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is called for a charge (" & CourtStats(Game.Possession, Game.PlayerWithBall).Fouls & ")"
        ElseIf sType = "Injury" Then
            ' Injury reads no player or team, so it needs no court slots set, and it plays no
            ' sound and changes no momentum.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "There is an injury on the play!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "There is an injury on the play!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "There is an injury on the play!"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "There is an injury on the play!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "There is an injury on the play!"
            End If
            ' The top bar has one fixed text and names no player.
            frmTopBar.labPBP.Text = "Injured Player"
        ElseIf sType = "PassNormal" Then
            ' PassNormal only writes text, like the Pass, Shot, Drive and Dribble branches after
            ' it: no sound, no referee image and no momentum. Every phrasing reads the ball
            ' handler at PlayerWithBall.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is looking to make a pass"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " surveys the defense"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " fires off a pass"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " looks for an open man"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is looking to make a pass"
            End If
            ' The top bar says "makes a pass" even for draws such as 2, where the log only has the
            ' handler surveying the defense.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " makes a pass"
        ElseIf sType = "PassDef" Then
            ' PassDef, PassHt, PassWt and PassDoubled explain why the handler did not shoot, and
            ' each names only the ball handler. The defender is never named, so Defenders and
            ' DefSpot are not read.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " to shoot...no, he can't get enough separation. Great hustle by the D!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " wants the shot but can't lose his man"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is forced to look for a pass"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " looks like he wanted that shot but couldn't get free"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is being smothered. What great ball pressure by his defender!"
            End If
            ' PassDef, PassHt and PassWt share this exact top-bar text, so the reason appears only
            ' in the log.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " can't get his shot off"
        ElseIf sType = "PassHt" Then
            If lrand = 1 Then
                ' The height wording is picked by the type string alone. This branch compares no
                ' heights, so the caller decides when PassHt applies.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is trying to get a shot off but that height disadvantage is too much"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " can't seem to get a shot over his taller defender"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " wants to shoot but he's got a big hand in his face"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is having difficulty adjusting to his taller defender"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " has to give it up, his defender is just too tall for him"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " can't get his shot off"
        ElseIf sType = "PassWt" Then
            If lrand = 1 Then
                ' PassWt works the same way for weight. Its phrases assume a size mismatch, but
                ' nothing here checks one.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is really getting shoved around by his defender"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " just can't match strength with his man"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is trying to back his man down but can't do it"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is giving up alot of weight in this matchup"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is forced to give it up, he just can't match size with his man"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " can't get his shot off"
        ElseIf sType = "PassDoubled" Then
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is swamped by the double team and can't get a shot off"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " can't seem to get a shot with the double team on him"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " struggling to put up a shot with the double team on him"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is really bothered by the double team"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " has to give it up, the double team shut him down"
            End If
            ' Of the four blocked-shot pass types, only PassDoubled gets its own top-bar text
            ' naming the double team.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is double teamed"
        ElseIf sType = "ShotNormal" Then
            If lrand = 1 Then
                ' This branch only announces the attempt and says nothing about whether it falls.
                ' Made2, Made3, Missed and Blocked are separate types, each written by its own
                ' call with its own draw.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " puts up a shot"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " takes a shot"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " puts up a shot"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " lets one go"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " shoots"
            End If
            ' ShotNormal's top bar says "takes the shot", while ShotDef, ShotHt, ShotWt and
            ' ShotOpen all use "takes the open shot".
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " takes the shot"
        ElseIf sType = "ShotDef" Then
            If lrand = 1 Then
                ' ShotDef is worded as a poorly defended shot. Like the other Shot branches, it
                ' reads only the shooter at PlayerWithBall.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " has got a lot of space to put one up"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " easily puts one up over his lazy defender"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is poorly guarded...and he's going to take it"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " gets great separation and puts one up"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " fires a shot and his defender doesn't even raise an arm"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " takes the open shot"
        ElseIf sType = "ShotHt" Then
            If lrand = 1 Then
                ' ShotHt draws phrases about a height edge, but the code makes no height
                ' comparison. Choosing this type is left to the caller.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " exploits the height advantage and puts up a shot"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is tempted to take advantage of this height mismatch"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " shoots easily over his shorter defender"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s man has no chance of stopping this shot"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " uses the height mismatch to his advantage and puts up a shot"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " takes the open shot"
        ElseIf sType = "ShotWt" Then
            If lrand = 1 Then
                ' ShotWt does the same for weight: the wording claims a size edge, and the
                ' caller's choice of type is the only thing behind it.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is having his way with his man down low"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " out muscles his defender and puts up a shot"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is enjoying a big weight size advantage over his man"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " looks to shoot - he's a beast in the post tonight!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " gets little resistance from his smaller defender on this shot"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " takes the open shot"
        ElseIf sType = "ShotOpen" Then
            If lrand = 1 Then
                ' ShotOpen draw 4 says the shooter's man left to double. That phrase is chosen by
                ' the draw alone, with no check of defensive assignments.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is wide open and puts up a shot"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " with no defender and he's going to shoot"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " left alone and puts up a shot"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s man went to double and he's got a wide open look"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is wide open and shoots"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " takes the open shot"
        ElseIf sType = "DriveNormal" Then
            If lrand = 1 Then
                ' DriveNormal and Dribble only narrate. Neither changes BallPosition or any other
                ' game state.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is looking to take his man to the basket"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is getting ready to make his move off the dribble"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " puts it on the floor"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " attempts to drive to the basket"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " is trying to go to the hole"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " drives to the basket"
        ElseIf sType = "Dribble" Then
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " keeps his dribble"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " is setting up a play"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " puts it on the floor"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " takes a couple of dribbles"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " still with the ball"
            End If
            ' The top bar for Dribble repeats the wording of draw 1, whatever the draw.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " keeps his dribble"
        ElseIf sType = "PassOK" Then
            If lrand = 1 Then
                ' PassOK names only the receiver at PlayerWithBall, so the caller must already
                ' have moved the ball to him. The passer is not mentioned.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The pass is taken by " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " catches the pass"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " receives the pass"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with the ball"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " gets a pass"
            End If
            ' The top bar is the same "with the ball" wording as draw 4, so for that draw both
            ' displays read alike.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with the ball"
        ElseIf sType = "PassHelp" Then
            If lrand = 1 Then
                ' PassHelp reads PotentialAssistBy as the driver who drew the help and
                ' PlayerWithBall as the open man who received it.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " draws the help and makes a nice pass to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            ElseIf lrand = 2 Then
                ' Draw 2 names only the passer. The receiver appears only in the top-bar text
                ' below.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " drives, sees the help coming....finds the open man and hits him "
            ElseIf lrand = 3 Then
                ' Draw 3 names only the receiver, by full PlayerName.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " receives a sweet pass"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " draws an extra defender and kicks it to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " with the drive and the dish to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            End If
            ' The top bar credits the receiver, not the passer, for every draw.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " gets a great pass"
        ElseIf sType = "Made3" Then
            ' A made three gives 3 momentum to Possession, the scoring side, and plays the generic
            ' "make" sound. No crowd sound keyed to team 0 is played here.
            UpdateMomentum(Game.Possession, 3)
            playSound("make")
            ' This is one of the three 20-phrase chains, so each phrasing appears about one time
            ' in twenty, and the Else takes only draw 20.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " knocks it down for three!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " puts it through from downtown!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s shot hits nothing but the bottom of the net!"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " puts it through from downtown!"
            ElseIf lrand = 5 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " drills the trifecta!"
            ElseIf lrand = 6 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " from way downtown....BANG!"
            ElseIf lrand = 7 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " sticks it from deep for three!"
            ElseIf lrand = 8 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " sinks the triple try!"
            ElseIf lrand = 9 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "There's a three pointer for " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName
            ElseIf lrand = 10 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " shows off his range and hits the three"
            ElseIf lrand = 11 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " sinks the long one"
            ElseIf lrand = 12 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " rattles home the three ball"
            ElseIf lrand = 13 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with a beautiful looking three pointer"
            ElseIf lrand = 14 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " fills it up from long range"
            ElseIf lrand = 15 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " drains the triple"
            ElseIf lrand = 16 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " buries it from behind the arc!"
            ElseIf lrand = 17 Then
                ' Draws 17 and 18 describe a bank shot. They are picked at random like the rest,
                ' so about 1 made three in 10 is told as off the glass.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " drops in a triple off the glass! Oh My!"
            ElseIf lrand = 18 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "Did " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " call the bank on that triple?"
            ElseIf lrand = 19 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " hits a three ball from DEEP!"
            Else
                ' Draw 20 names nobody, so about one made three in twenty leaves the shooter out
                ' of the log. He still appears in the top bar below.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "SWISH! It's good for three!"
            End If
            ' The top bar reads the same whichever of the 20 phrasings was written.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " hits a three pointer"
        ElseIf sType = "Made2" Then
            ' At BallPosition 16 the draw still runs from 1 to 20. A PrefDunk of 0 forces 1, the
            ' layup. Any other PrefDunk gives the layup on 1 (1 in 20), the named dunk on 2 (1 in
            ' 20) and the bare "SLAM DUNK" line on 3 to 20 (18 in 20). Dunks add 3 momentum and
            ' layups add 1, so PrefDunk also changes the momentum swing.
            If Game.BallPosition = 16 Then
                ' PlayerList is indexed by the PlayerID held in the shooter's court slot, so the
                ' dunk preference comes from the shooter's own record. Overwriting lrand here
                ' affects only the wording of this call.
                If PlayerList(CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerID).PrefDunk = 0 Then lrand = 1
                ' For example, PrefDunk 3 and a draw of 2 give the named dunk. PrefDunk 0 with the
                ' same draw gives the layup, because lrand was just forced to 1.
                If lrand = 1 Then
                    ' A layup gives 1 momentum, the same as a made jump shot, but plays "layup" in
                    ' place of "make".
                    UpdateMomentum(Game.Possession, 1)
                    playSound("layup")
                    ' In this branch the top bar is set before the log line, the reverse of the
                    ' dunk branches below. Both are written before the scroll at the end.
                    frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " makes the layup"
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " lays it in for an easy bucket"
                ElseIf lrand = 2 Then
                    UpdateMomentum(Game.Possession, 3)
                    playSound("dunk")
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " throws down a monster dunk!!!"
                    frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with a slam dunk"
                Else
                    ' The bare dunk line names nobody. The shooter appears only in the top bar.
                    UpdateMomentum(Game.Possession, 3)
                    playSound("dunk")
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "SLAM DUNK!!!"
                    frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with a slam dunk"
                End If
            Else
                ' Away from BallPosition 16 a made two uses the jump-shot phrases with the full 1
                ' to 20 draw, and 20 falls to "It's Good!".
                UpdateMomentum(Game.Possession, 1)
                ' A made two away from position 16 plays the same "make" sound as a three, but
                ' with 1 momentum against the three's 3.
                playSound("make")
                ' Phrases 8 and 14 describe the glass and the rim. Like the rest, they are chosen
                ' by the draw alone.
                If lrand = 1 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " hits the shot"
                ElseIf lrand = 2 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " rattles one home"
                ElseIf lrand = 3 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s shot hits nothing but the bottom of the net"
                ElseIf lrand = 4 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " knocks the shot down"
                ElseIf lrand = 5 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " hits the deuce"
                ElseIf lrand = 6 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with a great looking bucket there"
                ElseIf lrand = 7 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " hits a tough shot in traffic"
                ElseIf lrand = 8 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " with the kiss off the glass!"
                ElseIf lrand = 9 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " fills it up"
                ElseIf lrand = 10 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " drains the bucket"
                ElseIf lrand = 11 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " scores. How in the world did he get that one to fall?"
                ElseIf lrand = 12 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " buries the J"
                ElseIf lrand = 13 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s shot is good"
                ElseIf lrand = 14 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & "'s shot hits the iron, bounces up and in!"
                ElseIf lrand = 15 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with a textbook jumper"
                ElseIf lrand = 16 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " gets it to fall"
                ElseIf lrand = 17 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " got a great look there and knocked it down"
                ElseIf lrand = 18 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " made it look easy there"
                ElseIf lrand = 19 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " playing some sweet string music tonight"
                Else
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "It's Good!"
                End If
                ' The top bar reads "makes the shot" for all twenty jump-shot phrasings.
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " makes the shot"
            End If
        ElseIf sType = "Missed" Then
            ' A miss plays "miss" and calls no UpdateMomentum, so a missed shot moves no momentum
            ' in this routine.
            playSound("miss")
            ' This is a 20-phrase chain. Draws 4, 8, 11, 15 and 20 name nobody, so about a quarter
            ' of misses leave the shooter out of the log.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " missed that one"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " missed that one badly"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s shot is off the iron"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "BRICK!"
            ElseIf lrand = 5 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " can't find the mark"
            ElseIf lrand = 6 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " comes up short"
            ElseIf lrand = 7 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s shot rattles in and out"
            ElseIf lrand = 8 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The shot is off the mark"
            ElseIf lrand = 9 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " had a good look but couldn't convert"
            ElseIf lrand = 10 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s shot is off the glass and bounces away"
            ElseIf lrand = 11 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The shot rattles out"
            ElseIf lrand = 12 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " was a little to strong on that one"
            ElseIf lrand = 13 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & "'s shot hits the iron and bounces off"
            ElseIf lrand = 14 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " clangs one off the rim"
            ElseIf lrand = 15 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "No good. That one barely grazed the rim"
            ElseIf lrand = 16 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " can't get the shot to fall"
            ElseIf lrand = 17 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " didn't get a real good look at that one"
            ElseIf lrand = 18 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "I bet " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " wishes he could have that one back"
            ElseIf lrand = 19 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with a good look but can't get it to fall"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "It's off the mark!"
            End If
            ' The top bar names the shooter for every draw, including the five where the log does
            ' not.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the shot"
        ElseIf sType = "Blocked" Then
            ' A block gives the defense 2 momentum. The shooter's team is still Possession, and
            ' the blocker is PlayerWithOther on Defenders.
            UpdateMomentum(Game.Defenders, 2)
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            If lrand = 1 Then
                ' Every phrasing names the blocker, read from Defenders at DefSpot. The shooter is
                ' named in neither the log nor the top bar.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).PlayerName & " with the block!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).LastName & " got a piece of that shot!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The shot is rejected by " & CourtPlayers(Game.Defenders, DefSpot).PlayerName
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "What a fantastic block by " & CourtPlayers(Game.Defenders, DefSpot).PlayerName & "!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, DefSpot).LastName & " says get that stuff outta here!"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, DefSpot).LastName & " blocks the shot"
        ElseIf sType = "Blocked2" Then
            ' Blocked2 gives the same 2 momentum and crowd sound as Blocked. It differs only in
            ' the slot the blocker is read from.
            UpdateMomentum(Game.Defenders, 2)
            If Game.Defenders = 0 Then playSound("cheer") Else playSound("ohh")
            If lrand = 1 Then
                ' The blocker here is read at PlayerWithThird, not DefSpot, so the caller chooses
                ' which defender is credited by passing Blocked or Blocked2.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, PlayerWithThird).PlayerName & " with the block!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, PlayerWithThird).LastName & " got a piece of that shot!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The shot is rejected by " & CourtPlayers(Game.Defenders, PlayerWithThird).PlayerName
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "What a fantastic block by " & CourtPlayers(Game.Defenders, PlayerWithThird).PlayerName & "!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Defenders, PlayerWithThird).LastName & " says get that stuff outta here!"
            End If
            ' The top bar also reads PlayerWithThird, so the log and the bar name the same
            ' blocker.
            frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, PlayerWithThird).LastName & " blocks the shot"
        ElseIf sType = "DefRebound" Then
            ' Unlike the steal branches, a defensive rebound reads the rebounder from Possession
            ' at PlayerWithBall. The caller must have switched Possession to the rebounding team
            ' before this call; called before the switch, it would name an offensive player.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " pulls down the board"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " grabs the defensive rebound"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " rebounds the ball"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " grabs the board"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " comes away with the rebound"
            End If
            ' Both rebound types share draws 1, 3 and 4 word for word. Only OffRebound's top bar
            ' adds "offensive".
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " grabs the rebound"
        ElseIf sType = "OffRebound" Then
            ' OffRebound reads the same slots. The team keeping the ball is already Possession, so
            ' no switch is needed before this call.
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " pulls down the board"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " grabs the offensive rebound"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " rebounds the ball"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " grabs the board"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " comes away with an offensive rebound"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " grabs the offensive rebound"
        ElseIf sType = "TeamReb1" Then
            ' The three team-rebound types ignore lrand entirely. Each writes one fixed sentence,
            ' so the draw at the top has no effect on them.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_dead.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The ball is knocked out of bounds by the offense"
            ' The school named is whatever Possession holds now, so the caller must already have
            ' given the ball to the team taking the throw-in.
            frmTopBar.labPBP.Text = "Out of bounds - " & Teams(Game.Possession).SchoolName & " ball"
        ElseIf sType = "TeamReb2" Then
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_dead.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The ball bounces out of bounds"
            frmTopBar.labPBP.Text = "Out of bounds - " & Teams(Game.Possession).SchoolName & " ball"
        ElseIf sType = "TeamReb3" Then
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_dead.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The ball is knocked out of bounds by the defense"
            frmTopBar.labPBP.Text = "Out of bounds - " & Teams(Game.Possession).SchoolName & " ball"
        ElseIf sType = "FBMake" Then
            ' The fast-break branches remap the five-value draw so that the dunk preference, not
            ' chance, decides dunk or layup. With PrefDunk below 2, draws 1 and 2 become 4 and
            ' draw 3 becomes 5. Every result is then a layup: phrase 4 for three draws in five and
            ' phrase 5 for two.
            If PlayerList.Item(CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                ' For example, a draw of 2 becomes 4, "lays one in on the break", and a draw of 5
                ' stays 5, "with an easy bucket on the fast break".
                If lrand <= 2 Then
                    lrand = 4
                ElseIf lrand = 3 Then
                    lrand = 5
                End If
            Else
                ' The two Ifs run in sequence, but neither result is tested again. A 4 becomes 1,
                ' which the next line leaves alone, so a 4 never reaches 2.
                If lrand = 4 Then lrand = 1
                ' With PrefDunk 2 or more, only 1, 2 or 3 remain. Phrase 1 takes draws 1 and 4,
                ' phrase 2 takes draws 2 and 5, and phrase 3 takes only draw 3. A player with
                ' PrefDunk 1 therefore always lays it in here, though Made2 at position 16 can
                ' still give him a dunk.
                If lrand = 5 Then lrand = 2
            End If
            ' Every fast-break branch sets BallPosition to 16 whatever the outcome. This is the
            ' same value the Made2 branch tests to choose between layup or dunk wording and
            ' jump-shot wording.
            Game.BallPosition = 16
            ' Dunk phrases 1 to 3 each give 3 momentum and play "dunk". Layup phrases 4 and 5 give
            ' 1 and play "layup", matching the Made2 split.
            If lrand = 1 Then
                UpdateMomentum(Game.Possession, 3)
                playSound("dunk")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " slams it home on the fast break!"
            ElseIf lrand = 2 Then
                UpdateMomentum(Game.Possession, 3)
                playSound("dunk")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " with a thunderous dunk on the break!!"
            ElseIf lrand = 3 Then
                UpdateMomentum(Game.Possession, 3)
                playSound("dunk")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "WOW! What a jam on the break by " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName
            ElseIf lrand = 4 Then
                UpdateMomentum(Game.Possession, 1)
                playSound("layup")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " lays one in on the break"
            Else
                UpdateMomentum(Game.Possession, 1)
                playSound("layup")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " with an easy bucket on the fast break"
            End If
            ' This split relies on the remap above, which leaves 1 to 3 as dunk lines only and 4
            ' to 5 as layup lines only, so the top bar always matches the log. A new phrase number
            ' has to land on the correct side of 3, or the two displays will disagree.
            If lrand <= 3 Then
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " throws down a dunk"
            Else
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " makes the layup"
            End If
            ' The foul note is appended after the make text, so the log reads basket first and
            ' whistle second. The name and count come from the Defenders side at PlayerWithFoul,
            ' not PlayerWithOther. The count is read from CourtStats as it stands now, so it
            ' includes this foul only if it was already added.
            If Game.FoulOnPlay Then
                ' FoulOnPlay is read here but not reset by this routine, so whether it is cleared
                ' before the next play depends on other code.
                frmGameScreen.imgRef.Image = frmGameScreen.imgRef_deffoul.Image
                frmGameScreen.imgRef.Visible = True
                playSound("whistle")
                ' With a foul, two more lines follow the make, so a fouled fast-break make adds
                ' three lines to the log in all.
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, FoulPosition).LastName & " is whistled for the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, FoulPosition).Fouls & " on him"
                ' PSDoevents runs between the log update and the top-bar update. It appears only
                ' in the four fast-break foul notes.
                PSDoevents()
                ' This overwrites the dunk or layup top-bar text set just above, so whenever
                ' FoulOnPlay is true the bar shows the foul and not the basket.
                frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, FoulPosition).LastName & " is called for a foul (" & CourtStats(Game.Defenders, FoulPosition).Fouls & ")"
            End If
        ElseIf sType = "FBMiss" Then
            ' FBMiss plays "miss" before the remap and calls no UpdateMomentum.
            playSound("miss")
            ' This is the same remap as FBMake. With PrefDunk below 2 the log always reads a
            ' missed layup, phrases 4 or 5; otherwise it reads a missed dunk, phrases 1 to 3.
            If PlayerList.Item(CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                If lrand <= 2 Then
                    lrand = 4
                ElseIf lrand = 3 Then
                    lrand = 5
                End If
            Else
                If lrand = 4 Then lrand = 1
                If lrand = 5 Then lrand = 2
            End If
            ' This is set before the wording, so a later check of BallPosition 16 sees the ball at
            ' this spot even after a miss.
            Game.BallPosition = 16
            ' For example, PrefDunk 3 and a draw of 4 remap to 1, which logs "misses the breakaway
            ' dunk!!" and sets the top bar to "misses the dunk".
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the breakaway dunk!!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " goes for a dunk on the break but misses!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "Oh My! I can't believe " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " missed the wide open dunk on the break!"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "How embarassing, " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " had a wide open layup on the break and choked!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " blows a breakaway layup!"
            End If
            ' The split at 3 matches the remap, so a missed dunk line always pairs with "misses
            ' the dunk" and a missed layup line with "misses the layup".
            If lrand <= 3 Then
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the dunk"
            Else
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the layup"
            End If
            ' This foul note is the same as FBMake's: whistle, defensive-foul image, two log
            ' lines, and a top bar that replaces the miss summary.
            If Game.FoulOnPlay Then
                frmGameScreen.imgRef.Image = frmGameScreen.imgRef_deffoul.Image
                frmGameScreen.imgRef.Visible = True
                playSound("whistle")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, FoulPosition).LastName & " is whistled for the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, FoulPosition).Fouls & " on him"
                PSDoevents()
                frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, FoulPosition).LastName & " is called for a foul (" & CourtStats(Game.Defenders, FoulPosition).Fouls & ")"
            End If
        ElseIf sType = "FBMakewPass" Then
            ' The passer is PotentialAssistBy and the finisher is PlayerWithBall. Dunk and layup
            ' choice and momentum follow the same PrefDunk remap and 3 or 1 split as FBMake.
            If PlayerList.Item(CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                ' The remap reads the finisher's PrefDunk at PlayerWithBall, not the passer's, so
                ' only the player taking the shot decides dunk or layup.
                If lrand <= 2 Then
                    lrand = 4
                ElseIf lrand = 3 Then
                    lrand = 5
                End If

            Else
                If lrand = 4 Then lrand = 1
                If lrand = 5 Then lrand = 2
            End If
            ' As in every fast-break type, BallPosition is set to 16 before any wording is
            ' written.
            Game.BallPosition = 16
            ' The dunk phrases credit the passer by LastName. Draw 3, the alley-oop line, names
            ' both players by LastName.
            If lrand = 1 Then
                UpdateMomentum(Game.Possession, 3)
                playSound("dunk")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " pushes it up to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " who throws down a jam!"
            ElseIf lrand = 2 Then
                UpdateMomentum(Game.Possession, 3)
                playSound("dunk")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " passes to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " who slams it down on the break"
            ElseIf lrand = 3 Then
                UpdateMomentum(Game.Possession, 3)
                playSound("dunk")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "WOW!! A sweet alley-oop pass by " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " for a jam on the break!"
            ElseIf lrand = 4 Then
                ' The first layup phrase puts the finisher first and names the passer by full
                ' PlayerName.
                UpdateMomentum(Game.Possession, 1)
                playSound("layup")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " gets a great pass from " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " and lays it in on the break"
            Else
                UpdateMomentum(Game.Possession, 1)
                playSound("layup")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " lobs it ahead to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " who scores on the break"
            End If
            ' The top bar names only the finisher at PlayerWithBall, never the passer.
            If lrand <= 3 Then
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " throws down a dunk"
            Else
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " makes the layup"
            End If
            ' The foul note reads Defenders at FoulPosition and does not depend on the passer and
            ' finisher slots used above.
            If Game.FoulOnPlay Then
                frmGameScreen.imgRef.Image = frmGameScreen.imgRef_deffoul.Image
                frmGameScreen.imgRef.Visible = True
                playSound("whistle")
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, FoulPosition).LastName & " is whistled for the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, FoulPosition).Fouls & " on him"
                PSDoevents()
                frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, FoulPosition).LastName & " is called for a foul (" & CourtStats(Game.Defenders, FoulPosition).Fouls & ")"
            End If
        ElseIf sType = "FBMisswPass" Then
            ' A fast-break miss plays "miss" before any wording. It changes no momentum, and its
            ' dunk or layup wording follows the same PrefDunk remap as a make.
            playSound("miss")
            If PlayerList.Item(CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                If lrand <= 2 Then
                    lrand = 4
                ElseIf lrand = 3 Then
                    lrand = 5
                End If
            Else
                If lrand = 4 Then lrand = 1
                If lrand = 5 Then lrand = 2
            End If
            ' BallPosition is set to 16 here too, so a missed pass-ahead leaves the ball at the
            ' same spot as a make.
            Game.BallPosition = 16
            ' Every missed-pass phrasing names both players. For example, PrefDunk 0 and a draw of
            ' 3 become 5, which logs the pushes-it-up line and sets the top bar to "misses the
            ' layup".
            If lrand = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " lobs it ahead to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " but he misses the easy score!"
            ElseIf lrand = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " passes to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " who chokes on a wide open dunk!"
            ElseIf lrand = 3 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "WOW!! A sweet alley-oop pass by " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " but he bricks the jam!!"
            ElseIf lrand = 4 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " gets a great pass from " & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " but can't convert on the layup!"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & " pushes it up to " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " who misses the layup on the break!"
            End If
            ' The split at 3 again follows the remap, so the top bar names the same shot type,
            ' dunk or layup, as the log line above.
            If lrand <= 3 Then
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the dunk"
            Else
                frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the layup"
            End If
            ' The foul text follows the miss text and replaces the top-bar miss summary, as in the
            ' other fast-break branches.
            If Game.FoulOnPlay Then
                frmGameScreen.imgRef.Image = frmGameScreen.imgRef_deffoul.Image
                frmGameScreen.imgRef.Visible = True
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "FOUL! " & CourtPlayers(Game.Defenders, FoulPosition).LastName & " is whistled for the foul" & vbNewLine & "That is foul number " & CourtStats(Game.Defenders, FoulPosition).Fouls & " on him"
                PSDoevents()
                frmTopBar.labPBP.Text = CourtPlayers(Game.Defenders, FoulPosition).LastName & " is called for a foul (" & CourtStats(Game.Defenders, FoulPosition).Fouls & ")"
            End If
        ElseIf sType = "PassStop" Then
            ' The kicked-ball image is set first for every PassStop and is kept only in the kicked
            ' case below.
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_kicked.Image
            frmGameScreen.imgRef.Visible = True
            playSound("whistle")
            playSound("whistle")
            ' Only these BallPosition values are told as a kicked ball and adjust the shot clock.
            ' At any other position the pass is told as deflected out of bounds, and the shot
            ' clock is left as it is.
            If Game.BallPosition = 1 Or Game.BallPosition = 6 Or Game.BallPosition = 7 Or Game.BallPosition = 10 Or Game.BallPosition = 11 Or Game.BallPosition = 14 Or Game.BallPosition = 15 Then
                ' Among the kicked-ball phrasings, draw 1 names the receiver, draws 2 and 4 name
                ' the passer, and draws 3 and 5 name no player.
                If lrand = 1 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The pass intended for " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " was kicked by his defender."
                ElseIf lrand = 2 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & "'s pass is kicked by the defense - it may be illegal but still effective at stopping the pass!"
                ElseIf lrand = 3 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The pass is stopped but it was off the defender's foot - a kicked ball"
                ElseIf lrand = 4 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & "'s pass is off the defender's foot and whistled dead"
                Else
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The pass is knocked away...but the ref calls a kicked ball"
                End If
                ' A shot clock below 15 is raised to 15, except when no whole minute is left. In
                ' that case it is raised only to the remaining Seconds if those are under 15. For
                ' example, Minutes 0, Seconds 9, ShotClock 4 gives 9, and Minutes 0, Seconds 40,
                ' ShotClock 4 gives 15. A shot clock already at 15 or more is not changed.
                If Game.ShotClock < 15 Then
                    ' With Minutes above 0, the shot clock becomes 15 whatever Seconds holds. For
                    ' example, Minutes 2 and ShotClock 7 give 15.
                    If Minutes > 0 Then
                        Game.ShotClock = 15
                    Else
                        ' Seconds of exactly 15 takes this path, so the clock becomes 15, the same
                        ' as for any larger value.
                        If Game.Seconds >= 15 Then
                            Game.ShotClock = 15
                        Else
                            ' Setting the shot clock to the remaining seconds keeps it from
                            ' exceeding the time left. For example, Seconds 12 and ShotClock 3
                            ' give 12.
                            Game.ShotClock = Game.Seconds
                        End If
                    End If
                End If
                ' Only the kicked path writes this top-bar text, and only it can change ShotClock.
                frmTopBar.labPBP.Text = "Pass kicked by defense - dead ball"
            Else
                ' This overwrites the kicked-ball signal set at the top of the branch with the
                ' dead-ball signal. The deflected case therefore ends up showing the dead-ball
                ' image.
                frmGameScreen.imgRef.Image = frmGameScreen.imgRef_dead.Image
                frmGameScreen.imgRef.Visible = True
                ' Among the deflected phrasings, draw 1 names the receiver, draw 2 the passer and
                ' draw 4 both, while draws 3 and 5 name no player. ShotClock is not touched on
                ' this path.
                If lrand = 1 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The pass intended for " & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " was knocked out of bounds"
                ElseIf lrand = 2 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).PlayerName & " has his pass deflected out of bounds"
                ElseIf lrand = 3 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The pass goes out of bounds but the ref says it was last touched by the defense"
                ElseIf lrand = 4 Then
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PotentialAssistBy).LastName & "'s pass for " & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " was deflected out of bounds"
                Else
                    frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "The pass was deflected out of bounds"
                End If
                ' The top bar has one fixed text for the deflected case and names no player.
                frmTopBar.labPBP.Text = "Pass deflected out of bounds"
            End If
        End If
        ' Moves the caret to the end of the log and scrolls to it, so the newest line stays in
        ' view after each append. This runs for every sType, including the jump ball that replaces
        ' the whole text and a type that matched no branch.
        frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
        ' ScrollToCaret scrolls to wherever the caret currently sits. Without the Select call just
        ' before it, the view could stop short of the newest line.
        frmGameScreen.txtPBP.ScrollToCaret()
    End Sub
End Class
