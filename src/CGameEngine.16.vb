' Animates one frame of a court move by moving the five home and five away player images, their
' labels and the ball part of the way toward target positions picked by the shared MoveName.
' Targets come from Game state (Half, Possession, PlayerWithBall, the offense and defense location
' tables) and CourtPlayers defender links, either through the GetLeftCord/GetTopCord family or
' from fixed pixel coordinates. Each image moves the fraction StepNo/MoveStep of its remaining
' distance, so a call with StepNo equal to MoveStep lands every moving image exactly on its
' target. Step 1 stops Timer1. The final step stops MoveTimer, may restart Timer1, hides the ball
' and frames the ball holder with picWithBall. MoveName is class state that this method reads and,
' for HCFB, rewrites.
Imports System.Data.OleDb
Imports System.Math

Partial Public Class CGameEngine

    ''' <summary>
    ''' Advances the current move by one frame. StepNo is the frame index and is divided by MoveStep
    ''' to get the interpolation fraction. Only a call with StepNo equal to MoveStep reaches a
    ''' fraction of exactly 1, and that call is the one that stops MoveTimer and finishes the move.
    ''' Earlier calls leave images part way along and keep picWithBall hidden.
    ''' </summary>
    Private Sub MovePlayersStep(ByVal StepNo As Int16)

        ' MOVING THE PLAYERS
        Dim Team0Left() As Short
        Dim Team0Top() As Short
        Dim Team1Left() As Short
        Dim Team1Top() As Short
        ' Target pixel position for the ball in this frame. It starts at 0 and is filled in only
        ' by branches that interpolate or snap the ball.
        Dim Ball_x As Int16
        Dim Ball_y As Int16
        ' True only on the call that receives MoveName HCFB. In the HC branch it makes the ball
        ' snap beside the holder's image instead of gliding toward a ball coordinate.
        Dim foundit As Boolean
        Dim LLL As Int16
        ' ReDim to 5 gives indices 0 to 5. Index 0 is never read; slots 1 to 5 line up with
        ' PlayerImagesHome/PlayerImagesAway and LabelHome/LabelVisitor. Team0 arrays hold home
        ' targets and Team1 arrays hold away targets. Any slot a branch does not fill keeps the 0
        ' written in the reset loop below.
        ReDim Team0Left(5)
        ReDim Team0Top(5)
        ReDim Team1Left(5)
        ReDim Team1Top(5)
        ' Total number of frames in a move, derived from the speed label. For example, a label of
        ' 6 gives (11 - 6) * 2 = 10 frames, 10 gives 2 frames and 1 gives 20, so a higher speed
        ' setting means fewer, larger steps. The same value is recomputed on every call, so the
        ' label should not change in the middle of a move.
        Dim MoveStep As Int16 = (11 - Val(frmTopBar.labSimSpeed.Text)) * 2
        ' MoveName is rewritten to HC here, so later calls in the same move see plain HC with
        ' foundit False. Only the first call that sees HCFB snaps the ball to the holder. Later
        ' frames interpolate the ball toward the location-based ball coordinate.
        If MoveName = "HCFB" Then
            foundit = True
            MoveName = "HC"
        Else
            foundit = False
        End If
        ' Clears all ten target slots and hides every player image and label before any of them is
        ' repositioned. They are made visible again only after all moves and MovePlayerLabels have
        ' run at the end of this call.
        For LLL = 1 To 5
            Team0Left(LLL) = 0
            Team0Top(LLL) = 0
            Team1Left(LLL) = 0
            Team1Top(LLL) = 0
            PlayerImagesHome(LLL).Visible = False
            PlayerImagesAway(LLL).Visible = False
            LabelHome(LLL).Visible = False
            LabelVisitor(LLL).Visible = False
        Next
        ' The ball is hidden for the same span. It is shown again near the end, and on the final
        ' step hidden once more.
        frmGameScreen.imgBall.Visible = False
        Ball_x = 0
        Ball_y = 0
        ' Timer1 is held off from the first frame of a move. Only the final-step block can turn it
        ' back on, and only under the pause and dead-ball conditions checked there.
        If StepNo = 1 Then
            frmGameScreen.Timer1.Enabled = False
        End If
        ' JumpBall moves only the ball. Player targets are not filled and player images are not
        ' repositioned, so the players stay where they were.
        If MoveName = "JumpBall" Then

            'adjust the ball
            If Game.Possession = 0 Then
                ' The ball stays at height 312 and glides left/right toward x 673 when Possession
                ' is 0, or toward x 341 otherwise.
                frmGameScreen.imgBall.Top = 312
                ' Worked example with MoveStep 4 and the ball starting at x 507. Step 1 gives 507
                ' + Int(166 * 0.25) = 548. Step 2 gives 548 + Int(125 * 0.5) = 610. Step 3 gives
                ' 610 + Int(63 * 0.75) = 657. Step 4 gives 657 + Int(16 * 1) = 673. Because each
                ' step takes a growing share of what remains, motion is fast early and the last
                ' step always closes the gap.
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((673 - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Top = 312
                ' The mirrored form subtracts a positive distance rather than adding a negative
                ' one. Int therefore always floors a non-negative value, and both directions round
                ' toward the current position. This current-versus-target pattern is repeated for
                ' every image in the method.
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - 341) * (StepNo / (MoveStep)))
            End If

        ElseIf MoveName = "HC" Then

            ' For an HC move, Half picks the first argument (1 or 2) passed to GetLeftCord,
            ' GetTopCord and the ball-coordinate functions. The rest of each half's block is the
            ' same.
            If Game.Half = 1 Then

                ' With Possession 1, the away team is on offense and fills the Team1 arrays while
                ' the home team fills Team0 as defense. The third and fourth arguments to the
                ' coordinate functions differ from the Possession 0 block below.
                If Game.Possession = 1 Then

                    ' LLL walks location indices 1 to 16. OffenseLocation(LLL) holds the player
                    ' slot (1 to 5) standing at that location, or 0 for an empty location, which
                    ' is skipped. The slot then picks which target entry receives that location's
                    ' coordinates.
                    For LLL = 1 To 16
                        If Game.OffenseLocation(LLL) > 0 Then
                            Team1Left(Game.OffenseLocation(LLL)) = GetLeftCord(1, LLL, 0, 0)
                            Team1Top(Game.OffenseLocation(LLL)) = GetTopCord(1, LLL, 0, 0)
                        End If
                    Next

                    For LLL = 1 To 16
                        If Game.DefenseLocation(LLL) > 0 Then
                            Team0Left(Game.DefenseLocation(LLL)) = GetLeftCord(1, LLL, 1, 0)
                            Team0Top(Game.DefenseLocation(LLL)) = GetTopCord(1, LLL, 1, 0)
                        End If
                    Next

                    ' DefenseLocation2 marks a second defender sharing a location. The two are
                    ' split vertically, 24 pixels apart. For example, if GetTopCord returns 150,
                    ' the DefenseLocation2 player targets 138 and the DefenseLocation player 162.
                    For LLL = 1 To 16
                        If Game.DefenseLocation2(LLL) > 0 Then
                            Team0Left(Game.DefenseLocation2(LLL)) = GetLeftCord(1, LLL, 1, 0)
                            Team0Top(Game.DefenseLocation2(LLL)) = GetTopCord(1, LLL, 1, 0) - 12
                            ' This overwrites the top written by the previous loop for the first
                            ' defender at a shared location. The loop must therefore stay after
                            ' the DefenseLocation loop, or the two defenders would overlap.
                            If Game.DefenseLocation(LLL) > 0 Then Team0Top(Game.DefenseLocation(LLL)) = GetTopCord(1, LLL, 1, 0) + 12
                        End If
                    Next

                Else

                    ' Possession 0 mirrors the block above: the away team is placed as defense and
                    ' the home team as offense, with 1 as the fourth argument.
                    For LLL = 1 To 16
                        If Game.DefenseLocation(LLL) > 0 Then
                            Team1Left(Game.DefenseLocation(LLL)) = GetLeftCord(1, LLL, 0, 1)
                            Team1Top(Game.DefenseLocation(LLL)) = GetTopCord(1, LLL, 0, 1)
                        End If
                    Next

                    For LLL = 1 To 16
                        If Game.DefenseLocation2(LLL) > 0 Then
                            Team1Left(Game.DefenseLocation2(LLL)) = GetLeftCord(1, LLL, 0, 1)
                            Team1Top(Game.DefenseLocation2(LLL)) = GetTopCord(1, LLL, 0, 1) - 12
                            If Game.DefenseLocation(LLL) > 0 Then Team1Top(Game.DefenseLocation(LLL)) = GetTopCord(1, LLL, 0, 1) + 12
                        End If
                    Next

                    For LLL = 1 To 16
                        If Game.OffenseLocation(LLL) > 0 Then
                            Team0Left(Game.OffenseLocation(LLL)) = GetLeftCord(1, LLL, 1, 1)
                            Team0Top(Game.OffenseLocation(LLL)) = GetTopCord(1, LLL, 1, 1)
                        End If
                    Next

                End If

                'find the ball
                For LLL = 1 To 16
                    ' The ball target comes from the location the holder occupies, via
                    ' GetLeftBallCord/GetTopBallCord with the current Possession, not from the
                    ' holder's image. If several locations match, the last one in the 16-step scan
                    ' wins.
                    If Game.PlayerWithBall = Game.OffenseLocation(LLL) Then
                        Ball_x = GetLeftBallCord(1, LLL, Game.Possession)
                        Ball_y = GetTopBallCord(1, LLL, Game.Possession)
                    End If
                Next

            Else

                ' Second half: identical to the first-half block except that 2 is passed as the
                ' half argument.
                If Game.Possession = 1 Then

                    For LLL = 1 To 16
                        If Game.OffenseLocation(LLL) > 0 Then
                            Team1Left(Game.OffenseLocation(LLL)) = GetLeftCord(2, LLL, 0, 0)
                            Team1Top(Game.OffenseLocation(LLL)) = GetTopCord(2, LLL, 0, 0)
                        End If
                    Next

                    For LLL = 1 To 16
                        If Game.DefenseLocation(LLL) > 0 Then
                            Team0Left(Game.DefenseLocation(LLL)) = GetLeftCord(2, LLL, 1, 0)
                            Team0Top(Game.DefenseLocation(LLL)) = GetTopCord(2, LLL, 1, 0)
                        End If
                    Next

                    For LLL = 1 To 16
                        If Game.DefenseLocation2(LLL) > 0 Then
                            Team0Left(Game.DefenseLocation2(LLL)) = GetLeftCord(2, LLL, 1, 0)
                            Team0Top(Game.DefenseLocation2(LLL)) = GetTopCord(2, LLL, 1, 0) - 12
                            If Game.DefenseLocation(LLL) > 0 Then Team0Top(Game.DefenseLocation(LLL)) = GetTopCord(2, LLL, 1, 0) + 12
                        End If
                    Next

                Else

                    For LLL = 1 To 16
                        If Game.DefenseLocation(LLL) > 0 Then
                            Team1Left(Game.DefenseLocation(LLL)) = GetLeftCord(2, LLL, 0, 1)
                            Team1Top(Game.DefenseLocation(LLL)) = GetTopCord(2, LLL, 0, 1)
                        End If
                    Next

                    For LLL = 1 To 16
                        If Game.DefenseLocation2(LLL) > 0 Then
                            Team1Left(Game.DefenseLocation2(LLL)) = GetLeftCord(2, LLL, 0, 1)
                            Team1Top(Game.DefenseLocation2(LLL)) = GetTopCord(2, LLL, 0, 1) - 12
                            If Game.DefenseLocation(LLL) > 0 Then Team1Top(Game.DefenseLocation(LLL)) = GetTopCord(2, LLL, 0, 1) + 12
                        End If
                    Next

                    For LLL = 1 To 16
                        If Game.OffenseLocation(LLL) > 0 Then
                            Team0Left(Game.OffenseLocation(LLL)) = GetLeftCord(2, LLL, 1, 1)
                            Team0Top(Game.OffenseLocation(LLL)) = GetTopCord(2, LLL, 1, 1)
                        End If
                    Next

                End If

                'find the ball
                For LLL = 1 To 16
                    ' Same scan for the second half. Ball_x/Ball_y stay 0 when no location matches
                    ' PlayerWithBall.
                    If Game.PlayerWithBall = Game.OffenseLocation(LLL) Then
                        Ball_x = GetLeftBallCord(2, LLL, Game.Possession)
                        Ball_y = GetTopBallCord(2, LLL, Game.Possession)
                    End If
                Next

            End If

            ' Moves all ten player images toward their HC targets with the shared fraction. A slot
            ' no location filled still has the 0 target from the reset loop.
            For LLL = 1 To 5
                If Team1Left(LLL) > PlayerImagesAway(LLL).Left Then
                    PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left + Int((Team1Left(LLL) - PlayerImagesAway(LLL).Left) * (StepNo / (MoveStep)))
                Else
                    PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left - Int((PlayerImagesAway(LLL).Left - Team1Left(LLL)) * (StepNo / (MoveStep)))
                End If
                If Team1Top(LLL) > PlayerImagesAway(LLL).Top Then
                    PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top + Int((Team1Top(LLL) - PlayerImagesAway(LLL).Top) * (StepNo / (MoveStep)))
                Else
                    PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top - Int((PlayerImagesAway(LLL).Top - Team1Top(LLL)) * (StepNo / (MoveStep)))
                End If

                If Team0Left(LLL) > PlayerImagesHome(LLL).Left Then
                    PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left + Int((Team0Left(LLL) - PlayerImagesHome(LLL).Left) * (StepNo / (MoveStep)))
                Else
                    PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left - Int((PlayerImagesHome(LLL).Left - Team0Left(LLL)) * (StepNo / (MoveStep)))
                End If
                If Team0Top(LLL) > PlayerImagesHome(LLL).Top Then
                    PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top + Int((Team0Top(LLL) - PlayerImagesHome(LLL).Top) * (StepNo / (MoveStep)))
                Else
                    PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top - Int((PlayerImagesHome(LLL).Top - Team0Top(LLL)) * (StepNo / (MoveStep)))
                End If
            Next

            ' When foundit is False the ball glides toward the location-based ball coordinate like
            ' any other image. When True it is placed directly beside the holder's image, which
            ' has already been moved this frame.
            If foundit = False Then
                If Ball_x > frmGameScreen.imgBall.Left Then
                    frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((Ball_x - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
                Else
                    frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - Ball_x) * (StepNo / (MoveStep)))
                End If
                If Ball_y > frmGameScreen.imgBall.Top Then
                    frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top + Int((Ball_y - frmGameScreen.imgBall.Top) * (StepNo / (MoveStep)))
                Else
                    frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top - Int((frmGameScreen.imgBall.Top - Ball_y) * (StepNo / (MoveStep)))
                End If

            Else
                ' Snap offsets depend on team and half. In half 1 a home holder gets the ball 30
                ' pixels right of the image's left edge and an away holder 18 pixels left of it.
                ' Half 2 swaps the two. The top is always 8 pixels below the image top.
                If Game.Possession = 0 Then
                    If Game.Half = 1 Then
                        Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left + 30
                        Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                    Else
                        Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left - 18
                        Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                    End If
                    frmGameScreen.imgBall.Left = Ball_x
                    frmGameScreen.imgBall.Top = Ball_y
                Else
                    If Game.Half = 1 Then
                        Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left - 18
                        Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                    Else
                        Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left + 30
                        Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                    End If
                    frmGameScreen.imgBall.Left = Ball_x
                    frmGameScreen.imgBall.Top = Ball_y
                End If
            End If

        ElseIf MoveName = "Pass" Then

            ' Pass moves only the ball, toward the current PlayerWithBall's image using the same
            ' team and half offsets as the HC snap. Player targets are left at 0 but no player
            ' image is moved in this branch.
            If Game.Half = 1 Then
                If Game.Possession = 1 Then
                    Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left - 18
                    Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                Else
                    Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left + 30
                    Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                End If
            Else
                If Game.Possession = 0 Then
                    Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left - 18
                    Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                Else
                    Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left + 30
                    Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                End If
            End If

            If Ball_x > frmGameScreen.imgBall.Left Then
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((Ball_x - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - Ball_x) * (StepNo / (MoveStep)))
            End If
            If Ball_y > frmGameScreen.imgBall.Top Then
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top + Int((Ball_y - frmGameScreen.imgBall.Top) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top - Int((frmGameScreen.imgBall.Top - Ball_y) * (StepNo / (MoveStep)))
            End If

        ElseIf MoveName = "PassOB" Then
            ' PassOB aims at the team opposite the one Possession names: for example, half 1 with
            ' Possession 0 targets the away image. It uses smaller offsets (12 left or 16 right, 3
            ' down) than a normal pass.
            If Game.Half = 1 Then
                If Game.Possession = 0 Then
                    Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left - 12
                    Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 3
                Else
                    Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left + 16
                    Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 3
                End If
            Else
                If Game.Possession = 1 Then
                    Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left - 12
                    Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 3
                Else
                    Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left + 16
                    Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 3
                End If
            End If

            If Ball_x > frmGameScreen.imgBall.Left Then
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((Ball_x - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - Ball_x) * (StepNo / (MoveStep)))
            End If
            If Ball_y > frmGameScreen.imgBall.Top Then
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top + Int((Ball_y - frmGameScreen.imgBall.Top) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top - Int((frmGameScreen.imgBall.Top - Ball_y) * (StepNo / (MoveStep)))
            End If

            ' On the last frame the ball is parked at -1000,-1000, outside the visible form area.
            If StepNo = (MoveStep) Then
                frmGameScreen.imgBall.Visible = False
                frmGameScreen.imgBall.Top = -1000
                frmGameScreen.imgBall.Left = -1000
                frmGameScreen.imgBall.Visible = True
            End If

        ElseIf MoveName = "ShotOB" Then
            ' ShotOB does no interpolation; every frame parks the ball off-form at -1000,-1000.
            frmGameScreen.imgBall.Visible = False
            frmGameScreen.imgBall.Top = -1000
            frmGameScreen.imgBall.Left = -1000
            frmGameScreen.imgBall.Visible = True

        ElseIf MoveName = "ShotMiss" Then

            ' Basket endpoints are (79, 312) and (923, 312). ShotMiss picks 79 for half 1 with
            ' Possession 0 or half 2 with Possession 1, and 923 otherwise.
            If Game.Half = 1 Then
                If Game.Possession = 0 Then
                    Ball_x = 79
                    Ball_y = 312
                Else
                    Ball_x = 923
                    Ball_y = 312
                End If
            Else
                If Game.Possession = 1 Then
                    Ball_x = 79
                    Ball_y = 312
                Else
                    Ball_x = 923
                    Ball_y = 312
                End If
            End If

            If Ball_x > frmGameScreen.imgBall.Left Then
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((Ball_x - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - Ball_x) * (StepNo / (MoveStep)))
            End If
            If Ball_y > frmGameScreen.imgBall.Top Then
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top + Int((Ball_y - frmGameScreen.imgBall.Top) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top - Int((frmGameScreen.imgBall.Top - Ball_y) * (StepNo / (MoveStep)))
            End If

            ' After the final frame the ball sits on the endpoint. The red box is placed 6 pixels
            ' up and left of the ball's top-left corner to outline it.
            If StepNo = (MoveStep) Then
                frmGameScreen.imgRedBox.Left = frmGameScreen.imgBall.Left - 6
                frmGameScreen.imgRedBox.Top = frmGameScreen.imgBall.Top - 6
                frmGameScreen.imgRedBox.Visible = True
            End If

        ElseIf MoveName = "ShotMake" Then

            ' ShotMake uses the opposite endpoint choice from ShotMiss for the same half and
            ' possession: half 1 with Possession 1 goes to 79.
            If Game.Half = 1 Then
                If Game.Possession = 1 Then
                    Ball_x = 79
                    Ball_y = 312
                Else
                    Ball_x = 923
                    Ball_y = 312
                End If
            Else
                If Game.Possession = 0 Then
                    Ball_x = 79
                    Ball_y = 312
                Else
                    Ball_x = 923
                    Ball_y = 312
                End If
            End If

            If Ball_x > frmGameScreen.imgBall.Left Then
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((Ball_x - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - Ball_x) * (StepNo / (MoveStep)))
            End If
            If Ball_y > frmGameScreen.imgBall.Top Then
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top + Int((Ball_y - frmGameScreen.imgBall.Top) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top - Int((frmGameScreen.imgBall.Top - Ball_y) * (StepNo / (MoveStep)))
            End If

            ' Same 6-pixel offset as the red box, using the green box instead.
            If StepNo = (MoveStep) Then
                frmGameScreen.imgGreenBox.Left = frmGameScreen.imgBall.Left - 6
                frmGameScreen.imgGreenBox.Top = frmGameScreen.imgBall.Top - 6
                frmGameScreen.imgGreenBox.Visible = True
            End If

        ElseIf MoveName = "ShotMake2" Then

            ' ShotMake2 picks endpoints exactly as ShotMiss does, not as ShotMake, then shows the
            ' green box.
            If Game.Half = 1 Then
                If Game.Possession = 0 Then
                    Ball_x = 79
                    Ball_y = 312
                Else
                    Ball_x = 923
                    Ball_y = 312
                End If
            Else
                If Game.Possession = 1 Then
                    Ball_x = 79
                    Ball_y = 312
                Else
                    Ball_x = 923
                    Ball_y = 312
                End If
            End If

            If Ball_x > frmGameScreen.imgBall.Left Then
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((Ball_x - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - Ball_x) * (StepNo / (MoveStep)))
            End If
            If Ball_y > frmGameScreen.imgBall.Top Then
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top + Int((Ball_y - frmGameScreen.imgBall.Top) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top - Int((frmGameScreen.imgBall.Top - Ball_y) * (StepNo / (MoveStep)))
            End If

            If StepNo = (MoveStep) Then
                frmGameScreen.imgGreenBox.Left = frmGameScreen.imgBall.Left - 6
                frmGameScreen.imgGreenBox.Top = frmGameScreen.imgBall.Top - 6
                frmGameScreen.imgGreenBox.Visible = True
            End If

        ElseIf MoveName = "DefReb" Then

            ' DefReb moves the ball exactly as Pass does, toward the holder's image with the same
            ' team and half offsets. No player image moves.
            If Game.Half = 1 Then
                If Game.Possession = 1 Then
                    Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left - 18
                    Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                Else
                    Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left + 30
                    Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                End If
            Else
                If Game.Possession = 0 Then
                    Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left - 18
                    Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                Else
                    Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left + 30
                    Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                End If
            End If

            If Ball_x > frmGameScreen.imgBall.Left Then
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left + Int((Ball_x - frmGameScreen.imgBall.Left) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Left = frmGameScreen.imgBall.Left - Int((frmGameScreen.imgBall.Left - Ball_x) * (StepNo / (MoveStep)))
            End If
            If Ball_y > frmGameScreen.imgBall.Top Then
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top + Int((Ball_y - frmGameScreen.imgBall.Top) * (StepNo / (MoveStep)))
            Else
                frmGameScreen.imgBall.Top = frmGameScreen.imgBall.Top - Int((frmGameScreen.imgBall.Top - Ball_y) * (StepNo / (MoveStep)))
            End If

        ElseIf MoveName = "BallUp" Then

            ' BallUp uses two fixed five-slot formations. The set starting at (308, 152) goes to
            ' the home team in half 1 with Possession 0, or to the away team in half 2 with
            ' Possession 1. The set starting at (350, 153) is used in the other two cases. Only
            ' the possessing team's arrays are filled here.
            If Game.Half = 1 Then
                If Game.Possession = 0 Then
                    Team0Left(1) = 308
                    Team0Top(1) = 152
                    Team0Left(2) = 211
                    Team0Top(2) = 61
                    Team0Left(3) = 223
                    Team0Top(3) = 223
                    Team0Left(4) = 89
                    Team0Top(4) = 76
                    Team0Left(5) = 94
                    Team0Top(5) = 216
                Else
                    Team1Left(1) = 350
                    Team1Top(1) = 153
                    Team1Left(2) = 450
                    Team1Top(2) = 242
                    Team1Left(3) = 394
                    Team1Top(3) = 61
                    Team1Left(4) = 570
                    Team1Top(4) = 214
                    Team1Left(5) = 577
                    Team1Top(5) = 72
                End If
            Else
                If Game.Possession = 1 Then
                    Team1Left(1) = 308
                    Team1Top(1) = 152
                    Team1Left(2) = 211
                    Team1Top(2) = 61
                    Team1Left(3) = 223
                    Team1Top(3) = 223
                    Team1Left(4) = 89
                    Team1Top(4) = 76
                    Team1Left(5) = 94
                    Team1Top(5) = 216
                Else
                    Team0Left(1) = 350
                    Team0Top(1) = 153
                    Team0Left(2) = 450
                    Team0Top(2) = 242
                    Team0Left(3) = 394
                    Team0Top(3) = 61
                    Team0Left(4) = 570
                    Team0Top(4) = 214
                    Team0Left(5) = 577
                    Team0Top(5) = 72
                End If
            End If
            ' While SwishYet is False, each defender is placed relative to the player they guard.
            ' CourtPlayers(team, slot).DefendedBy gives the defender's slot on the other team,
            ' which is why the target index is that value rather than LLL.
            If Game.Possession = 0 Then
                If SwishYet = False Then
                    For LLL = 1 To 5
                        If Game.Half = 1 Then
                            ' Defenders sit 25 pixels to one side at the same height. For example,
                            ' in half 1, home slot 1 targets (308, 152), so its defender targets
                            ' (283, 152). In half 2, home slot 1 targets (350, 153), so its
                            ' defender targets (375, 153).
                            Team1Left(CourtPlayers(0, LLL).DefendedBy) = Team0Left(LLL) - 25
                        Else
                            Team1Left(CourtPlayers(0, LLL).DefendedBy) = Team0Left(LLL) + 25
                        End If
                        Team1Top(CourtPlayers(0, LLL).DefendedBy) = Team0Top(LLL)
                    Next
                End If
                ' The possessing team moves first. The ball is snapped to the holder after that
                ' holder's image has moved in this frame, so the ball stays attached at every step
                ' instead of lagging behind.
                For LLL = 1 To 5
                    If Team0Left(LLL) > PlayerImagesHome(LLL).Left Then
                        PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left + Int((Team0Left(LLL) - PlayerImagesHome(LLL).Left) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left - Int((PlayerImagesHome(LLL).Left - Team0Left(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Team0Top(LLL) > PlayerImagesHome(LLL).Top Then
                        PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top + Int((Team0Top(LLL) - PlayerImagesHome(LLL).Top) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top - Int((PlayerImagesHome(LLL).Top - Team0Top(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Game.PlayerWithBall = LLL Then
                        If Game.Half = 1 Then
                            Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left + 30
                            Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                        Else
                            Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left - 18
                            Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                        End If
                        frmGameScreen.imgBall.Left = Ball_x
                        frmGameScreen.imgBall.Top = Ball_y
                    End If
                Next
                ' The defending team moves only when SwishYet is False. Otherwise its images stay
                ' where they were and the unset 0 targets are never applied.
                If SwishYet = False Then
                    For LLL = 1 To 5
                        If Team1Left(LLL) > PlayerImagesAway(LLL).Left Then
                            PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left + Int((Team1Left(LLL) - PlayerImagesAway(LLL).Left) * (StepNo / (MoveStep)))
                        Else
                            PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left - Int((PlayerImagesAway(LLL).Left - Team1Left(LLL)) * (StepNo / (MoveStep)))
                        End If
                        If Team1Top(LLL) > PlayerImagesAway(LLL).Top Then
                            PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top + Int((Team1Top(LLL) - PlayerImagesAway(LLL).Top) * (StepNo / (MoveStep)))
                        Else
                            PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top - Int((PlayerImagesAway(LLL).Top - Team1Top(LLL)) * (StepNo / (MoveStep)))
                        End If
                    Next
                End If
            Else
                ' Mirror of the home-possession case: with the away team on offense, each home
                ' defender targets 25 pixels right of its man in half 1 and 25 left in half 2.
                If SwishYet = False Then
                    For LLL = 1 To 5
                        If Game.Half = 1 Then
                            Team0Left(CourtPlayers(1, LLL).DefendedBy) = Team1Left(LLL) + 25
                        Else
                            Team0Left(CourtPlayers(1, LLL).DefendedBy) = Team1Left(LLL) - 25
                        End If
                        Team0Top(CourtPlayers(1, LLL).DefendedBy) = Team1Top(LLL)
                    Next
                End If
                For LLL = 1 To 5
                    If Team1Left(LLL) > PlayerImagesAway(LLL).Left Then
                        PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left + Int((Team1Left(LLL) - PlayerImagesAway(LLL).Left) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left - Int((PlayerImagesAway(LLL).Left - Team1Left(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Team1Top(LLL) > PlayerImagesAway(LLL).Top Then
                        PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top + Int((Team1Top(LLL) - PlayerImagesAway(LLL).Top) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top - Int((PlayerImagesAway(LLL).Top - Team1Top(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Game.PlayerWithBall = LLL Then
                        If Game.Half = 1 Then
                            Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left - 18
                            Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                        Else
                            Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left + 30
                            Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                        End If
                        frmGameScreen.imgBall.Left = Ball_x
                        frmGameScreen.imgBall.Top = Ball_y
                    End If
                Next
                If SwishYet = False Then
                    For LLL = 1 To 5
                        If Team0Left(LLL) > PlayerImagesHome(LLL).Left Then
                            PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left + Int((Team0Left(LLL) - PlayerImagesHome(LLL).Left) * (StepNo / (MoveStep)))
                        Else
                            PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left - Int((PlayerImagesHome(LLL).Left - Team0Left(LLL)) * (StepNo / (MoveStep)))
                        End If
                        If Team0Top(LLL) > PlayerImagesHome(LLL).Top Then
                            PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top + Int((Team0Top(LLL) - PlayerImagesHome(LLL).Top) * (StepNo / (MoveStep)))
                        Else
                            PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top - Int((PlayerImagesHome(LLL).Top - Team0Top(LLL)) * (StepNo / (MoveStep)))
                        End If
                    Next
                End If
            End If

        ElseIf MoveName = "HalfUp" Then

            ' HalfUp builds targets from where the images are now, not from a formation: the
            ' offense shifts 11 pixels horizontally, and the direction depends on team and half.
            ' Since targets are recomputed every frame, the shift adds up. With MoveStep 10, the
            ' left moves by Int(11 * k / 10) for k = 1 to 10, that is 1, 2, ... 9 and then 11, for
            ' about 56 pixels over the whole move.
            If Game.Half = 1 Then
                If Game.Possession = 0 Then
                    For LLL = 1 To 5
                        Team0Left(LLL) = PlayerImagesHome(LLL).Left - 11
                        ' Each top target is 2 pixels closer to 152 from either side. For example,
                        ' 200 gives 198 and 100 gives 102. A top exactly at 152 is treated as
                        ' above the line and gets 154.
                        If PlayerImagesHome(LLL).Top > 152 Then
                            Team0Top(LLL) = PlayerImagesHome(LLL).Top - 2
                        Else
                            Team0Top(LLL) = PlayerImagesHome(LLL).Top + 2
                        End If
                    Next
                Else
                    For LLL = 1 To 5
                        Team1Left(LLL) = PlayerImagesAway(LLL).Left + 11
                        If PlayerImagesAway(LLL).Top > 152 Then
                            Team1Top(LLL) = PlayerImagesAway(LLL).Top - 2
                        Else
                            Team1Top(LLL) = PlayerImagesAway(LLL).Top + 2
                        End If
                    Next
                End If
            Else
                If Game.Possession = 1 Then
                    For LLL = 1 To 5
                        Team1Left(LLL) = PlayerImagesAway(LLL).Left - 11
                        If PlayerImagesAway(LLL).Top > 152 Then
                            Team1Top(LLL) = PlayerImagesAway(LLL).Top - 2
                        Else
                            Team1Top(LLL) = PlayerImagesAway(LLL).Top + 2
                        End If
                    Next
                Else
                    For LLL = 1 To 5
                        Team0Left(LLL) = PlayerImagesHome(LLL).Left + 11
                        If PlayerImagesHome(LLL).Top > 152 Then
                            Team0Top(LLL) = PlayerImagesHome(LLL).Top - 2
                        Else
                            Team0Top(LLL) = PlayerImagesHome(LLL).Top + 2
                        End If
                    Next
                End If
            End If

            ' Unlike BallUp, HalfUp repositions defenders regardless of SwishYet, using the same
            ' 25-pixel side offset from each offensive target.
            If Game.Possession = 0 Then
                For LLL = 1 To 5
                    If Game.Half = 1 Then
                        Team1Left(CourtPlayers(0, LLL).DefendedBy) = Team0Left(LLL) - 25
                    Else
                        Team1Left(CourtPlayers(0, LLL).DefendedBy) = Team0Left(LLL) + 25
                    End If
                    Team1Top(CourtPlayers(0, LLL).DefendedBy) = Team0Top(LLL)
                Next

                ' The offense moves first and the ball is snapped to the holder's updated image
                ' inside the same loop, followed by the defense. The same order is used in the
                ' away-possession case below.
                For LLL = 1 To 5
                    If Team0Left(LLL) > PlayerImagesHome(LLL).Left Then
                        PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left + Int((Team0Left(LLL) - PlayerImagesHome(LLL).Left) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left - Int((PlayerImagesHome(LLL).Left - Team0Left(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Team0Top(LLL) > PlayerImagesHome(LLL).Top Then
                        PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top + Int((Team0Top(LLL) - PlayerImagesHome(LLL).Top) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top - Int((PlayerImagesHome(LLL).Top - Team0Top(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Game.PlayerWithBall = LLL Then
                        If Game.Half = 1 Then
                            Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left + 30
                            Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                        Else
                            Ball_x = PlayerImagesHome(Game.PlayerWithBall).Left - 18
                            Ball_y = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                        End If
                        frmGameScreen.imgBall.Left = Ball_x
                        frmGameScreen.imgBall.Top = Ball_y
                    End If
                Next

                For LLL = 1 To 5
                    If Team1Left(LLL) > PlayerImagesAway(LLL).Left Then
                        PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left + Int((Team1Left(LLL) - PlayerImagesAway(LLL).Left) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left - Int((PlayerImagesAway(LLL).Left - Team1Left(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Team1Top(LLL) > PlayerImagesAway(LLL).Top Then
                        PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top + Int((Team1Top(LLL) - PlayerImagesAway(LLL).Top) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top - Int((PlayerImagesAway(LLL).Top - Team1Top(LLL)) * (StepNo / (MoveStep)))
                    End If
                Next
            Else
                ' Away possession: home defenders are keyed through CourtPlayers(1,
                ' slot).DefendedBy and offset 25 pixels right in half 1 or left in half 2.
                For LLL = 1 To 5
                    If Game.Half = 1 Then
                        Team0Left(CourtPlayers(1, LLL).DefendedBy) = Team1Left(LLL) + 25
                    Else
                        Team0Left(CourtPlayers(1, LLL).DefendedBy) = Team1Left(LLL) - 25
                    End If
                    Team0Top(CourtPlayers(1, LLL).DefendedBy) = Team1Top(LLL)
                Next

                For LLL = 1 To 5
                    If Team1Left(LLL) > PlayerImagesAway(LLL).Left Then
                        PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left + Int((Team1Left(LLL) - PlayerImagesAway(LLL).Left) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesAway(LLL).Left = PlayerImagesAway(LLL).Left - Int((PlayerImagesAway(LLL).Left - Team1Left(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Team1Top(LLL) > PlayerImagesAway(LLL).Top Then
                        PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top + Int((Team1Top(LLL) - PlayerImagesAway(LLL).Top) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesAway(LLL).Top = PlayerImagesAway(LLL).Top - Int((PlayerImagesAway(LLL).Top - Team1Top(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Game.PlayerWithBall = LLL Then
                        If Game.Half = 1 Then
                            Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left - 18
                            Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                        Else
                            Ball_x = PlayerImagesAway(Game.PlayerWithBall).Left + 30
                            Ball_y = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                        End If
                        frmGameScreen.imgBall.Left = Ball_x
                        frmGameScreen.imgBall.Top = Ball_y
                    End If
                Next

                For LLL = 1 To 5
                    If Team0Left(LLL) > PlayerImagesHome(LLL).Left Then
                        PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left + Int((Team0Left(LLL) - PlayerImagesHome(LLL).Left) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesHome(LLL).Left = PlayerImagesHome(LLL).Left - Int((PlayerImagesHome(LLL).Left - Team0Left(LLL)) * (StepNo / (MoveStep)))
                    End If
                    If Team0Top(LLL) > PlayerImagesHome(LLL).Top Then
                        PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top + Int((Team0Top(LLL) - PlayerImagesHome(LLL).Top) * (StepNo / (MoveStep)))
                    Else
                        PlayerImagesHome(LLL).Top = PlayerImagesHome(LLL).Top - Int((PlayerImagesHome(LLL).Top - Team0Top(LLL)) * (StepNo / (MoveStep)))
                    End If
                Next
            End If
        End If

        ' Labels are repositioned only after every image has its position for this frame, so they
        ' follow the moved images.
        MovePlayerLabels()

        ' Shows again everything hidden at the start of the call. The ball is included even when a
        ' branch parked it off-form.
        For LLL = 1 To 5
            PlayerImagesHome(LLL).Visible = True
            PlayerImagesAway(LLL).Visible = True
            LabelHome(LLL).Visible = True
            LabelVisitor(LLL).Visible = True
        Next
        frmGameScreen.imgBall.Visible = True

        ' This block runs only on the final frame, where every interpolating image has landed
        ' exactly on its target.
        If StepNo = (MoveStep) Then
            frmGameScreen.MoveTimer.Enabled = False
            ' And binds tighter than Or, so Timer1 resumes only when IsPaused is False and either
            ' the ball is live or the pause checkbox is unchecked. A dead ball with the box
            ' checked leaves Timer1 off, and so does IsPaused being True.
            If (Game.IsDeadball = False Or Game.IsDeadball = True And frmGameScreen.chkPause.CheckState = CheckState.Unchecked) And IsPaused = False Then frmGameScreen.Timer1.Enabled = True
            ' Once the move ends, the ball image is hidden; the holder is instead shown by the
            ' picWithBall frame below.
            frmGameScreen.imgBall.Visible = False
            ' The frame is 8 pixels larger than the holder's image and offset 4 up and left,
            ' leaving a 4-pixel border. For example, a 40x40 image at (300, 150) gets a 48x48
            ' frame at (296, 146). A missed shot leaves no frame.
            If Game.IsInbounds = True And MoveName <> "ShotMiss" Then
                If Game.Possession = 0 Then
                    frmGameScreen.picWithBall.Width = PlayerImagesHome(Game.PlayerWithBall).Width + 8
                    frmGameScreen.picWithBall.Height = PlayerImagesHome(Game.PlayerWithBall).Height + 8
                    frmGameScreen.picWithBall.Left = PlayerImagesHome(Game.PlayerWithBall).Left - 4
                    frmGameScreen.picWithBall.Top = PlayerImagesHome(Game.PlayerWithBall).Top - 4
                    frmGameScreen.picWithBall.Visible = True
                Else
                    frmGameScreen.picWithBall.Width = PlayerImagesAway(Game.PlayerWithBall).Width + 8
                    frmGameScreen.picWithBall.Height = PlayerImagesAway(Game.PlayerWithBall).Height + 8
                    frmGameScreen.picWithBall.Left = PlayerImagesAway(Game.PlayerWithBall).Left - 4
                    frmGameScreen.picWithBall.Top = PlayerImagesAway(Game.PlayerWithBall).Top - 4
                    frmGameScreen.picWithBall.Visible = True
                End If
            End If
        Else
            ' Any frame that is not the last hides the holder frame so it does not stay behind
            ' while images move.
            frmGameScreen.picWithBall.Visible = False
        End If

    End Sub

End Class
