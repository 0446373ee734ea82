' Updates the shared PlayCall state and drives each movement step on the game screen.
' TransitionPlay maps a stage code to new PlayStage, PlayVersion and OffenseSet values.
' MovePlayers picks a movement routine by MoveName, then moves the court image to follow the ball
' when the panel and court don't fit side by side.
Partial Public Class CGameEngine

    ''' <summary>
    ''' Stage codes outside 1 to 7 leave PlayCall unchanged. Codes 1 and 7 reset OffenseSet to 0
    ''' with PlayStage 1.
    ''' </summary>
    Private Sub TransitionPlay(ByVal iPlaystage As Short)
        ' Used to transition to next play stages.

        If iPlaystage = 1 Then
            ' Go back to Huddle.
            PlayCall.OffenseSet = 0
            PlayCall.PlayStage = 1
        ElseIf iPlaystage = 2 Then
            ' 'Reverse' Play Screen
            PlayCall.PlayStage = 1
            ' Swaps versions within the pairs 1/2 and 3/4, so version 3 becomes 4. Any other
            ' version is kept while the stage resets to 1.
            If PlayCall.PlayVersion = 1 Then
                PlayCall.PlayVersion = 2
            ElseIf PlayCall.PlayVersion = 2 Then
                PlayCall.PlayVersion = 1
            ElseIf PlayCall.PlayVersion = 3 Then
                PlayCall.PlayVersion = 4
            ElseIf PlayCall.PlayVersion = 4 Then
                PlayCall.PlayVersion = 3
            End If
        ElseIf iPlaystage = 3 Then
            ' Shoot
            If PlayCall.PlayVersion = 1 Then
                PlayCall.PlayStage = 2
                PlayCall.PlayVersion = 2
            ElseIf PlayCall.PlayVersion = 2 Then
                PlayCall.PlayStage = 2
                PlayCall.PlayVersion = 1
            Else
                ' Don't Shoot
                PlayCall.OffenseSet = 0
                PlayCall.PlayStage = 1
            End If

        ElseIf iPlaystage = 4 Then
            ' Screens
            If PlayCall.PlayVersion = 1 Then
                ' Cycles versions 1 to 2 to 3 to 4 and back to 1, so the stage alternates:
                ' versions 2 and 4 lead to stage 2.
                PlayCall.PlayStage = 1
                PlayCall.PlayVersion = 2
            ElseIf PlayCall.PlayVersion = 2 Then
                PlayCall.PlayStage = 2
                PlayCall.PlayVersion = 3
            ElseIf PlayCall.PlayVersion = 3 Then
                PlayCall.PlayStage = 1
                PlayCall.PlayVersion = 4
            ElseIf PlayCall.PlayVersion = 4 Then
                PlayCall.PlayStage = 2
                PlayCall.PlayVersion = 1
            End If
        ElseIf iPlaystage = 5 Then
            ' Cut
            If PlayCall.PlayVersion = 1 Then
                PlayCall.PlayStage = 1
            ElseIf PlayCall.PlayVersion = 2 Then
                PlayCall.PlayStage = 1
            Else
                ' Don't Shoot
                PlayCall.OffenseSet = 0
                PlayCall.PlayStage = 1
            End If
        ElseIf iPlaystage = 6 Then
            ' U Cut

            ' Always stage 1 with screens.
            PlayCall.PlayStage = 1
            Dim tVersion As Short

            ' Rnd returns a value in [0,1), so the version is 1 to 4. For example, Rnd 0.6 gives
            ' 2.4, Int gives 2, and the version is 3.
            tVersion = CShort(Int(4 * Rnd()) + 1)
            PlayCall.PlayVersion = tVersion
        ElseIf iPlaystage = 7 Then
            ' 2-ball.
            ' Go back to Huddle.
            PlayCall.OffenseSet = 0
            PlayCall.PlayStage = 1
        End If
    End Sub

    Public Sub MovePlayers(ByVal iStep As Short)

        ' ###################################################################################################################

        ' Move other Players

        If MoveName = "Start1211" Or MoveName = "Reverse1211" Or MoveName = "Start122" Or MoveName = "Reverse122" Or MoveName = "Start221" Or MoveName = "Reverse221" Or MoveName = "StartHCTrap" Then
            ' Move the other players.
            MoveOtherPlayers_Adv1211(iStep)
        Else
            ' Any other MoveName, including an empty one, uses the generic step routine.
            MovePlayersStep(iStep)
        End If

        With frmGameScreen
            ' The court is repositioned only when the panel and court together are wider than the
            ' form plus 25 units.
            If .fraGameScreenMod.Width + .imgCourt.Width > frmGameScreen.Width + 25 Then
                .fraGameScreenMod.Left = 0

                ' At 450 or less the court sits just right of the panel. At 550 or more it aligns
                ' with the form's right edge. In between, it overlaps the panel by 220 units.
                If .imgBall.Left <= 450 Then
                    .imgCourt.Left = .fraGameScreenMod.Width + 1
                ElseIf .imgBall.Left >= 550 Then
                    .imgCourt.Left = frmGameScreen.Width - .imgCourt.Width
                Else
                    .imgCourt.Left = .fraGameScreenMod.Width - 220
                End If
            End If
        End With


        ' ###################################################################################################################

    End Sub

End Class
