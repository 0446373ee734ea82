' Places the two teams' picture boxes and the ball image at fixed screen coordinates for four set
' plays, and opens the post-game form at halftime or at the end of the game. Each play method
' chooses between two layouts using Game.Half and Game.Possession. The coordinates that PicOffense
' gets with Half 2 or later and Possession 0 are the ones PicDefense gets with Half below 2 and
' Possession 1, so each array keeps one end of the screen for a half and switches at Half 2. The
' play methods also read Game.PlayerWithBall, PlayCall.DefenseSet and the DefendedBy field of
' CourtPlayers to decide which box goes where. Their only effect is on the Left and Top of those
' controls and of frmGameScreen.imgBall, and each of them ends by calling MovePlayerLabels.
Partial Public Class CGameEngine


    'Instance of the games State object.

    'Instance of the games Options object.

    'Array of Offensive Picture Boxes
    Private PicOffense() As PictureBox

    'Array of Defensive Picture Boxes
    Private PicDefense() As PictureBox
#Region "Skill Method Routines"


    ''' <summary>
    ''' Lays out a fast-break setup. The side with the ball always gets one fixed five-spot layout,
    ''' and the other side's boxes depend on PlayCall.DefenseSet. Any value of 5 or less, including
    ''' 0 or a negative, shares one layout, and 6 to 10 each have their own. A value above 10
    ''' matches no branch and leaves those five boxes where they were. The two possession layouts
    ''' are turned half a circle from each other: Left becomes 999 minus Left and Top becomes 604
    ''' minus Top, so 137,435 becomes 862,169.
    ''' </summary>
    Private Sub QuickBreak()

        ' Half 2 and later take this branch. Half 0 or 1 goes to the Else, where the same
        ' coordinates are applied with PicOffense and PicDefense swapped.
        If Game.Half >= 2 Then

            ' Only Possession 0 lands here. Any other Possession value falls to the Else and gets
            ' the rotated layout.
            If Game.Possession = 0 Then
                ' The ball side is placed by slot number 1 to 5, independent of who holds the ball
                ' or of the called defense.
                PicOffense(1).Left = 137
                PicOffense(1).Top = 435
                PicOffense(2).Left = 157
                PicOffense(2).Top = 298
                PicOffense(3).Left = 39
                PicOffense(3).Top = 381
                PicOffense(4).Left = 425
                PicOffense(4).Top = 516
                PicOffense(5).Left = 468
                PicOffense(5).Top = 100

                ' Base layout for DefenseSet 5 and below. The 999/604 rotation between possessions
                ' holds for this set and for Hot, but not for Diamond, Line, Over or Under, whose
                ' slot orders differ between the two possession branches.
                If PlayCall.DefenseSet <= 5 Then
                    PicDefense(1).Left = 711
                    PicDefense(1).Top = 367
                    PicDefense(2).Left = 706
                    PicDefense(2).Top = 231
                    PicDefense(3).Left = 840
                    PicDefense(3).Top = 394
                    PicDefense(4).Left = 843
                    PicDefense(4).Top = 218
                    PicDefense(5).Left = 794
                    PicDefense(5).Top = 297
                ElseIf PlayCall.DefenseSet = 6 Then
                    'Hot Defense
                    PicDefense(CourtPlayers(Game.Possession, 1).DefendedBy).Left = 177
                    ' Each box moved in this group is the one CourtPlayers records as guarding
                    ' player 1 to 5 of the team in Game.Possession, so the layout follows the
                    ' matchups rather than slot order. If two players share a DefendedBy value,
                    ' the later assignment wins and some other box keeps its previous spot.
                    PicDefense(CourtPlayers(Game.Possession, 1).DefendedBy).Top = 429
                    PicDefense(CourtPlayers(Game.Possession, 2).DefendedBy).Left = 191
                    PicDefense(CourtPlayers(Game.Possession, 2).DefendedBy).Top = 289
                    PicDefense(CourtPlayers(Game.Possession, 3).DefendedBy).Left = 92
                    PicDefense(CourtPlayers(Game.Possession, 3).DefendedBy).Top = 366
                    PicDefense(CourtPlayers(Game.Possession, 4).DefendedBy).Left = 487
                    PicDefense(CourtPlayers(Game.Possession, 4).DefendedBy).Top = 477
                    PicDefense(CourtPlayers(Game.Possession, 5).DefendedBy).Left = 550
                    PicDefense(CourtPlayers(Game.Possession, 5).DefendedBy).Top = 156
                ElseIf PlayCall.DefenseSet = 7 Then
                    'Diamond Defense
                    PicDefense(1).Left = 333
                    ' Diamond, Line, Over and Under place the defending boxes by fixed slot
                    ' number, like the base set.
                    PicDefense(1).Top = 330
                    PicDefense(2).Left = 204
                    PicDefense(2).Top = 263
                    PicDefense(3).Left = 199
                    PicDefense(3).Top = 436
                    PicDefense(4).Left = 95
                    PicDefense(4).Top = 356
                    PicDefense(5).Left = 543
                    PicDefense(5).Top = 314
                ElseIf PlayCall.DefenseSet = 8 Then
                    'Line Defense
                    PicDefense(1).Left = 229
                    PicDefense(1).Top = 304
                    PicDefense(2).Left = 293
                    PicDefense(2).Top = 406
                    PicDefense(3).Left = 298
                    PicDefense(3).Top = 197
                    PicDefense(4).Left = 497
                    PicDefense(4).Top = 446
                    PicDefense(5).Left = 497
                    PicDefense(5).Top = 141
                ElseIf PlayCall.DefenseSet = 9 Then
                    'Over Defense
                    PicDefense(1).Left = 280
                    PicDefense(1).Top = 380
                    PicDefense(2).Left = 280
                    PicDefense(2).Top = 225
                    PicDefense(3).Left = 436
                    PicDefense(3).Top = 422
                    PicDefense(4).Left = 436
                    PicDefense(4).Top = 187
                    PicDefense(5).Left = 600
                    PicDefense(5).Top = 304
                ElseIf PlayCall.DefenseSet = 10 Then
                    'Under Defense
                    PicDefense(1).Left = 524
                    PicDefense(1).Top = 384
                    PicDefense(2).Left = 524
                    PicDefense(2).Top = 225
                    PicDefense(3).Left = 644
                    PicDefense(3).Top = 446
                    PicDefense(4).Left = 644
                    PicDefense(4).Top = 163
                    PicDefense(5).Left = 786
                    PicDefense(5).Top = 299
                End If
                ' The ball image sits at a fixed spot that is the same for every DefenseSet. Its
                ' rotated spot, 990,231, is 1023 minus 33 and 620 minus 389, which is a different
                ' pair of constants from the 999/604 used for the player boxes.
                frmGameScreen.imgBall.Left = 33
                frmGameScreen.imgBall.Top = 389

            Else
                ' Rotated copy of the ball side's layout above: 862 is 999 minus 137, 169 is 604
                ' minus 435, and the same holds for every slot.
                PicDefense(1).Left = 862
                PicDefense(1).Top = 169
                PicDefense(2).Left = 842
                PicDefense(2).Top = 306
                PicDefense(3).Left = 960
                PicDefense(3).Top = 223
                PicDefense(4).Left = 574
                PicDefense(4).Top = 88
                PicDefense(5).Left = 531
                PicDefense(5).Top = 504

                ' The other side's boxes are again chosen by DefenseSet. The base set here is the
                ' rotation of the one at the top of the method, for example 288,237 from 711,367.
                If PlayCall.DefenseSet <= 5 Then
                    PicOffense(1).Left = 288
                    PicOffense(1).Top = 237
                    PicOffense(2).Left = 293
                    PicOffense(2).Top = 373
                    PicOffense(3).Left = 159
                    PicOffense(3).Top = 210
                    PicOffense(4).Left = 156
                    PicOffense(4).Top = 386
                    PicOffense(5).Left = 205
                    PicOffense(5).Top = 307
                ElseIf PlayCall.DefenseSet = 6 Then
                    'Hot Defense
                    PicOffense(CourtPlayers(Game.Possession, 1).DefendedBy).Left = 822
                    ' In this branch the matchup boxes come from PicOffense. They are still looked
                    ' up through the DefendedBy entries of the team in Game.Possession.
                    PicOffense(CourtPlayers(Game.Possession, 1).DefendedBy).Top = 175
                    PicOffense(CourtPlayers(Game.Possession, 2).DefendedBy).Left = 808
                    PicOffense(CourtPlayers(Game.Possession, 2).DefendedBy).Top = 315
                    PicOffense(CourtPlayers(Game.Possession, 3).DefendedBy).Left = 907
                    PicOffense(CourtPlayers(Game.Possession, 3).DefendedBy).Top = 238
                    PicOffense(CourtPlayers(Game.Possession, 4).DefendedBy).Left = 512
                    PicOffense(CourtPlayers(Game.Possession, 4).DefendedBy).Top = 127
                    PicOffense(CourtPlayers(Game.Possession, 5).DefendedBy).Left = 449
                    PicOffense(CourtPlayers(Game.Possession, 5).DefendedBy).Top = 448
                ElseIf PlayCall.DefenseSet = 7 Then
                    'Diamond Defense
                    PicOffense(1).Left = 632
                    PicOffense(1).Top = 273
                    PicOffense(2).Left = 783
                    PicOffense(2).Top = 330
                    PicOffense(3).Left = 790
                    PicOffense(3).Top = 157
                    PicOffense(4).Left = 897
                    PicOffense(4).Top = 243
                    PicOffense(5).Left = 442
                    PicOffense(5).Top = 269
                ElseIf PlayCall.DefenseSet = 8 Then
                    'Line Defense
                    PicOffense(1).Left = 753
                    PicOffense(1).Top = 304
                    PicOffense(2).Left = 677
                    PicOffense(2).Top = 197
                    PicOffense(3).Left = 680
                    PicOffense(3).Top = 406
                    PicOffense(4).Left = 497
                    PicOffense(4).Top = 141
                    PicOffense(5).Left = 497
                    PicOffense(5).Top = 446
                ElseIf PlayCall.DefenseSet = 9 Then
                    'Over Defense
                    PicOffense(1).Left = 705
                    PicOffense(1).Top = 225
                    PicOffense(2).Left = 705
                    PicOffense(2).Top = 380
                    PicOffense(3).Left = 576
                    PicOffense(3).Top = 187
                    PicOffense(4).Left = 576
                    PicOffense(4).Top = 422
                    PicOffense(5).Left = 375
                    PicOffense(5).Top = 304
                ElseIf PlayCall.DefenseSet = 10 Then
                    'Under Defense
                    PicOffense(1).Left = 466
                    PicOffense(1).Top = 225
                    PicOffense(2).Left = 466
                    PicOffense(2).Top = 384
                    PicOffense(3).Left = 353
                    PicOffense(3).Top = 163
                    PicOffense(4).Left = 353
                    PicOffense(4).Top = 446
                    PicOffense(5).Left = 202
                    PicOffense(5).Top = 299
                End If
                ' The ball goes to the rotated ball spot whatever DefenseSet is.
                frmGameScreen.imgBall.Left = 990
                frmGameScreen.imgBall.Top = 231

            End If

        Else
            ' First half: Possession 1 reuses the coordinates that the second half gives
            ' Possession 0. PicDefense takes the ball-side layout and PicOffense takes the
            ' DefenseSet layout, which is what moves each array to the other end after the half.
            If Game.Possession = 1 Then
                PicDefense(1).Left = 137
                PicDefense(1).Top = 435
                PicDefense(2).Left = 157
                PicDefense(2).Top = 298
                PicDefense(3).Left = 39
                PicDefense(3).Top = 381
                PicDefense(4).Left = 425
                PicDefense(4).Top = 516
                PicDefense(5).Left = 468
                PicDefense(5).Top = 100

                ' Same DefenseSet choice as above, but applied to PicOffense. A value above 10
                ' again leaves these boxes unmoved.
                If PlayCall.DefenseSet <= 5 Then
                    PicOffense(1).Left = 711
                    PicOffense(1).Top = 367
                    PicOffense(2).Left = 706
                    PicOffense(2).Top = 231
                    PicOffense(3).Left = 840
                    PicOffense(3).Top = 394
                    PicOffense(4).Left = 843
                    PicOffense(4).Top = 218
                    PicOffense(5).Left = 794
                    PicOffense(5).Top = 297
                ElseIf PlayCall.DefenseSet = 6 Then
                    'Hot Defense
                    PicOffense(CourtPlayers(Game.Possession, 1).DefendedBy).Left = 177
                    ' The matchup lookup is unchanged: the row index is Game.Possession and the
                    ' boxes moved are in PicOffense.
                    PicOffense(CourtPlayers(Game.Possession, 1).DefendedBy).Top = 429
                    PicOffense(CourtPlayers(Game.Possession, 2).DefendedBy).Left = 191
                    PicOffense(CourtPlayers(Game.Possession, 2).DefendedBy).Top = 289
                    PicOffense(CourtPlayers(Game.Possession, 3).DefendedBy).Left = 92
                    PicOffense(CourtPlayers(Game.Possession, 3).DefendedBy).Top = 366
                    PicOffense(CourtPlayers(Game.Possession, 4).DefendedBy).Left = 487
                    PicOffense(CourtPlayers(Game.Possession, 4).DefendedBy).Top = 477
                    PicOffense(CourtPlayers(Game.Possession, 5).DefendedBy).Left = 550
                    PicOffense(CourtPlayers(Game.Possession, 5).DefendedBy).Top = 156
                ElseIf PlayCall.DefenseSet = 7 Then
                    'Diamond Defense
                    PicOffense(1).Left = 333
                    PicOffense(1).Top = 330
                    PicOffense(2).Left = 204
                    PicOffense(2).Top = 263
                    PicOffense(3).Left = 199
                    PicOffense(3).Top = 436
                    PicOffense(4).Left = 95
                    PicOffense(4).Top = 356
                    PicOffense(5).Left = 543
                    PicOffense(5).Top = 314
                ElseIf PlayCall.DefenseSet = 8 Then
                    'Line Defense
                    PicOffense(1).Left = 229
                    PicOffense(1).Top = 304
                    PicOffense(2).Left = 293
                    PicOffense(2).Top = 406
                    PicOffense(3).Left = 298
                    PicOffense(3).Top = 197
                    PicOffense(4).Left = 497
                    PicOffense(4).Top = 446
                    PicOffense(5).Left = 497
                    PicOffense(5).Top = 141
                ElseIf PlayCall.DefenseSet = 9 Then
                    'Over Defense
                    PicOffense(1).Left = 280
                    PicOffense(1).Top = 380
                    PicOffense(2).Left = 280
                    PicOffense(2).Top = 225
                    PicOffense(3).Left = 436
                    PicOffense(3).Top = 422
                    PicOffense(4).Left = 436
                    PicOffense(4).Top = 187
                    PicOffense(5).Left = 600
                    PicOffense(5).Top = 304
                ElseIf PlayCall.DefenseSet = 10 Then
                    'Under Defense
                    PicOffense(1).Left = 524
                    PicOffense(1).Top = 384
                    PicOffense(2).Left = 524
                    PicOffense(2).Top = 225
                    PicOffense(3).Left = 644
                    PicOffense(3).Top = 446
                    PicOffense(4).Left = 644
                    PicOffense(4).Top = 163
                    PicOffense(5).Left = 786
                    PicOffense(5).Top = 299
                End If

                ' Ball spot identical to the second-half Possession 0 case.
                frmGameScreen.imgBall.Left = 33
                frmGameScreen.imgBall.Top = 389

            Else
                ' Any Possession other than 1 in the first half gets the rotated layout, now
                ' written to PicOffense.
                PicOffense(1).Left = 862
                PicOffense(1).Top = 169
                PicOffense(2).Left = 842
                PicOffense(2).Top = 306
                PicOffense(3).Left = 960
                PicOffense(3).Top = 223
                PicOffense(4).Left = 574
                PicOffense(4).Top = 88
                PicOffense(5).Left = 531
                PicOffense(5).Top = 504

                ' PicDefense receives the rotated DefenseSet layouts here, for example 288,237 for
                ' slot 1 of the base set.
                If PlayCall.DefenseSet <= 5 Then
                    PicDefense(1).Left = 288
                    PicDefense(1).Top = 237
                    PicDefense(2).Left = 293
                    PicDefense(2).Top = 373
                    PicDefense(3).Left = 159
                    PicDefense(3).Top = 210
                    PicDefense(4).Left = 156
                    PicDefense(4).Top = 386
                    PicDefense(5).Left = 205
                    PicDefense(5).Top = 307
                ElseIf PlayCall.DefenseSet = 6 Then
                    'Hot Defense
                    PicDefense(CourtPlayers(Game.Possession, 1).DefendedBy).Left = 822
                    ' The Hot placement indexes PicDefense through the DefendedBy entries of the
                    ' team in Game.Possession.
                    PicDefense(CourtPlayers(Game.Possession, 1).DefendedBy).Top = 175
                    PicDefense(CourtPlayers(Game.Possession, 2).DefendedBy).Left = 808
                    PicDefense(CourtPlayers(Game.Possession, 2).DefendedBy).Top = 315
                    PicDefense(CourtPlayers(Game.Possession, 3).DefendedBy).Left = 907
                    PicDefense(CourtPlayers(Game.Possession, 3).DefendedBy).Top = 238
                    PicDefense(CourtPlayers(Game.Possession, 4).DefendedBy).Left = 512
                    PicDefense(CourtPlayers(Game.Possession, 4).DefendedBy).Top = 127
                    PicDefense(CourtPlayers(Game.Possession, 5).DefendedBy).Left = 449
                    PicDefense(CourtPlayers(Game.Possession, 5).DefendedBy).Top = 448
                ElseIf PlayCall.DefenseSet = 7 Then
                    'Diamond Defense
                    PicDefense(1).Left = 632
                    PicDefense(1).Top = 273
                    PicDefense(2).Left = 783
                    PicDefense(2).Top = 330
                    PicDefense(3).Left = 790
                    PicDefense(3).Top = 157
                    PicDefense(4).Left = 897
                    PicDefense(4).Top = 243
                    PicDefense(5).Left = 442
                    PicDefense(5).Top = 269
                ElseIf PlayCall.DefenseSet = 8 Then
                    'Line Defense
                    PicDefense(1).Left = 753
                    PicDefense(1).Top = 304
                    PicDefense(2).Left = 677
                    PicDefense(2).Top = 197
                    PicDefense(3).Left = 680
                    PicDefense(3).Top = 406
                    PicDefense(4).Left = 497
                    PicDefense(4).Top = 141
                    PicDefense(5).Left = 497
                    PicDefense(5).Top = 446
                ElseIf PlayCall.DefenseSet = 9 Then
                    'Over Defense
                    PicDefense(1).Left = 705
                    PicDefense(1).Top = 225
                    PicDefense(2).Left = 705
                    PicDefense(2).Top = 380
                    PicDefense(3).Left = 576
                    PicDefense(3).Top = 187
                    PicDefense(4).Left = 576
                    PicDefense(4).Top = 422
                    PicDefense(5).Left = 375
                    PicDefense(5).Top = 304
                ElseIf PlayCall.DefenseSet = 10 Then
                    'Under Defense
                    PicDefense(1).Left = 466
                    PicDefense(1).Top = 225
                    PicDefense(2).Left = 466
                    PicDefense(2).Top = 384
                    PicDefense(3).Left = 353
                    PicDefense(3).Top = 163
                    PicDefense(4).Left = 353
                    PicDefense(4).Top = 446
                    PicDefense(5).Left = 202
                    PicDefense(5).Top = 299
                End If

                ' Rotated ball spot, as in the second-half Else branch.
                frmGameScreen.imgBall.Left = 990
                frmGameScreen.imgBall.Top = 231

            End If
        End If

        ' Called only after every branch has finished writing the boxes and the ball, so it runs
        ' on the complete layout.
        MovePlayerLabels()

    End Sub

    ''' <summary>
    ''' Sets up a double-team look. LooseDefenders is filled as an ordering of slots 1 to 5 with the
    ''' ball holder first. Slots 2 to 5 default to 3, 2, 4, 5, and whichever of those equals the
    ''' ball holder is replaced by 1. For example, PlayerWithBall 4 gives 4, 3, 2, 1, 5, and
    ''' PlayerWithBall 1 gives 1, 3, 2, 4, 5. Each attacking box then goes to a fixed spot by that
    ''' order, and its listed defender goes to a matching spot.
    ''' </summary>
    Private Sub DoubleTeam()
        ' Bounds are 0 to 5; only indexes 1 to 5 are written and read.
        Dim LooseDefenders(5) As Short

        ' The ordering covers all of 1 to 5 only when PlayerWithBall is in that range. A value of
        ' 0 would put index 0 first, leave 3, 2, 4, 5 in the other slots, and never place box 1.
        LooseDefenders(1) = Game.PlayerWithBall
        ' Each of these four tests only fires for the one slot whose default equals the ball
        ' holder, so exactly one of slots 2 to 5 takes the value 1.
        If LooseDefenders(1) = 3 Then
            LooseDefenders(2) = 1
        Else
            LooseDefenders(2) = 3
        End If
        If LooseDefenders(1) = 2 Then
            LooseDefenders(3) = 1
        Else
            LooseDefenders(3) = 2
        End If
        If LooseDefenders(1) = 4 Then
            LooseDefenders(4) = 1
        Else
            LooseDefenders(4) = 4
        End If
        If LooseDefenders(1) = 5 Then
            LooseDefenders(5) = 1
        Else
            LooseDefenders(5) = 5
        End If

        ' The two possession layouts here are a left-right mirror only. Left values pair to sum
        ' 1010 (470 with 540, 529 with 481) and Top values stay the same, unlike the 999/604
        ' rotation used by the other plays. The ball pairs to 1034 (548 with 486).
        If Game.Half >= 2 Then


            If Game.Possession = 0 Then
                'Point to what passes are available
                PicOffense(LooseDefenders(1)).Left = 470
                ' The ball holder's box goes to this first spot in every case, and the rest follow
                ' the LooseDefenders order.
                PicOffense(LooseDefenders(1)).Top = 468
                PicOffense(LooseDefenders(2)).Left = 557
                PicOffense(LooseDefenders(2)).Top = 194
                PicOffense(LooseDefenders(3)).Left = 554
                PicOffense(LooseDefenders(3)).Top = 587
                PicOffense(LooseDefenders(4)).Left = 790
                PicOffense(LooseDefenders(4)).Top = 493
                PicOffense(LooseDefenders(5)).Left = 698
                PicOffense(LooseDefenders(5)).Top = 316

                'This is where the players not in the double team are
                PicDefense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Left = 529
                ' In all four branches of this method, the defender box is found through row 0 of
                ' CourtPlayers, whatever Game.Possession is. It is therefore the box whose number
                ' row 0 stores in DefendedBy for the same slot number.
                PicDefense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Top = 428

                PicDefense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Left = 591
                PicDefense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Top = 212

                PicDefense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Left = 610
                PicDefense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Top = 504

                PicDefense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Left = 838
                PicDefense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Top = 421

                PicDefense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Left = 839
                PicDefense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Top = 294

                'This is where the ball is
                frmGameScreen.imgBall.Left = 548
                ' The ball is drawn at a fixed spot below the holder's box, and the spot does not
                ' depend on which slot holds it.
                frmGameScreen.imgBall.Top = 595

            Else
                'Point to what passes are available
                PicDefense(LooseDefenders(1)).Left = 540
                ' Mirrored copy of the branch above: 540 is 1010 minus 470, and the Top values are
                ' unchanged.
                PicDefense(LooseDefenders(1)).Top = 468
                PicDefense(LooseDefenders(2)).Left = 453
                PicDefense(LooseDefenders(2)).Top = 194
                PicDefense(LooseDefenders(3)).Left = 456
                PicDefense(LooseDefenders(3)).Top = 587
                PicDefense(LooseDefenders(4)).Left = 220
                PicDefense(LooseDefenders(4)).Top = 493
                PicDefense(LooseDefenders(5)).Left = 312
                PicDefense(LooseDefenders(5)).Top = 316

                'This is where the players not in the double team are
                PicOffense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Left = 481
                ' The same row-0 lookup is used, now writing into PicOffense because the arrays
                ' have traded roles for this possession.
                PicOffense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Top = 428

                PicOffense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Left = 419
                PicOffense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Top = 212

                PicOffense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Left = 400
                PicOffense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Top = 504

                PicOffense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Left = 172
                PicOffense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Top = 421

                PicOffense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Left = 171
                PicOffense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Top = 294

                'This is where the ball is
                frmGameScreen.imgBall.Left = 486
                frmGameScreen.imgBall.Top = 595

            End If
        Else

            ' First half: Possession 1 uses the second-half Possession 0 coordinates, with
            ' PicDefense on the ball side.
            If Game.Possession = 1 Then
                'Point to what passes are available
                PicDefense(LooseDefenders(1)).Left = 470
                PicDefense(LooseDefenders(1)).Top = 468
                PicDefense(LooseDefenders(2)).Left = 557
                PicDefense(LooseDefenders(2)).Top = 194
                PicDefense(LooseDefenders(3)).Left = 554
                PicDefense(LooseDefenders(3)).Top = 587
                PicDefense(LooseDefenders(4)).Left = 790
                PicDefense(LooseDefenders(4)).Top = 493
                PicDefense(LooseDefenders(5)).Left = 698
                PicDefense(LooseDefenders(5)).Top = 316

                'This is where the players not in the double team are
                PicOffense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Left = 529
                ' The defender boxes are taken from PicOffense through CourtPlayers row 0.
                PicOffense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Top = 428

                PicOffense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Left = 591
                PicOffense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Top = 212

                PicOffense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Left = 610
                PicOffense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Top = 504

                PicOffense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Left = 838
                PicOffense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Top = 421

                PicOffense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Left = 839
                PicOffense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Top = 294

                'This is where the ball is
                frmGameScreen.imgBall.Left = 548
                ' Same ball spot as the second-half Possession 0 case.
                frmGameScreen.imgBall.Top = 595

            Else
                'Point to what passes are available
                PicOffense(LooseDefenders(1)).Left = 540
                ' Any first-half Possession other than 1 gets the mirrored layout, written to
                ' PicOffense.
                PicOffense(LooseDefenders(1)).Top = 468
                PicOffense(LooseDefenders(2)).Left = 453
                PicOffense(LooseDefenders(2)).Top = 194
                PicOffense(LooseDefenders(3)).Left = 456
                PicOffense(LooseDefenders(3)).Top = 587
                PicOffense(LooseDefenders(4)).Left = 220
                PicOffense(LooseDefenders(4)).Top = 493
                PicOffense(LooseDefenders(5)).Left = 312
                PicOffense(LooseDefenders(5)).Top = 316

                'This is where the players not in the double team are
                PicDefense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Left = 481
                ' PicDefense boxes are found through CourtPlayers row 0, as in every other branch.
                PicDefense(CourtPlayers(0, LooseDefenders(1)).DefendedBy).Top = 428

                PicDefense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Left = 419
                PicDefense(CourtPlayers(0, LooseDefenders(2)).DefendedBy).Top = 212

                PicDefense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Left = 400
                PicDefense(CourtPlayers(0, LooseDefenders(3)).DefendedBy).Top = 504

                PicDefense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Left = 172
                PicDefense(CourtPlayers(0, LooseDefenders(4)).DefendedBy).Top = 421

                PicDefense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Left = 171
                PicDefense(CourtPlayers(0, LooseDefenders(5)).DefendedBy).Top = 294

                'This is where the ball is
                frmGameScreen.imgBall.Left = 486
                frmGameScreen.imgBall.Top = 595
            End If
        End If

        ' Runs after the layout is complete, as in QuickBreak.
        MovePlayerLabels()

    End Sub

    ''' <summary>
    ''' Sets up an overload. Pass1 to Pass4 receive the four slot numbers other than the ball
    ''' holder, in a fixed order for each holder; for example, holder 4 gives 1, 2, 5, 3. The holder
    ''' and those four go to five fixed spots. All five opposing boxes go to fixed spots by slot
    ''' number, without using CourtPlayers.
    ''' </summary>
    Private Sub Overload()
        Dim Pass1 As Short
        Dim Pass2 As Short
        Dim Pass3 As Short
        Dim Pass4 As Short

        ' If PlayerWithBall is not 1 to 5, no branch runs and Pass1 to Pass4 keep the Short
        ' default of 0, so all four pass-target writes below go to index 0.
        If Game.PlayerWithBall = 1 Then
            ' For every holder, Pass1 and Pass2 are the two lowest remaining slots and Pass3 and
            ' Pass4 are the other two.
            Pass1 = 2
            Pass2 = 3
            Pass3 = 5
            Pass4 = 4
        ElseIf Game.PlayerWithBall = 2 Then
            Pass1 = 1
            Pass2 = 3
            Pass3 = 5
            Pass4 = 4
        ElseIf Game.PlayerWithBall = 3 Then
            Pass1 = 1
            Pass2 = 2
            Pass3 = 5
            Pass4 = 4
        ElseIf Game.PlayerWithBall = 4 Then
            Pass1 = 1
            Pass2 = 2
            Pass3 = 5
            Pass4 = 3
        ElseIf Game.PlayerWithBall = 5 Then
            Pass1 = 1
            Pass2 = 2
            Pass3 = 4
            Pass4 = 3
        End If

        ' Both halves use the same coordinates with the arrays swapped, as in QuickBreak. Each
        ' Else branch is the 999/604 rotation of the one before it: the holder at 736,302 becomes
        ' 263,302, and Pass1 at 523,351 becomes 476,253.
        If Game.Half >= 2 Then
            If Game.Possession = 0 Then
                'Point to what players we can pass to
                PicOffense(Game.PlayerWithBall).Left = 736
                PicOffense(Game.PlayerWithBall).Top = 302
                ' Pass3 and Pass4 share Left values near 855 on opposite Tops, 402 and 203.
                PicOffense(Pass1).Left = 523
                PicOffense(Pass1).Top = 351
                PicOffense(Pass2).Left = 560
                PicOffense(Pass2).Top = 243
                PicOffense(Pass3).Left = 856
                PicOffense(Pass3).Top = 402
                PicOffense(Pass4).Left = 855
                PicOffense(Pass4).Top = 203

                'This is where the other players are
                PicDefense(1).Left = 603
                ' Opposing boxes 2 and 5 flank Pass3's spot at Top 402 (817 and 885 either side of
                ' 856). Boxes 3 and 4 flank Pass4's spot at Top 203. Box 1 sits between the holder
                ' and Pass1 and Pass2.
                PicDefense(1).Top = 293
                PicDefense(2).Left = 817
                PicDefense(2).Top = 402
                PicDefense(3).Left = 816
                PicDefense(3).Top = 203
                PicDefense(4).Left = 886
                PicDefense(4).Top = 203
                PicDefense(5).Left = 885
                PicDefense(5).Top = 402

                'This is where the ball is
                frmGameScreen.imgBall.Left = 730
                ' The ball is a few pixels off the holder's 736,302. Its rotated spot, 293,310,
                ' follows the 1023/620 rule the ball uses in QuickBreak.
                frmGameScreen.imgBall.Top = 310

            Else
                'Point to what players we can pass to
                PicDefense(Game.PlayerWithBall).Left = 263
                ' Rotated copy: 263 is 999 minus 736, and 302 is its own rotation because 604
                ' minus 302 is 302.
                PicDefense(Game.PlayerWithBall).Top = 302
                PicDefense(Pass1).Left = 476
                PicDefense(Pass1).Top = 253
                PicDefense(Pass2).Left = 439
                PicDefense(Pass2).Top = 361
                PicDefense(Pass3).Left = 143
                PicDefense(Pass3).Top = 202
                PicDefense(Pass4).Left = 144
                PicDefense(Pass4).Top = 401

                'This is where the other players are
                PicOffense(1).Left = 396
                ' Opposing boxes by slot number, rotated from the branch above; for example,
                ' 396,311 comes from 603,293.
                PicOffense(1).Top = 311
                PicOffense(2).Left = 182
                PicOffense(2).Top = 202
                PicOffense(3).Left = 183
                PicOffense(3).Top = 401
                PicOffense(4).Left = 113
                PicOffense(4).Top = 401
                PicOffense(5).Left = 114
                PicOffense(5).Top = 202

                'This is where the ball is
                frmGameScreen.imgBall.Left = 293
                frmGameScreen.imgBall.Top = 310

            End If
        Else
            ' First half: Possession 1 takes the second-half Possession 0 coordinates, with
            ' PicDefense holding the ball.
            If Game.Possession = 1 Then
                'Point to what players we can pass to
                PicDefense(Game.PlayerWithBall).Left = 736
                PicDefense(Game.PlayerWithBall).Top = 302
                PicDefense(Pass1).Left = 523
                PicDefense(Pass1).Top = 351
                PicDefense(Pass2).Left = 560
                PicDefense(Pass2).Top = 243
                PicDefense(Pass3).Left = 856
                PicDefense(Pass3).Top = 402
                PicDefense(Pass4).Left = 855
                PicDefense(Pass4).Top = 203

                'This is where the other players are
                PicOffense(1).Left = 603
                ' PicOffense takes the fixed defending spots here, by slot number.
                PicOffense(1).Top = 293
                PicOffense(2).Left = 817
                PicOffense(2).Top = 402
                PicOffense(3).Left = 816
                PicOffense(3).Top = 203
                PicOffense(4).Left = 886
                PicOffense(4).Top = 203
                PicOffense(5).Left = 885
                PicOffense(5).Top = 402

                'This is where the ball is
                frmGameScreen.imgBall.Left = 730
                frmGameScreen.imgBall.Top = 310

            Else
                'Point to what players we can pass to
                PicOffense(Game.PlayerWithBall).Left = 263
                ' Any first-half Possession other than 1 falls here and gets the rotated layout on
                ' PicOffense.
                PicOffense(Game.PlayerWithBall).Top = 302
                PicOffense(Pass1).Left = 476
                PicOffense(Pass1).Top = 253
                PicOffense(Pass2).Left = 439
                PicOffense(Pass2).Top = 361
                PicOffense(Pass3).Left = 143
                PicOffense(Pass3).Top = 202
                PicOffense(Pass4).Left = 144
                PicOffense(Pass4).Top = 401

                'This is where the other players are
                PicDefense(1).Left = 396
                ' PicDefense takes the rotated defending spots by slot number.
                PicDefense(1).Top = 311
                PicDefense(2).Left = 182
                PicDefense(2).Top = 202
                PicDefense(3).Left = 183
                PicDefense(3).Top = 401
                PicDefense(4).Left = 113
                PicDefense(4).Top = 401
                PicDefense(5).Left = 114
                PicDefense(5).Top = 202

                'This is where the ball is
                frmGameScreen.imgBall.Left = 293
                frmGameScreen.imgBall.Top = 310
            End If
        End If

        ' Runs once every box and the ball have been placed.
        MovePlayerLabels()

    End Sub
    ''' <summary>
    ''' Sets up a split-and-screen look. The loop fills LooseDefenders(1) to LooseDefenders(4) with
    ''' the four slot numbers other than the ball holder, in ascending order; for example, holder 3
    ''' gives 1, 2, 4, 5. The holder goes to the same spot as in Overload, the other four go to a
    ''' tight cluster, and all five opposing boxes go to fixed spots by slot number.
    ''' </summary>
    Private Sub SplitAndScreen()
        ' Bounds are 0 to 4, one fewer than in DoubleTeam, because the holder is not stored here.
        ' Index 0 is never set.
        Dim LooseDefenders(4) As Short
        'Point to what players we can pass to
        Dim CntrPlayer As Short = 0
        Dim Counter As Short = 1

        ' Counter runs from 1 to 5, and CntrPlayer counts the slots kept, so it ends at 4 when
        ' PlayerWithBall is 1 to 5. Any other value lets all five through, and the fifth write,
        ' LooseDefenders(5), is past the array's end and throws IndexOutOfRangeException.
        Do While Counter <= 5
            If Counter <> Game.PlayerWithBall Then
                CntrPlayer = CntrPlayer + 1
                LooseDefenders(CntrPlayer) = Counter
            End If

            Counter = Counter + 1
        Loop


        ' Halves swap the arrays as in the other plays. Each Else is the 999/604 rotation of the
        ' branch before it; for example, 410,383 becomes 589,221 and 337,126 becomes 662,478.
        If Game.Half >= 2 Then


            If Game.Possession = 0 Then
                'Point to what players we can pass to
                PicOffense(Game.PlayerWithBall).Left = 736
                PicOffense(Game.PlayerWithBall).Top = 302
                PicOffense(LooseDefenders(1)).Left = 410
                ' The four spots lie within about 60 pixels of each other, well away from the
                ' holder at 736,302.
                PicOffense(LooseDefenders(1)).Top = 383
                PicOffense(LooseDefenders(2)).Left = 436
                PicOffense(LooseDefenders(2)).Top = 425

                PicOffense(LooseDefenders(3)).Left = 445
                PicOffense(LooseDefenders(3)).Top = 371
                PicOffense(LooseDefenders(4)).Left = 469
                PicOffense(LooseDefenders(4)).Top = 403

                'This id where the other players are
                PicDefense(1).Left = 337
                ' All five opposing boxes are grouped by slot number, with no matchup lookup.
                PicDefense(1).Top = 126
                PicDefense(2).Left = 347
                PicDefense(2).Top = 162

                PicDefense(3).Left = 374
                PicDefense(3).Top = 116
                PicDefense(4).Left = 381
                PicDefense(4).Top = 168
                PicDefense(5).Left = 404
                PicDefense(5).Top = 145

                'This is where the ball is
                frmGameScreen.imgBall.Left = 730
                ' Same ball spot as Overload for this case.
                frmGameScreen.imgBall.Top = 310

            Else
                'Point to what players we can pass to
                PicDefense(Game.PlayerWithBall).Left = 263
                ' Rotated copy: 589 is 999 minus 410, and 221 is 604 minus 383.
                PicDefense(Game.PlayerWithBall).Top = 302
                PicDefense(LooseDefenders(1)).Left = 589
                PicDefense(LooseDefenders(1)).Top = 221
                PicDefense(LooseDefenders(2)).Left = 563
                PicDefense(LooseDefenders(2)).Top = 179

                PicDefense(LooseDefenders(3)).Left = 554
                PicDefense(LooseDefenders(3)).Top = 233
                PicDefense(LooseDefenders(4)).Left = 530
                PicDefense(LooseDefenders(4)).Top = 201

                'This id where the other players are
                PicOffense(1).Left = 662
                ' The rotated opposing cluster, for example 662,478 from 337,126.
                PicOffense(1).Top = 478
                PicOffense(2).Left = 652
                PicOffense(2).Top = 442

                PicOffense(3).Left = 625
                PicOffense(3).Top = 488
                PicOffense(4).Left = 618
                PicOffense(4).Top = 436
                PicOffense(5).Left = 595
                PicOffense(5).Top = 459

                'This is where the ball is
                frmGameScreen.imgBall.Left = 293
                ' The rotated ball spot is 293,310, again by the 1023/620 rule.
                frmGameScreen.imgBall.Top = 310

            End If
        Else

            ' First half: Possession 1 uses the second-half Possession 0 coordinates, with
            ' PicDefense on the ball side.
            If Game.Possession = 1 Then
                'Point to what players we can pass to
                PicDefense(Game.PlayerWithBall).Left = 736
                PicDefense(Game.PlayerWithBall).Top = 302
                PicDefense(LooseDefenders(1)).Left = 410
                PicDefense(LooseDefenders(1)).Top = 383
                PicDefense(LooseDefenders(2)).Left = 436
                PicDefense(LooseDefenders(2)).Top = 425

                PicDefense(LooseDefenders(3)).Left = 445
                PicDefense(LooseDefenders(3)).Top = 371
                PicDefense(LooseDefenders(4)).Left = 469
                PicDefense(LooseDefenders(4)).Top = 403

                'This id where the other players are
                PicOffense(1).Left = 337
                ' PicOffense takes the opposing cluster here, by slot number.
                PicOffense(1).Top = 126
                PicOffense(2).Left = 347
                PicOffense(2).Top = 162

                PicOffense(3).Left = 374
                PicOffense(3).Top = 116
                PicOffense(4).Left = 381
                PicOffense(4).Top = 168
                PicOffense(5).Left = 404
                PicOffense(5).Top = 145

                'This is where the ball is
                frmGameScreen.imgBall.Left = 730
                ' Ball spot unchanged from the second-half Possession 0 case.
                frmGameScreen.imgBall.Top = 310

            Else
                'Point to what players we can pass to
                PicOffense(Game.PlayerWithBall).Left = 263
                ' Any first-half Possession other than 1 lands here and gets the rotated layout on
                ' PicOffense.
                PicOffense(Game.PlayerWithBall).Top = 302
                PicOffense(LooseDefenders(1)).Left = 589
                PicOffense(LooseDefenders(1)).Top = 221
                PicOffense(LooseDefenders(2)).Left = 563
                PicOffense(LooseDefenders(2)).Top = 179

                PicOffense(LooseDefenders(3)).Left = 554
                PicOffense(LooseDefenders(3)).Top = 233
                PicOffense(LooseDefenders(4)).Left = 530
                PicOffense(LooseDefenders(4)).Top = 201

                'This id where the other players are
                PicDefense(1).Left = 662
                ' PicDefense takes the rotated opposing cluster.
                PicDefense(1).Top = 478
                PicDefense(2).Left = 652
                PicDefense(2).Top = 442

                PicDefense(3).Left = 625
                PicDefense(3).Top = 488
                PicDefense(4).Left = 618
                PicDefense(4).Top = 436
                PicDefense(5).Left = 595
                PicDefense(5).Top = 459

                'This is where the ball is
                frmGameScreen.imgBall.Left = 293
                frmGameScreen.imgBall.Top = 310

            End If
        End If

        ' Runs after the final placement, as in the other three plays.
        MovePlayerLabels()

    End Sub

#End Region

    Public Sub ShowHalftime()
        ' Fills the post-game form with the halftime view, then the box score. The form is made
        ' visible only after both calls have run.
        frmPostGame.DisplayHalf()
        DisplayBoxScore()
        frmPostGame.Visible = True
    End Sub
    Public Sub ShowPostGame()
        ' Same order as ShowHalftime, but DisplayEnd supplies the final view instead of the
        ' halftime one.
        frmPostGame.DisplayEnd()
        DisplayBoxScore()
        frmPostGame.Visible = True
    End Sub

End Class
