Option Explicit On

Imports System.Windows.Forms
Imports DAO
Imports EVBEMEX.modSql
Imports System.Math


Partial Public Class CGameCastEngine
''' <summary>
''' Tells one play, chosen by sPlay, with a phrase picked at random among several. It
''' appends the phrase to the log, sets the headline, and for key plays also sets the
''' referee picture, panel logo and colour, play label and crowd sounds. Players are read
''' from hec by side (hei.Possession or hei.Defenders) and slot; foul counts come from hed
''' and school data from hee. The fast-break cases also change hei.BallPosition, and
''' PassStop can change hei.ShotClock. It sets form controls directly, so it must run on the
''' UI thread.
''' </summary>
Private Sub doPlayText(ByVal sPlay As String)
    ' lwhich is drawn once, before the Select Case, and every case then reads it as its phrase
    ' index. Only Made2 and the four fast-break cases ever overwrite it. A Short is ample, because
    ' the largest value ever stored is 20. The draw happens before any case is matched, so Rnd is
    ' consumed on every call. That includes sPlay values that match no case and the three team
    ' rebound cases, which never read lwhich.
    Dim lwhich As Short
    ' Only these three plays have twenty phrases; every other play has five. The
    ' fast-break folding further down covers only values 1 to 5, so those cases rely on
    ' the narrow range.
    If sPlay = "Made2" Or sPlay = "Made3" Or sPlay = "Missed" Then
        ' Rnd returns a value in [0, 1), so Int(20 * Rnd()) + 1 is 1 to 20 and Int(5 *
        ' Rnd()) + 1 is 1 to 5. For example, Rnd() = 0.37 gives Int(7.4) + 1 = 8. In every
        ' case the Else branch takes the top value, so a new phrase needs a wider range
        ' here as well as a new branch.
        lwhich = CType(Int(20 * Rnd()) + 1, Short)
    Else
        ' The ends of this range: Rnd() = 0 gives Int(0) + 1 = 1, and Rnd() = 0.999 gives
        ' Int(4.995) + 1 = 5, so 5 can be drawn and 6 cannot. The conversion to Short cannot
        ' overflow, since the largest result on either branch is 20. A case with fewer distinct
        ' sentences than branches, such as Injury or PassNormal, simply repeats text for some
        ' draws.
        lwhich = CType(Int(5 * Rnd()) + 1, Short)
    End If

    ' Each case appends the play to txtPBP and a short line to frmTopBar.labPBP. An sPlay
    ' that matches no case changes nothing except the caret position at the end.
    Select Case sPlay
        ' JumpBall touches only txtPBP and labPBP. It plays no sound, does not call
        ' ScrollGameCast, and leaves the logo, panel colour, referee picture and play label as the
        ' previous play left them. Its player lookups use the fixed slots 5 and 1 rather than
        ' GameClock.PlayerWithBall, so this case works before any ball handler has been chosen.
        Case "JumpBall"
            ' No option contains vbCrLf and every option assigns instead of appending, so
            ' whichever draw comes up, the log holds exactly one line after a jump ball. Options 3
            ' and 5 name only teams(GameClock.Possession).SchoolName, so two draws in five mention
            ' no player at all.
            If lwhich = 1 Then
                ' JumpBall assigns the log instead of appending to it, so it wipes all
                ' earlier commentary. hei.Possession must already name the side that won
                ' the tip. Slot 5 of each side is the player named as jumping, and option
                ' 1 names slot 1 as the receiver.
                frmGameCast.txtPBP.Text = courtPlayers(GameClock.Possession, 5).LastName & " tips the ball back to " & courtPlayers(GameClock.Possession, 1).LastName & " for " & teams(GameClock.Possession).SchoolName
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = courtPlayers(GameClock.Possession, 5).PlayerName & " wins the jump for " & teams(GameClock.Possession).SchoolName
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = teams(GameClock.Possession).SchoolName & " wins the jump ball"
            ElseIf lwhich = 4 Then
                ' Option 4 is the only jump-ball line that reads GameClock.Defenders. It names the
                ' slot-5 player of each side, so it reads correctly only when Defenders and
                ' Possession name different sides.
                frmGameCast.txtPBP.Text = courtPlayers(GameClock.Possession, 5).PlayerName & " outjumps " & courtPlayers(GameClock.Defenders, 5).PlayerName & " to win the tip off"
            Else
                frmGameCast.txtPBP.Text = "The ball goes up...and " & teams(GameClock.Possession).SchoolName & " gets control of the ball"
            End If
            ' The headline shows only the latest play, while txtPBP keeps every line.
            frmTopBar.labPBP.Text = teams(GameClock.Possession).SchoolName & " wins the jump"
        ' Inbound names the receiver through GameClock.PlayerWithBall, so that slot must already
        ' point at the player who took the pass when this runs. Unlike BallUp, Inbound does not
        ' call StopGameSounds before its chant.
        Case "Inbound"
            ' The chant is requested before any courtPlayers lookup. It is therefore still issued
            ' if building one of the lines below throws.
            ProcessSound("chant")
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The ball is inbounded to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " gets the inbounds pass"
            ElseIf lwhich = 3 Then
                ' Option 3 names only the school, yet the headline below always names the receiver
                ' by LastName. For this draw the log and the headline differ in detail for the
                ' same play.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & teams(GameClock.Possession).SchoolName & " inbounds the ball"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The ball is passed in to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " takes the inbounds pass"
            End If
            frmTopBar.labPBP.Text = "Ball inbounded to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
        Case "BallUp"
            ' The stop comes first so that the chant queued next is not one of the sounds
            ' it stops.
            StopGameSounds()
            ProcessSound("chant")
            ' BallUp options 3 and 4 use LastName and the others use PlayerName. All five read the
            ' same GameClock.PlayerWithBall slot, so the draw changes only the wording, never
            ' which player is named.
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " brings the ball over half court"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " dribbles the ball over half court"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " brings it across the timeline"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " dribbles it up to the top of the key"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " advances the ball past midcourt"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " brings it up"
        ' Outlet, PressPass, PassHelp, FBMakewPass and FBMisswPass all read two slots on the
        ' Possession side: PotentialAssistBy as the passer and PlayerWithBall as the receiver. If
        ' both hold the same slot, the line names one player passing to himself. Nothing in this
        ' method compares the two.
        Case "Outlet"
            If lwhich = 1 Then
                ' hei.PlayerWithBall must already be the receiver and
                ' hei.PotentialAssistBy the passer when this runs; every pass case reads
                ' them that way.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " sends the outlet pass to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " outlets the ball to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " passes it over to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 4 Then
                ' Option 4 puts the receiver first in the sentence, but it reads the same two
                ' slots as the other options.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " receives the outlet pass from " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " sends the outlet pass to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            End If
            ' The headline always uses LastName for both players, so it stays short whichever of
            ' the five log lines was drawn.
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " outlets to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
        ' PressPass has the same shape as Outlet. Option 3 is the same sentence, word for word, in
        ' both cases. The two differ only in the other four wordings and in the headline verb
        ' "passes to". Neither case plays a sound, calls ScrollGameCast or changes the panel.
        Case "PressPass"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " sends the pass to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " passes the ball to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " passes it over to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " receives the pass from " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " sends the pass to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " passes to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
        ' Steals follow the order shared by most key plays in this method: momentum, then crowd
        ' sound, log line, headline, ScrollGameCast, and finally logo, panel colour and play
        ' label. Because the text is written before the logo file is loaded, the log and headline
        ' are already updated by the time anything in the panel steps runs.
        Case "DribbleStolen"
            ' Defensive plays pass the defending side to calcPoints: 2 for steals and
            ' blocks, 1 for ten-second calls, bad passes, travels and offensive fouls.
            AdjustHomeMomentum(GameClock.Defenders, 2)
            ' Side 0 gets a cheer when its defence makes the play, and an "ohh" plays when
            ' the other side's defence does. Each crowd reaction in this method is chosen
            ' by whether side 0 is the one defending.
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If
            If lwhich = 1 Then
                ' hei.Possession still names the side that lost the ball, so possession
                ' must not be switched before a steal is told. The stealer is
                ' hec(hei.Defenders, B3AAA).
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " rips the ball from " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & "!"
            ElseIf lwhich = 2 Then
                ' ShotBlocker1 does several jobs in this method. It is the stealer here and in
                ' PassStolen, and the fouler in Foul and in every fast-break foul. It is also the
                ' defender who draws the charge in OffFoul option 2, and the blocker in Blocked.
                ' Only Blocked2 reads ShotBlocker2, so a steal is always credited to whoever sits
                ' at ShotBlocker1 on the Defenders side.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " steals the dribble!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " makes a great defensive play and takes the ball from " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "!"
            ElseIf lwhich = 4 Then
                ' Option 4 names the ball handler first, but the stealer still comes from the
                ' Defenders side. GameClock.PlayerWithBall is read on the Possession side here, so
                ' it must still be the handler who lost the ball, not the defender who took it.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " has the ball stripped by " & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & "!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " steals the ball from " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "!"
            End If
            ' The headline reads "steals the dribble" for every option. The play label below says
            ' "steals the ball", the same wording PassStolen uses, so the label alone does not
            ' tell the two kinds of steal apart.
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " steals the dribble"
            ScrollGameCast()
            ' The logo path is a plain join of League.GetLogoPath() and LogoPath, so one
            ' of them must supply the separator. Image.FromFile throws
            ' FileNotFoundException when the file is missing, and the rest of the case
            ' then does not run.
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & teams(GameClock.Defenders).LogoPath)
            ' PrimeColor is an OLE colour with red in the low byte: 255 gives pure red and
            ' 16711680 gives pure blue.
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " steals the ball"

        Case "PassStolen"
            ' PassStolen charges the defenders with the same weight of 2 and picks the same cheer
            ' or "ohh" as DribbleStolen. The two cases differ only in which offensive slot is
            ' named as the victim and in their wording.
            AdjustHomeMomentum(GameClock.Defenders, 2)
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If
            If lwhich = 1 Then
                ' hei.PotentialAssistBy is the passer whose pass was taken.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " steals the pass from " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & "!"
            ElseIf lwhich = 2 Then
                ' Options 2 and 5 read only the stealer. Options 1, 3 and 4 also read
                ' GameClock.PotentialAssistBy on the Possession side as the passer who lost the
                ' ball.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " intercepts the pass!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " steps in and picks off the pass from " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & "!"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & "'s pass was stolen by " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & "!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " picks off the bad pass!"
            End If
            ' As with DribbleStolen, the headline names the kind of steal while the play label
            ' below uses the shared "steals the ball" wording.
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " steals the pass"
            ScrollGameCast()
            ' GetLogoPath is called here with empty parentheses and in DribbleStolen without them.
            ' Visual Basic treats both forms the same for a member that takes no arguments, so the
            ' two cases build the same path.
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " steals the ball"
        ' TenSeconds, BadPass, BadDribble, BadShotDribble, Foul, OffFoul, the team rebounds,
        ' PassStop and the fast-break fouls each copy a picture from one of the imgRef_ holders on
        ' frmGameCast into imgRef and make it visible. No branch of this method sets
        ' imgRef.Visible back to False. The last referee picture therefore stays up through later
        ' plays, unless something outside this method hides it.
        Case "TenSeconds"
            frmGameCast.imgRef.Image = frmGameCast.imgRef_10sec.Image
            frmGameCast.imgRef.Visible = True
            ' In every whistle case the whistle is requested before AdjustHomeMomentum and before
            ' the crowd sound. The whistle therefore always comes first in the sequence of
            ' ProcessSound calls for that play.
            ProcessSound("whistle")
            ' A ten-second call goes to the defenders with a weight of 1, and the panel
            ' switches to their logo and colour.
            AdjustHomeMomentum(GameClock.Defenders, 1)
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If
            ' Options 1 and 5 hold the same sentence, so it comes up two times in five.
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The referee calls a ten second violation!"
            ElseIf lwhich = 2 Then
                ' Option 2 names the defending school, while options 3 and 4 name the side in
                ' possession, so both GameClock.Possession and GameClock.Defenders must be
                ' current. Option 4 calls it a backcourt violation, yet the headline and play
                ' label below still say ten seconds.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & teams(GameClock.Defenders).SchoolName & " forces a ten second violation!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & teams(GameClock.Possession).SchoolName & " is whistled for a ten second violation!"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & teams(GameClock.Possession).SchoolName & " is whistled for a backcourt violation!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The referee calls a ten second violation!"
            End If
            ' Neither the headline nor the play label names a team. The only visual cue for which
            ' side benefits is the defenders' logo and colour set below.
            frmTopBar.labPBP.Text = "Ten Seconds violation"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
            frmGameCast.labGCPlay1.Text = "Ten Seconds violation"
        ' BadPass shows imgRef_dead, the same picture that the team rebounds and the deflected
        ' pass in PassStop use. Its momentum weight and crowd sound come before any text, as in
        ' the steal cases.
        Case "BadPass"
            frmGameCast.imgRef.Image = frmGameCast.imgRef_dead.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            AdjustHomeMomentum(GameClock.Defenders, 1)
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If
            If lwhich = 1 Then
                ' hei.PlayerWithBall is the intended receiver; the headline and play label
                ' charge the turnover to the passer.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " can't handle the pass from " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName
            ElseIf lwhich = 2 Then
                ' Options 2 and 4 mix PlayerName and LastName in one sentence. Option 5 names no
                ' player, so it is the one line that does not depend on either slot being set.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " throws a terrible pass over the head of " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "Whoa! That was a horrible pass out of bounds by " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & "'s pass for " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " sails out of bounds"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "That pass is in the seats, folks!"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " throws the pass away"
            ScrollGameCast()

            ' Bad passes and travels show the offending side's logo and colour, while
            ' steals and ten-second calls show the defenders'.
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " turns ball over"
        ' BadDribble is the plain travel. All five lines, the headline and the play label read
        ' GameClock.PlayerWithBall on the Possession side, and the panel shows that side's logo
        ' and colour. It shares imgRef_travel and every step other than the log text with
        ' BadShotDribble.
        Case "BadDribble"
            frmGameCast.imgRef.Image = frmGameCast.imgRef_travel.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            AdjustHomeMomentum(GameClock.Defenders, 1)
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If

            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is whistled for traveling!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "Traveling violation called on " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " has been called for traveling!"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " took too many steps there!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " traveled!"
            End If
            ' This headline, "turns it over", is word for word the one BadShotDribble uses. The
            ' headline alone therefore does not show whether a shot was involved.
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " turns it over"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " turns ball over"
        ' BadShotDribble differs from BadDribble only in its five log lines, which describe a shot
        ' being taken during the violation. Its picture, sounds, momentum weight, headline, panel
        ' and play label are identical to BadDribble's.
        Case "BadShotDribble"
            frmGameCast.imgRef.Image = frmGameCast.imgRef_travel.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            AdjustHomeMomentum(GameClock.Defenders, 1)
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If

            If lwhich = 1 Then
                ' The shot is waved off: nothing goes to the offence in calcPoints, only
                ' the defenders' weight of 1.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the shot...but there's a whistle. The ref says he traveled!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The ref blows the whistle. He says " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " moved his pivot foot!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & "'s shot goes up...but its not going to count - traveling has been called!"
            ElseIf lwhich = 4 Then
                ' Option 4 says the player puts one in before the travel is called. This method
                ' never touches the score, so that line is commentary only.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " puts one in....NO! The ref is waiving off the basket and calling a travel."
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is called for a traveling violation!"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " turns it over"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " turns ball over"
        ' The Foul case reads the fouler from ShotBlocker1 on the Defenders side, and its panel
        ' shows the defenders' logo and colour, the side that committed the foul. OffFoul mirrors
        ' this by reading the Possession side at GameClock.PlayerWithBall.
        Case "Foul"
            ' Foul passes nothing to calcPoints. Here the crowd boos when side 0 fouls and
            ' cheers when the other side does, the opposite of the pattern for defensive
            ' plays.
            frmGameCast.imgRef.Image = frmGameCast.imgRef_deffoul.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            If GameClock.Defenders = 0 Then
                ProcessSound("boo")
            Else
                ProcessSound("cheer")
            End If
            If lwhich = 1 Then
                ' The foul count is shown as it stands in hed, so it includes this foul
                ' only if the caller has already updated it. The vbCrLf inside the string
                ' splits the entry into two log lines.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is whistled for the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
            ElseIf lwhich = 2 Then
                ' All five options end with the same second line, which quotes
                ' courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls through CStr. Only the
                ' wording of the first line and the choice of LastName or PlayerName differ
                ' between draws.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " commits the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " is whistled for the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " commits the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is going to be charged with that foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
            End If
            ' The headline repeats the same count in brackets, e.g. "Smith is called for a
            ' foul (3)".
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is called for a foul (" & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & ")"
            ' ScrollGameCast is called after the headline and before the logo is loaded, the same
            ' order as the other key plays.
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
            ' The play label says "defensive foul" and carries no count. The count appears only in
            ' the log and in the headline.
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " defensive foul"
        ' OffFoul reads the fouler's count from courtPlayerStats on the Possession side at
        ' GameClock.PlayerWithBall, the offensive player with the ball. Its momentum weight of 1
        ' goes to the defenders, who drew the foul. Unlike Foul, this case does adjust momentum.
        Case "OffFoul"
            frmGameCast.imgRef.Image = frmGameCast.imgRef_offfoul.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            AdjustHomeMomentum(GameClock.Defenders, 1)
            ' Offensive foul: cheer when side 0 is defending, boo otherwise.
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("boo")
            End If
            If lwhich = 1 Then
                ' The fouler is the ball handler, hec(hei.Possession, hei.PlayerWithBall).
                ' Option 2 also names the defender at slot B3AAA as the one drawing the
                ' charge.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is whistled for the offensive foul! " & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls) & " on him"
            ElseIf lwhich = 2 Then
                ' Option 2 ends with the fouler's LastName where the other options say "him",
                ' because the subject of its first sentence is the defender who drew the charge,
                ' not the fouler. Its first line therefore names a defender, and its second line
                ' names the offensive player charged with the foul.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " draws the charge! " & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls) & " on " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is whistled for the charge! " & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls) & " on him"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " commits the offensive foul! " & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls) & " on him"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is called for a charge! " & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls) & " on him"
            End If
            ' The headline says "charge" for every option, even when the log line said "offensive
            ' foul", and it repeats the fouler's count in brackets.
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is called for a charge (" & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls) & ")"
            ScrollGameCast()
            ' The panel switches to the offending side's logo and colour.
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " commits offensive foul"
        ' Injury writes only the log and the headline. It shows no referee picture, plays no
        ' sound, adjusts no momentum, does not call ScrollGameCast and leaves the panel alone. It
        ' names no player or team, so it reads no slot from GameClock and works whatever those
        ' hold.
        Case "Injury"
            ' All five options hold the same sentence, so the draw has no visible effect
            ' here.
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "There is an injury on the play!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "There is an injury on the play!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "There is an injury on the play!"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "There is an injury on the play!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "There is an injury on the play!"
            End If
            frmTopBar.labPBP.Text = "Injured Player"
        Case "PassNormal"
            ' Pass, shot, drive and dribble lead-ins touch only the log and the headline.
            ' They play no sound, skip ScrollBoxDown and leave the logo, colour and play
            ' label from the previous key play.
            If lwhich = 1 Then
                ' Options 1 and 5 are the same sentence, so that line appears on two draws in
                ' five. The headline below always reads "makes a pass", whatever the log line
                ' said.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is looking to make a pass"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " surveys the defense"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " fires off a pass"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " looks for an open man"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is looking to make a pass"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " makes a pass"
        ' PassDef, PassHt and PassWt share one headline, "can't get his shot off". The headline
        ' therefore does not say whether defence, height or weight stopped the shot; only the log
        ' line does.
        Case "PassDef"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " to shoot...no, he can't get enough separation. Great hustle by the D!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " wants the shot but can't lose his man"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is forced to look for a pass"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " looks like he wanted that shot but couldn't get free"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is being smothered. What great ball pressure by his defender!"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " can't get his shot off"
        Case "PassHt"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is trying to get a shot off but that height disadvantage is too much"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " can't seem to get a shot over his taller defender"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " wants to shoot but he's got a big hand in his face"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is having difficulty adjusting to his taller defender"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " has to give it up, his defender is just too tall for him"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " can't get his shot off"
        Case "PassWt"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is really getting shoved around by his defender"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " just can't match strength with his man"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is trying to back his man down but can't do it"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is giving up alot of weight in this matchup"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is forced to give it up, he just can't match size with his man"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " can't get his shot off"
        ' PassDoubled is the one pass lead-in with its own headline, "is double teamed". Like the
        ' others, it reads only GameClock.PlayerWithBall.
        Case "PassDoubled"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is swamped by the double team and can't get a shot off"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " can't seem to get a shot with the double team on him"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " struggling to put up a shot with the double team on him"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is really bothered by the double team"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " has to give it up, the double team shut him down"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is double teamed"
        ' ShotNormal's headline is "takes the shot", while ShotDef, ShotHt, ShotWt and ShotOpen
        ' all use "takes the open shot". None of the shot lead-ins reports a result. That text
        ' comes only from the Made2, Made3, Missed, Blocked and Blocked2 cases.
        Case "ShotNormal"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " puts up a shot"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " takes a shot"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " puts up a shot"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " lets one go"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " shoots"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " takes the shot"
        Case "ShotDef"
            If lwhich = 1 Then
                ' The ShotDef lines describe a weak defender rather than a strong one, which is
                ' why ShotDef shares the "open shot" headline with ShotOpen.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " has got a lot of space to put one up"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " easily puts one up over his lazy defender"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is poorly guarded...and he's going to take it"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " gets great separation and puts one up"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " fires a shot and his defender doesn't even raise an arm"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " takes the open shot"
        Case "ShotHt"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " exploits the height advantage and puts up a shot"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is tempted to take advantage of this height mismatch"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " shoots easily over his shorter defender"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s man has no chance of stopping this shot"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " uses the height mismatch to his advantage and puts up a shot"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " takes the open shot"
        Case "ShotWt"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is having his way with his man down low"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " out muscles his defender and puts up a shot"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is enjoying a big weight size advantage over his man"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " looks to shoot - he's a beast in the post tonight!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " gets little resistance from his smaller defender on this shot"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " takes the open shot"
        Case "ShotOpen"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is wide open and puts up a shot"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " with no defender and he's going to shoot"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " left alone and puts up a shot"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s man went to double and he's got a wide open look"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is wide open and shoots"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " takes the open shot"
        ' DriveNormal option 3 and Dribble option 3 are the same sentence, "puts it on the floor".
        ' For that draw the log cannot tell a drive from a dribble, though the headlines differ.
        Case "DriveNormal"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is looking to take his man to the basket"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is getting ready to make his move off the dribble"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " puts it on the floor"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " attempts to drive to the basket"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " is trying to go to the hole"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " drives to the basket"
        Case "Dribble"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " keeps his dribble"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " is setting up a play"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " puts it on the floor"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " takes a couple of dribbles"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " still with the ball"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " keeps his dribble"
        ' PassOK reads only GameClock.PlayerWithBall, so it does not depend on PotentialAssistBy
        ' being set. PassHelp below reads both slots.
        Case "PassOK"
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The pass is taken by " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " catches the pass"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " receives the pass"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with the ball"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " gets a pass"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with the ball"
        Case "PassHelp"
            If lwhich = 1 Then
                ' PassHelp options 1, 4 and 5 name both passer and receiver, and option 3 names
                ' only the receiver. The headline always credits the receiver, never the passer
                ' who drew the help.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " draws the help and makes a nice pass to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            ElseIf lwhich = 2 Then
                ' Option 2 names only the passer, not the receiver.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " drives, sees the help coming....finds the open man and hits him "
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " receives a sweet pass"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " draws an extra defender and kicks it to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " with the drive and the dish to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " gets a great pass"
        ' Made3 draws from twenty phrases. Options 2 and 4 are the same sentence, once with
        ' LastName and once with PlayerName. Made3 neither reads nor changes
        ' GameClock.BallPosition, so a made three is told the same way from any position.
        Case "Made3"
            ' The three is credited before the text, with a weight of 3 for the possession
            ' side.
            AdjustHomeMomentum(GameClock.Possession, 3)
            ' The "make" sound is the one the non-rim branch of Made2 uses. The two kinds of
            ' basket differ in momentum weight but not in sound.
            ProcessSound("make")
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " knocks it down for three!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " puts it through from downtown!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s shot hits nothing but the bottom of the net!"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " puts it through from downtown!"
            ElseIf lwhich = 5 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " drills the trifecta!"
            ElseIf lwhich = 6 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " from way downtown....BANG!"
            ElseIf lwhich = 7 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " sticks it from deep for three!"
            ElseIf lwhich = 8 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " sinks the triple try!"
            ElseIf lwhich = 9 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "There's a three pointer for " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName
            ElseIf lwhich = 10 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " shows off his range and hits the three"
            ElseIf lwhich = 11 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " sinks the long one"
            ElseIf lwhich = 12 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " rattles home the three ball"
            ElseIf lwhich = 13 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with a beautiful looking three pointer"
            ElseIf lwhich = 14 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " fills it up from long range"
            ElseIf lwhich = 15 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " drains the triple"
            ElseIf lwhich = 16 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " buries it from behind the arc!"
            ElseIf lwhich = 17 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " drops in a triple off the glass! Oh My!"
            ElseIf lwhich = 18 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "Did " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " call the bank on that triple?"
            ElseIf lwhich = 19 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " hits a three ball from DEEP!"
            Else
                ' Option 20 names no player; it is the Else branch, reached only by the
                ' top draw.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "SWISH! It's good for three!"
            End If
            ' The headline uses LastName and the play label below uses PlayerName, the same split
            ' as in the other key plays.
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " hits a three pointer"
            ScrollGameCast()
            ' Each key play reloads the logo from disk through Image.FromFile, even when the
            ' previous play already showed the same team.
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes three point shot"
        ' Made2 is the only non-fast-break key play that calls ScrollGameCast and sets the logo
        ' and colour before writing any text. A failure while loading the logo therefore leaves
        ' the log and headline untouched, where in the other key plays the text is already
        ' written.
        Case "Made2"
            ' Made2 sets the possession side's logo and colour before choosing a phrase,
            ' for rim and non-rim makes alike.
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' Position 16 is the only one where a made two is told as a layup or dunk. The
            ' four fast-break cases force the ball to this position before telling the
            ' play.
            If GameClock.BallPosition = 16 Then
                ' A PrefDunk of 0 forces the layup line. Any other PrefDunk leaves the
                ' choice to lwhich. Since lwhich runs 1 to 20 for Made2, only a draw of 1
                ' gives a layup: 1 chance in 20 against 19 for a dunk. On the fast break a
                ' PrefDunk of 1 always gives a layup instead.
                If PlayerList.Item(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerID).PrefDunk = 0 Then
                    ' Forcing lwhich to 1 sends the play into the layup branch below and discards
                    ' the original draw. For example, PrefDunk 0 with a draw of 14 still tells a
                    ' layup. PrefDunk 2 with the same draw falls into the Else branch and tells
                    ' "SLAM DUNK!!!".
                    lwhich = 1
                End If

                ' Among the rim makes, draw 2 gets the "monster dunk" line, and draws 3 to 20 all
                ' share the bare "SLAM DUNK!!!" line. With a non-zero PrefDunk, that short line
                ' therefore appears for 18 draws out of 20.
                If lwhich = 1 Then
                    ' Layups and other made twos pass 1 to calcPoints; dunks and threes
                    ' pass 3, so here a dunk is handled the same way as a three.
                    AdjustHomeMomentum(GameClock.Possession, 1)
                    ProcessSound("layup")
                    frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " makes the layup"
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " lays it in for an easy bucket"
                    frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes layup"
                ElseIf lwhich = 2 Then
                    AdjustHomeMomentum(GameClock.Possession, 3)
                    ProcessSound("dunk")
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " throws down a monster dunk!!!"
                    frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with a slam dunk"
                    frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes slam dunk"
                Else
                    AdjustHomeMomentum(GameClock.Possession, 3)
                    ProcessSound("dunk")
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "SLAM DUNK!!!"
                    frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with a slam dunk"

                    frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes slam dunk"
                End If
            Else
                ' Any position other than 16 is told as a jumper, with the "make" sound
                ' and a weight of 1.
                AdjustHomeMomentum(GameClock.Possession, 1)
                ' Outside position 16, every made two gets the same momentum weight and sound
                ' whatever the draw. Only the log line varies; the headline and play label are
                ' fixed.
                ProcessSound("make")
                If lwhich = 1 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " hits the shot"
                ElseIf lwhich = 2 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " rattles one home"
                ElseIf lwhich = 3 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s shot hits nothing but the bottom of the net"
                ElseIf lwhich = 4 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " knocks the shot down"
                ElseIf lwhich = 5 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " hits the deuce"
                ElseIf lwhich = 6 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with a great looking bucket there"
                ElseIf lwhich = 7 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " hits a tough shot in traffic"
                ElseIf lwhich = 8 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " with the kiss off the glass!"
                ElseIf lwhich = 9 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " fills it up"
                ElseIf lwhich = 10 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " drains the bucket"
                ElseIf lwhich = 11 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " scores. How in the world did he get that one to fall?"
                ElseIf lwhich = 12 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " buries the J"
                ElseIf lwhich = 13 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s shot is good"
                ElseIf lwhich = 14 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & "'s shot hits the iron, bounces up and in!"
                ElseIf lwhich = 15 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with a textbook jumper"
                ElseIf lwhich = 16 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " gets it to fall"
                ElseIf lwhich = 17 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " got a great look there and knocked it down"
                ElseIf lwhich = 18 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " made it look easy there"
                ElseIf lwhich = 19 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " playing some sweet string music tonight"
                Else
                    ' The Else branch is draw 20 and names no player.
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "It's Good!"
                End If
                ' These twenty lines are reached with lwhich unchanged. Only the rim branch can
                ' overwrite the draw, so every non-rim phrase is equally likely.
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " makes the shot"

                ' Made2 takes the two-point value from sPlay, not from GameClock.BallPosition. The
                ' position only chooses between rim and non-rim wording.
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes two point shot"
            End If
        Case "Missed"
            ' The miss sound plays for every missed shot, whatever the position.
            ProcessSound("miss")
            ' Missed draws from twenty phrases, and options 4, 8, 11, 15 and 20 name no player.
            ' Unlike Made2, it has no special wording for position 16. The position affects only
            ' the play label at the end.
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " missed that one"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " missed that one badly"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s shot is off the iron"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "BRICK!"
            ElseIf lwhich = 5 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " can't find the mark"
            ElseIf lwhich = 6 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " comes up short"
            ElseIf lwhich = 7 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s shot rattles in and out"
            ElseIf lwhich = 8 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The shot is off the mark"
            ElseIf lwhich = 9 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " had a good look but couldn't convert"
            ElseIf lwhich = 10 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s shot is off the glass and bounces away"
            ElseIf lwhich = 11 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The shot rattles out"
            ElseIf lwhich = 12 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " was a little to strong on that one"
            ElseIf lwhich = 13 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & "'s shot hits the iron and bounces off"
            ElseIf lwhich = 14 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " clangs one off the rim"
            ElseIf lwhich = 15 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "No good. That one barely grazed the rim"
            ElseIf lwhich = 16 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " can't get the shot to fall"
            ElseIf lwhich = 17 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " didn't get a real good look at that one"
            ElseIf lwhich = 18 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "I bet " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " wishes he could have that one back"
            ElseIf lwhich = 19 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with a good look but can't get it to fall"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "It's off the mark!"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the shot"
            ' For a miss, ScrollGameCast and the panel update come after the headline, and the
            ' panel shows the shooting side's logo and colour.
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' The play label depends on shot position. Positions up to 5 (0 and below
            ' included) read as three-point misses. Positions 6 to 11 and 14 read as jump
            ' shots. Positions 12, 13, 15 and above read as inside shots.
            If GameClock.BallPosition <= 5 Then
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses three point shot"
            ElseIf GameClock.BallPosition <= 11 Or GameClock.BallPosition = 14 Then
                ' Some traces: position 14 fails the <= 11 test but matches = 14, so it reads as a
                ' jump shot. Position 12 fails both tests and reads as an inside shot. Position
                ' 16, where the fast-break cases put the ball, also reads as an inside shot.
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses jump shot"
            Else
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses inside shot"
            End If
        ' A block credits the defenders in calcPoints and the crowd sound. The logo and
        ' colour are the shooting side's, and the play label reads as the shooter's miss
        ' with the block in brackets.
        Case "Blocked"
            AdjustHomeMomentum(GameClock.Defenders, 2)
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If
            If lwhich = 1 Then
                ' The log line and the headline name only the blocker. The shooter at
                ' GameClock.PlayerWithBall appears only in the play label at the end of the case.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " with the block!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " got a piece of that shot!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The shot is rejected by " & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "What a fantastic block by " & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & "!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " says get that stuff outta here!"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " blocks the shot"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' Both names sit in one label, shooter first and blocker in brackets. Both sides'
            ' slots must therefore be valid when a block is told.
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses shot (" & courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " blocked shot)"
        ' Blocked2 is Blocked with the blocker at slot C3AA1 instead of B3AAA.
        Case "Blocked2"
            AdjustHomeMomentum(GameClock.Defenders, 2)
            If GameClock.Defenders = 0 Then
                ProcessSound("cheer")
            Else
                ProcessSound("ohh")
            End If
            If lwhich = 1 Then
                ' Apart from the blocker's slot, every line here matches Blocked: the same weight
                ' of 2, the same crowd sound, the same five sentences and the same panel.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker2).PlayerName & " with the block!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker2).LastName & " got a piece of that shot!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The shot is rejected by " & courtPlayers(GameClock.Defenders, ShotBlocker2).PlayerName
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "What a fantastic block by " & courtPlayers(GameClock.Defenders, ShotBlocker2).PlayerName & "!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Defenders, ShotBlocker2).LastName & " says get that stuff outta here!"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker2).LastName & " blocks the shot"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses shot (" & courtPlayers(GameClock.Defenders, ShotBlocker2).PlayerName & " blocked shot)"
        ' DefRebound and OffRebound share options 1, 3 and 4 word for word; only options 2 and 5
        ' name the rebound type. Neither case adjusts momentum or plays a sound. Both set the
        ' panel to the GameClock.Possession side's logo and colour.
        Case "DefRebound"
            ' hei.Possession must already be the rebounding side, since the rebounder is
            ' read from it.
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " pulls down the board"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " grabs the defensive rebound"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " rebounds the ball"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " grabs the board"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " comes away with the rebound"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " grabs the rebound"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' The play label is the only place, besides the headline and two of the five log
            ' lines, where the rebound is called defensive.
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " defensive rebound"
        Case "OffRebound"
            ' The rebounder is read from hei.Possession here too; on an offensive rebound
            ' possession has not changed.
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " pulls down the board"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " grabs the offensive rebound"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " rebounds the ball"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " grabs the board"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " comes away with an offensive rebound"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " grabs the offensive rebound"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " offensive rebound"
        ' Team rebounds use no phrase, so lwhich is ignored. The headline gives the ball
        ' to hei.Possession, so possession must already be updated when this runs.
        Case "TeamReb1"
            ' The three team rebound cases differ only in the log sentence. Each shows
            ' imgRef_dead, requests a whistle and sets the same headline. None of them calls
            ' ScrollGameCast, changes the logo, colour or play label, or reads a player slot.
            frmGameCast.imgRef.Image = frmGameCast.imgRef_dead.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The ball is knocked out of bounds by the offense"
            frmTopBar.labPBP.Text = "Out of bounds - " & teams(GameClock.Possession).SchoolName & " ball"
        Case "TeamReb2"
            frmGameCast.imgRef.Image = frmGameCast.imgRef_dead.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The ball bounces out of bounds"
            frmTopBar.labPBP.Text = "Out of bounds - " & teams(GameClock.Possession).SchoolName & " ball"
        Case "TeamReb3"
            frmGameCast.imgRef.Image = frmGameCast.imgRef_dead.Image
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The ball is knocked out of bounds by the defense"
            frmTopBar.labPBP.Text = "Out of bounds - " & teams(GameClock.Possession).SchoolName & " ball"
        Case "FBMake"
            ' FBMake, like Made2, calls ScrollGameCast and sets the scoring side's logo and colour
            ' before any text. These steps run even when a foul on the play later replaces the
            ' logo and colour.
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' On a fast break the dunk-or-layup choice comes from PrefDunk alone, not from
            ' chance. Here lwhich is 1 to 5. With PrefDunk below 2, values 1 and 2 become
            ' 4 and 3 becomes 5, so only the layup lines remain. With PrefDunk 2 or more,
            ' 4 becomes 1 and 5 becomes 2, so only the dunk lines remain. For example,
            ' lwhich 3 with PrefDunk 1 becomes 5 (the easy-bucket layup), and lwhich 5
            ' with PrefDunk 3 becomes 2 (the thunderous dunk).
            If PlayerList.Item(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                If lwhich <= 2 Then
                    ' lwhich <= 2 covers draws 1 and 2, since the draw is never below 1. With
                    ' PrefDunk below 2, draws 1, 2 and 4 end as 4 and draws 3 and 5 end as 5. The
                    ' first layup line therefore comes up three times in five and the second two
                    ' times in five.
                    lwhich = 4
                ElseIf lwhich = 3 Then
                    lwhich = 5
                End If
            Else
                If lwhich = 4 Then
                    lwhich = 1
                ElseIf lwhich = 5 Then
                    lwhich = 2
                End If
            End If
            ' This writes game state, not just display: hei.BallPosition stays at 16 for
            ' whatever reads it after this call, whatever position the break started from.
            GameClock.BallPosition = 16

            ' Dunk lines pass a weight of 3 to AdjustHomeMomentum and layup lines pass 1, the same
            ' split as the rim branch of Made2.
            If lwhich = 1 Then
                AdjustHomeMomentum(GameClock.Possession, 3)
                ProcessSound("dunk")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " slams it home on the fast break!"
            ElseIf lwhich = 2 Then
                AdjustHomeMomentum(GameClock.Possession, 3)
                ProcessSound("dunk")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " with a thunderous dunk on the break!!"
            ElseIf lwhich = 3 Then
                AdjustHomeMomentum(GameClock.Possession, 3)
                ProcessSound("dunk")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "WOW! What a jam on the break by " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName
            ElseIf lwhich = 4 Then
                AdjustHomeMomentum(GameClock.Possession, 1)
                ProcessSound("layup")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " lays one in on the break"
            Else
                AdjustHomeMomentum(GameClock.Possession, 1)
                ProcessSound("layup")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " with an easy bucket on the fast break"
            End If
            ' After the folding above, lwhich <= 3 holds exactly when a dunk line was
            ' written, so the headline and play label always match the log text.
            If lwhich <= 3 Then
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " throws down a dunk"
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes slam dunk"
            Else
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " makes the layup"
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes layup"
            End If

            ' The foul is told after the basket. Its headline, logo, colour and play label
            ' therefore replace the scoring ones set just above. The fouler's name and
            ' count come from hec and hed at index hcw on the defending side.
            If GameClock.FoulOnPlay Then
                ' The fast-break foul block plays only the whistle. It makes no crowd reaction and
                ' no AdjustHomeMomentum call, unlike the Foul case. It appends its line after the
                ' basket, so the log shows the make first and then the foul.
                frmGameCast.imgRef.Image = frmGameCast.imgRef_deffoul.Image
                frmGameCast.imgRef.Visible = True
                ProcessSound("whistle")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is whistled for the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
                ' PSDoevents runs between the log append and the headline update. Only the four
                ' fast-break foul blocks call it in this method.
                PSDoevents()
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is called for a foul (" & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & ")"
                ScrollGameCast()
                ' When GameClock.FoulOnPlay is set, Image.FromFile runs twice in one call, once
                ' for each side. The defenders' logo is the one left showing.
                frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
                frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " defensive foul"
            End If
        ' FBMiss and FBMisswPass adjust no momentum and play only the miss sound, whatever the
        ' fold picks. The dunk or layup distinction shows only in the log line and the headline.
        Case "FBMiss"
            ' The miss sound plays before the folding; the panel is updated only after the
            ' headline is set.
            ProcessSound("miss")
            ' The fold reads PrefDunk of the player at GameClock.PlayerWithBall, looked up through
            ' PlayerList by that player's PlayerID.
            If PlayerList.Item(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                ' Same PrefDunk folding as in FBMake; the lwhich <= 3 test below relies on
                ' it to choose the dunk or layup headline.
                If lwhich <= 2 Then
                    lwhich = 4
                ElseIf lwhich = 3 Then
                    lwhich = 5
                End If
            Else
                If lwhich = 4 Then
                    lwhich = 1
                ElseIf lwhich = 5 Then
                    lwhich = 2
                End If
            End If
            ' Same fixed position as FBMake; it is left at 16 after the miss too.
            GameClock.BallPosition = 16

            ' After folding, a PrefDunk below 2 can reach only options 4 and 5, the layup misses.
            ' A PrefDunk of 2 or more can reach only options 1 to 3, the dunk misses.
            If lwhich = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the breakaway dunk!!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " goes for a dunk on the break but misses!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "Oh My! I can't believe " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " missed the wide open dunk on the break!"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "How embarassing, " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " had a wide open layup on the break and choked!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " blows a breakaway layup!"
            End If
            ' lwhich <= 3 means a dunk line was written, as the folding above guarantees.
            If lwhich <= 3 Then
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the dunk"
            Else
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the layup"
            End If
            ' On the fast-break misses, ScrollGameCast and the panel come after the headline. On
            ' the fast-break makes they come first.
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' "misses inside shot" is the label Missed would also give for position 16, the
            ' position this case has just set.
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses inside shot"
            ' Same foul handling as in FBMake. It runs after the miss, so the defenders'
            ' logo and colour replace the shooting side's.
            If GameClock.FoulOnPlay Then
                frmGameCast.imgRef.Image = frmGameCast.imgRef_deffoul.Image
                frmGameCast.imgRef.Visible = True
                ProcessSound("whistle")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is whistled for the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
                PSDoevents()
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is called for a foul (" & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & ")"
                ScrollGameCast()
                frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
                frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " defensive foul"
            End If
        Case "FBMakewPass"
            ' hei.PotentialAssistBy is the passer on the break and hei.PlayerWithBall the
            ' finisher.
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' The fold reads PrefDunk of the finisher at GameClock.PlayerWithBall, never of the
            ' passer. A pass to a player with PrefDunk below 2 therefore always ends in a layup
            ' line.
            If PlayerList.Item(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                ' Same PrefDunk folding as in FBMake.
                If lwhich <= 2 Then
                    lwhich = 4
                ElseIf lwhich = 3 Then
                    lwhich = 5
                End If
            Else
                If lwhich = 4 Then
                    lwhich = 1
                ElseIf lwhich = 5 Then
                    lwhich = 2
                End If
            End If
            ' Same fixed position as FBMake.
            GameClock.BallPosition = 16

            If lwhich = 1 Then
                AdjustHomeMomentum(GameClock.Possession, 3)
                ProcessSound("dunk")
                ' The three dunk lines name the passer first. Option 3 calls the pass an
                ' alley-oop, though the fold is driven only by the finisher's PrefDunk.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " pushes it up to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " who throws down a jam!"
            ElseIf lwhich = 2 Then
                AdjustHomeMomentum(GameClock.Possession, 3)
                ProcessSound("dunk")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " passes to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " who slams it down on the break"
            ElseIf lwhich = 3 Then
                AdjustHomeMomentum(GameClock.Possession, 3)
                ProcessSound("dunk")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "WOW!! A sweet alley-oop pass by " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " for a jam on the break!"
            ElseIf lwhich = 4 Then
                AdjustHomeMomentum(GameClock.Possession, 1)
                ProcessSound("layup")
                ' Option 4 names the finisher first and the passer by PlayerName. Option 5
                ' reverses that order.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " gets a great pass from " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " and lays it in on the break"
            Else
                AdjustHomeMomentum(GameClock.Possession, 1)
                ProcessSound("layup")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " lobs it ahead to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " who scores on the break"
            End If
            ' The headline and the play label credit only the finisher. The passer appears only in
            ' the log line.
            If lwhich <= 3 Then
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " throws down a dunk"
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes slam dunk"
            Else
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " makes the layup"
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes layup"
            End If
            ' Same foul handling as in FBMake.
            If GameClock.FoulOnPlay Then
                frmGameCast.imgRef.Image = frmGameCast.imgRef_deffoul.Image
                frmGameCast.imgRef.Visible = True
                ProcessSound("whistle")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is whistled for the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
                PSDoevents()
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is called for a foul (" & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & ")"
                ScrollGameCast()
                frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
                frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " defensive foul"
            End If
        ' FBMisswPass mirrors FBMiss step for step. The one difference is that its log lines also
        ' name the passer at GameClock.PotentialAssistBy.
        Case "FBMisswPass"
            ProcessSound("miss")
            If PlayerList.Item(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerID).PrefDunk < 2 Then
                ' Same PrefDunk folding as in FBMake.
                If lwhich <= 2 Then
                    lwhich = 4
                ElseIf lwhich = 3 Then
                    lwhich = 5
                End If
            Else
                If lwhich = 4 Then
                    lwhich = 1
                ElseIf lwhich = 5 Then
                    lwhich = 2
                End If
            End If
            ' Same fixed position as FBMake.
            GameClock.BallPosition = 16
            If lwhich = 1 Then
                ' After folding, option 1 is reached only when the finisher's PrefDunk is 2 or
                ' more, so the headline below reads "misses the dunk" for this line.
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " lobs it ahead to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " but he misses the easy score!"
            ElseIf lwhich = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " passes to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " who chokes on a wide open dunk!"
            ElseIf lwhich = 3 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "WOW!! A sweet alley-oop pass by " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " but he bricks the jam!!"
            ElseIf lwhich = 4 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " gets a great pass from " & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " but can't convert on the layup!"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & " pushes it up to " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " who misses the layup on the break!"
            End If
            If lwhich <= 3 Then
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the dunk"
            Else
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the layup"
            End If
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Possession).PrimeColor)
            ' As in FBMiss, the label ignores whether a dunk or a layup was missed.
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses inside shot"
            ' Same foul handling as in FBMake.
            If GameClock.FoulOnPlay Then
                frmGameCast.imgRef.Image = frmGameCast.imgRef_deffoul.Image
                frmGameCast.imgRef.Visible = True
                ProcessSound("whistle")
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "FOUL! " & courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is whistled for the foul" & vbCrLf & "That is foul number " & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & " on him"
                PSDoevents()
                frmTopBar.labPBP.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).LastName & " is called for a foul (" & CStr(courtPlayerStats(GameClock.Defenders, ShotBlocker1).Fouls) & ")"
                ScrollGameCast()
                frmGameCast.imgGCLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
                frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(GameClock.Defenders).PrimeColor)
                frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " defensive foul"
            End If
        ' PassStop is the only case here that can write GameClock.ShotClock. It chooses between
        ' its two stories by GameClock.BallPosition, not by lwhich. Both stories read
        ' GameClock.PlayerWithBall as the intended receiver and GameClock.PotentialAssistBy as the
        ' passer. Neither adjusts momentum, calls ScrollGameCast or changes the panel.
        Case "PassStop"
            ' The referee shows the kicked-ball picture first; the deflection branch below
            ' replaces it.
            frmGameCast.imgRef.Image = frmGameCast.imgRef_kicked.Image
            ' imgRef is made visible before the position test, so it is shown on both paths.
            frmGameCast.imgRef.Visible = True
            ProcessSound("whistle")
            ' At positions 1, 6, 7, 10, 11, 14 and 15 a stopped pass is a kicked ball, and
            ' the shot clock may be reset. At every other position it is a pass deflected
            ' out of bounds with no shot clock change.
            If GameClock.BallPosition = 1 Or GameClock.BallPosition = 6 Or GameClock.BallPosition = 7 Or GameClock.BallPosition = 10 Or GameClock.BallPosition = 11 Or GameClock.BallPosition = 14 Or GameClock.BallPosition = 15 Then
                ' Position 16, where the fast-break cases leave the ball, is not in this list. A
                ' stopped pass at position 16 is therefore told as a deflection, as is one at
                ' position 0.
                If lwhich = 1 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The pass intended for " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " was kicked by his defender."
                ElseIf lwhich = 2 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & "'s pass is kicked by the defense - it may be illegal but still effective at stopping the pass!"
                ElseIf lwhich = 3 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The pass is stopped but it was off the defender's foot - a kicked ball"
                ElseIf lwhich = 4 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & "'s pass is off the defender's foot and whistled dead"
                Else
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The pass is knocked away...but the ref calls a kicked ball"
                End If
                ' A kicked ball only ever raises the shot clock, never lowers it. Below 15
                ' it goes up to 15, but when no whole minute is left it is capped at the
                ' seconds left in the game. For example, with 0:09 on the game clock and 4
                ' on the shot clock it becomes 9; with 1:30 left and 12 on the shot clock
                ' it becomes 15; a shot clock of 20 is left as it is. The
                ' deflected-out-of-bounds branch below changes no shot clock.
                If GameClock.ShotClock < 15 Then
                    ' Any whole minute left means at least 60 seconds remain, so the full
                    ' 15 always fits.
                    If GameClock.Minutes > 0 Then
                        ' For example, 2:05 left (Minutes 2) with a shot clock of 3 gives 15,
                        ' without Seconds being read.
                        GameClock.ShotClock = 15
                    Else
                        ' Seconds of exactly 15 passes this test and gives 15. At 0:00 the branch
                        ' below sets the shot clock to 0.
                        If GameClock.Seconds >= 15 Then
                            GameClock.ShotClock = 15
                        Else
                            ' Under 15 seconds left in the game, the shot clock is set
                            ' equal to the game clock's seconds.
                            GameClock.ShotClock = GameClock.Seconds
                        End If
                    End If
                End If
                ' The headline calls the ball dead but names no side.
                frmTopBar.labPBP.Text = "Pass kicked by defense - dead ball"
            Else
                ' The deflection replaces the kicked-ball referee picture set above. The
                ' whistle has already been queued for both outcomes.
                frmGameCast.imgRef.Image = frmGameCast.imgRef_dead.Image
                frmGameCast.imgRef.Visible = True
                ' Options 2 and 4 read the passer, options 1 and 4 read the receiver, and options
                ' 3 and 5 read neither slot.
                If lwhich = 1 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The pass intended for " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " was knocked out of bounds"
                ElseIf lwhich = 2 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).PlayerName & " has his pass deflected out of bounds"
                ElseIf lwhich = 3 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The pass goes out of bounds but the ref says it was last touched by the defense"
                ElseIf lwhich = 4 Then
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).LastName & "'s pass for " & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " was deflected out of bounds"
                Else
                    frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "The pass was deflected out of bounds"
                End If
                ' The deflection headline names neither player nor team, like the kicked-ball
                ' headline.
                frmTopBar.labPBP.Text = "Pass deflected out of bounds"
            End If

    End Select
    ' Assigning txtPBP.Text puts the caret back at the start. The caret is therefore moved
    ' to the end and scrolled into view after every play, including plays that never call
    ' ScrollBoxDown, so the newest line stays visible.
    frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
    ' Select with a length of 0 leaves no text highlighted, only a caret after the last character,
    ' and this call brings that point into view. If the log is empty, Length is 0 and the caret
    ' stays at the start.
    frmGameCast.txtPBP.ScrollToCaret()
End Sub
End Class
