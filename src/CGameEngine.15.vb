Partial Public Class CGameEngine
	Private gPlayBuild As String
	Private PlayBook As EVBEMEX.CGameEngine.PlayBookType

    ''' <summary>
    ''' The argument picks the play type, not a stage; values outside 1 to 7 leave PlayBook
    ''' unchanged.
    ''' </summary>
    Private Sub TransitionPlay(ByVal iPlaystage As Short)
        ' Used to transition to next play stages.

        If iPlaystage = 1 Then
            ' Go back to Huddle.
            PlayBook.OffenseSet = 0
            PlayBook.PlayStage = 1
        ElseIf iPlaystage = 2 Then
            ' 'Reverse' Play Screen
            PlayBook.PlayStage = 1
            ' Swaps versions 1 and 2, and 3 and 4, so the play runs mirrored; any other version is
            ' kept.
            If PlayBook.PlayVersion = 1 Then
                PlayBook.PlayVersion = 2
            ElseIf PlayBook.PlayVersion = 2 Then
                PlayBook.PlayVersion = 1
            ElseIf PlayBook.PlayVersion = 3 Then
                PlayBook.PlayVersion = 4
            ElseIf PlayBook.PlayVersion = 4 Then
                PlayBook.PlayVersion = 3
            End If
        ElseIf iPlaystage = 3 Then
            ' Shoot
            If PlayBook.PlayVersion = 1 Then
                ' Only versions 1 and 2 go on to stage 2, with the version swapped.
                PlayBook.PlayStage = 2
                PlayBook.PlayVersion = 2
            ElseIf PlayBook.PlayVersion = 2 Then
                PlayBook.PlayStage = 2
                PlayBook.PlayVersion = 1
            Else
                ' Don't Shoot
                PlayBook.OffenseSet = 0
                PlayBook.PlayStage = 1
            End If

        ElseIf iPlaystage = 4 Then
            ' Screens
            If PlayBook.PlayVersion = 1 Then
                ' Versions cycle 1, 2, 3, 4 and back to 1, while the stage alternates between 1
                ' and 2.
                PlayBook.PlayStage = 1
                PlayBook.PlayVersion = 2
            ElseIf PlayBook.PlayVersion = 2 Then
                PlayBook.PlayStage = 2
                PlayBook.PlayVersion = 3
            ElseIf PlayBook.PlayVersion = 3 Then
                PlayBook.PlayStage = 1
                PlayBook.PlayVersion = 4
            ElseIf PlayBook.PlayVersion = 4 Then
                PlayBook.PlayStage = 2
                PlayBook.PlayVersion = 1
            End If
        ElseIf iPlaystage = 5 Then
            ' Cut
            If PlayBook.PlayVersion = 1 Then
                PlayBook.PlayStage = 1
            ElseIf PlayBook.PlayVersion = 2 Then
                PlayBook.PlayStage = 1
            Else
                ' Don't Shoot
                PlayBook.OffenseSet = 0
                PlayBook.PlayStage = 1
            End If
        ElseIf iPlaystage = 6 Then
            ' U Cut

            ' Always stage 1 with screens.
            PlayBook.PlayStage = 1
            Dim tVersion As Short

            ' Rnd is in [0, 1), so this gives 1 to 4; for example, Rnd 0.6 gives Int(2.4) + 1 = 3.
            tVersion = CShort(Int(4 * Rnd()) + 1)
            PlayBook.PlayVersion = tVersion
        ElseIf iPlaystage = 7 Then
            ' 2-ball.
            ' Go back to Huddle.
            PlayBook.OffenseSet = 0
            PlayBook.PlayStage = 1
        End If
    End Sub

    Public Sub MovePlayers(ByVal iStep As Short)

        ' ###################################################################################################################

        ' Move other Players

        If gPlayBuild = "Start1211" Or gPlayBuild = "Reverse1211" Or gPlayBuild = "Start1222" Or gPlayBuild = "Reverse122" Or gPlayBuild = "Start221" Or gPlayBuild = "Reverse221" Or gPlayBuild = "StartHCTrap" Then
            ' Move the other players.
            MoveOtherPlayers_Adv1211(iStep)
        Else
            MoveOtherPlayers(iStep)
        End If

        With frmGameScreen
            ' The court only moves when the panel and court together are more than 25 wider than
            ' the form.
            If .fraGameScreenMod.Width + .imgCourt.Width > frmGameScreen.Width + 25 Then
                .fraGameScreenMod.Left = 0

                ' Below 450 the court's left end sits beside the panel; from 550 its right edge
                ' lines up with the form's; in between a fixed offset is used.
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
