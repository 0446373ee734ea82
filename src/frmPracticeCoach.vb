' Lets the user split 100 practice points across ten drills for one team, then rolls dice when the
' dialog's close button is clicked to raise or lower that team's player ratings by one point per
' drill. LoadPractice must run first: it binds the ten text boxes into tbTrain, attaches the
' shared TextChanged handler, shows the team's logo and name, sets every drill to 10 and records
' the team in iActiveTeam. The handler keeps the drill total within 100 and shows what is left.
' butClose_Click then calls PracticeTeam, which reads the boxes, picks odds from the team's
' assigned coach, changes every current player and credits the coach's DevPoints.
Option Explicit On

Imports VB = Microsoft.VisualBasic

''' <summary>
''' Shown as an MDI child of frmBackground and kept hidden until LoadPractice has filled it in for a
''' team.
''' </summary>
Public Class frmPracticeCoach

    ''' <summary>
    ''' Points out of 100 not yet given to any drill; the handler sets it while the total stays
    ''' within 100, and LoadPractice resets it to 0 once all ten drills hold 10.
    ''' </summary>
    Dim iPointsLeft As Short
    ''' <summary>
    ''' Index into TeamList of the team being practised; PracticeTeam reaches every player and the
    ''' coach through it, so LoadPractice must set it before the close button is used.
    ''' </summary>
    Dim iActiveTeam As Short
    ''' <summary>
    ''' The ten drill boxes, read at indices 1 to 10, so the handler can find the edited box and add
    ''' up the others.
    ''' </summary>
    Dim tbTrain() As TextBox
    ''' <summary>
    ''' Gate for txtPractice_TextChanged: False while the Load event runs and True afterwards, and
    ''' the handler does nothing while it is False.
    ''' </summary>
    Dim bFormLoad As Boolean


    Private Sub frmPracticeCoach_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
            Handles MyBase.Load
        'set the active form
        sActiveForm = ""
        bFormLoad = False
        ' The form becomes a child of frmBackground but stays hidden; LoadPractice sets Visible
        ' once the team's data is in place.
        Me.MdiParent = frmBackground
        Me.Visible = False
        bFormLoad = True
    End Sub

    Private Sub frmPracticeCoach_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Both picture boxes point at the one Bitmap made in LoadPractice, so it is detached from
        ' both and disposed once.
        Dim imgOld As Image = Me.imgLogo1.Image
        Me.imgLogo1.Image = Nothing
        Me.imgLogo2.Image = Nothing
        If imgOld IsNot Nothing Then imgOld.Dispose()
    End Sub

    Public Sub LoadPractice(ByVal iTeam As Short)
        Dim iTrain As Short

        ' Rebuilt on each call from the controls named txtPractice; the loops below and the
        ' handler use indices 1 to 10.
        tbTrain = CType(ControlArrayUtils.getControlArray(Me, "txtPractice", ""), TextBox())

        For iTrain = 1 To 10
            ' All ten boxes share one handler, which tells them apart by control name.
            AddHandler tbTrain(iTrain).TextChanged, AddressOf txtPractice_TextChanged
        Next iTrain

        If fileExists(League.GetLogoPath & TeamList.Item(iTeam).GetLogoPath) = True Then
            ' The Bitmap copy is kept while the image read from the file is disposed at End Using,
            ' so the displayed logo does not hold the file open.
            Using imgFile As Image = Image.FromFile(League.GetLogoPath & TeamList.Item(iTeam).GetLogoPath)
                Me.imgLogo1.Image = New Bitmap(imgFile)
            End Using
            ' imgLogo2 gets the same Bitmap object, not a copy; FormClosed relies on this and
            ' disposes it once.
            Me.imgLogo2.Image = Me.imgLogo1.Image
        Else
            Me.imgLogo1.Image = Nothing
            Me.imgLogo2.Image = Nothing
        End If
        Me.labTeam.Text = TeamList.Item(iTeam).GetSchoolName & " " & TeamList.Item(iTeam).GetMascotName

        ' Each assignment fires the handler; once all ten boxes hold 10 the total is exactly 100,
        ' so no points remain, matching the zero set just below.
        For iTrain = 1 To 10
            tbTrain(iTrain).Text = "10"
        Next iTrain

        Me.labTimeLeft.Text = 0

        iPointsLeft = 0
        iActiveTeam = iTeam
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' The drill values take effect here, at close time, through PracticeTeam, before the form
    ''' closes.
    ''' </summary>
    Private Sub butClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butClose.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'add points to the team
        PracticeTeam()

        'quiz hold -- if you do more than 1 quiz in a day then it does the next one the next day
        QuizHold = 0

        Me.Close()

    End Sub

    ''' <summary>
    ''' Each of the ten drills follows one rule: below 10 risks a one-point loss, above 10 gives a
    ''' chance of a one-point gain, and exactly 10 does nothing. One roll per drill decides for the
    ''' whole team; when it succeeds every current player changes, and drills that choose between
    ''' two ratings roll again per player so each player picks separately.
    ''' </summary>
    Private Sub PracticeTeam()

        Dim iDiceRoll As Short
        Dim iTarget As Short
        Dim iPlayer As Short
        Dim iSkillRoll As Short
        Dim iOddsUp As Short
        Dim iOddsDown As Short
        ' Counts the drills set above 10; it is added to the coach's DevPoints at the end.
        Dim iTimesImproved As Short

        ' Odds come from the development rating of the coach in assignment slot 3; a higher band
        ' lowers the loss multiplier and raises the gain multiplier. A rating of 65 falls in the
        ' 60 band, giving 3 down and 5 up.
        If CoachList.Item(TeamList.Item(iActiveTeam).GetCoachID(TeamList.Item(iActiveTeam).GetAssignedCoach(3))).GetDevPlayer(1) >= 80 Then
            iOddsDown = 1
            iOddsUp = 6
        ElseIf CoachList.Item(TeamList.Item(iActiveTeam).GetCoachID(TeamList.Item(iActiveTeam).GetAssignedCoach(3))).GetDevPlayer(1) >= 60 Then
            iOddsDown = 3
            iOddsUp = 5
        ElseIf CoachList.Item(TeamList.Item(iActiveTeam).GetCoachID(TeamList.Item(iActiveTeam).GetAssignedCoach(3))).GetDevPlayer(1) >= 40 Then
            iOddsDown = 5
            iOddsUp = 4
        ElseIf CoachList.Item(TeamList.Item(iActiveTeam).GetCoachID(TeamList.Item(iActiveTeam).GetAssignedCoach(3))).GetDevPlayer(1) >= 20 Then
            iOddsDown = 7
            iOddsUp = 3
        Else
            ' Below 20 the odds are worst: a drill at 0 gives a loss target of 90, a 90% chance.
            iOddsDown = 9
            iOddsUp = 2
        End If

        ''Scoring
        iTimesImproved = 0
        ' Val gives 0 for text that is not a number, so such a box counts as a drill at 0. Below
        ' 10 the loss target is the shortfall times iOddsDown: a drill at 4 with iOddsDown 3 gives
        ' 18.
        If Val(txtPractice1.Text) < 10 Then
            iTarget = CShort((10 - Val(txtPractice1.Text)) * iOddsDown)
            ' Rnd returns a value from 0 up to but not including 1, so the roll runs from 1 to 100
            ' and the change happens with a chance of iTarget percent, certain once the target
            ' reaches 100.
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                ' NumPlayers bounds the loop; GetCurrentPlayers maps each roster slot to an index
                ' into PlayerList.
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        iSkillRoll = Int(Rnd() * 100) + 1
                        ' Positions 1 to 3 split 50/50 between jump shots and three-pointers;
                        ' higher positions split between jump shots and inside shots.
                        If .Position <= 3 Then
                            If iSkillRoll <= 50 Then
                                .SetFGJ(CShort(.GetFGJ(1) - 1), 1)
                            Else
                                .SetFG3(CShort(.GetFG3(1) - 1), 1)
                            End If
                        Else
                            If iSkillRoll <= 50 Then
                                .SetFGJ(CShort(.GetFGJ(1) - 1), 1)
                            Else
                                .SetFGI(CShort(.GetFGI(1) - 1), 1)
                            End If
                        End If
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice1.Text) > 10 Then
            ' Gains scale the same way with iOddsUp. A drill at 15 with iOddsUp 6 gives a target
            ' of 30. With all 100 points in one drill, the target of 540 always hits.
            ' As for the other drills, the coach's count rises whenever the drill is above 10,
            ' before the roll is made.
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice1.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        iSkillRoll = Int(Rnd() * 100) + 1
                        If .Position <= 3 Then
                            If iSkillRoll <= 50 Then
                                .SetFGJ(CShort(.GetFGJ(1) + 1), 1)
                            Else
                                .SetFG3(CShort(.GetFG3(1) + 1), 1)
                            End If
                        Else
                            If iSkillRoll <= 50 Then
                                .SetFGJ(CShort(.GetFGJ(1) + 1), 1)
                            Else
                                .SetFGI(CShort(.GetFGI(1) + 1), 1)
                            End If
                        End If
                    End With
                Next iPlayer
            End If
        End If
        'Free throws
        If Val(txtPractice2.Text) < 10 Then
            ' Free throws follow the same rule with a single rating and no per-player roll.
            iTarget = CShort((10 - Val(txtPractice2.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetFT(CShort(.GetFT(1) - 1), 1)
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice2.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            ' A drill at 20 with iOddsUp 3 gives a target of 30, a 30% chance that every player
            ' gains one free throw point.
            iTarget = CShort((Val(txtPractice2.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetFT(CShort(.GetFT(1) + 1), 1)
                    End With
                Next iPlayer
            End If
        End If
        'Dribbling
        If Val(txtPractice3.Text) < 10 Then
            ' Dribbling changes the handling rating for every current player.
            iTarget = CShort((10 - Val(txtPractice3.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetHandling(CShort(.GetHandling(1) - 1), 1)
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice3.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice3.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetHandling(CShort(.GetHandling(1) + 1), 1)
                    End With
                Next iPlayer
            End If
        End If
        'Passing
        If Val(txtPractice4.Text) < 10 Then
            ' Passing changes the passing rating, with the same targets as the drills above.
            iTarget = CShort((10 - Val(txtPractice4.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetPassing(CShort(.GetPassing(1) - 1), 1)
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice4.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice4.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetPassing(CShort(.GetPassing(1) + 1), 1)
                    End With
                Next iPlayer
            End If
        End If
        'Shooting
        If Val(txtPractice5.Text) < 10 Then
            ' Shooting changes the scoring rating, which the first drill does not touch.
            iTarget = CShort((10 - Val(txtPractice5.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetScoring(CShort(.GetScoring(1) - 1), 1)
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice5.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice5.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetScoring(CShort(.GetScoring(1) + 1), 1)
                    End With
                Next iPlayer
            End If
        End If
        'Defend
        If Val(txtPractice6.Text) < 10 Then
            ' Defending changes the defender rating.
            iTarget = CShort((10 - Val(txtPractice6.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetDefender(CShort(.GetDefender(1) - 1), 1)
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice6.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice6.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetDefender(CShort(.GetDefender(1) + 1), 1)
                    End With
                Next iPlayer
            End If
        End If
        'Rebound
        If Val(txtPractice7.Text) < 10 Then
            iTarget = CShort((10 - Val(txtPractice7.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        ' Rebounding has no position split; each player rolls 50/50 between
                        ' offensive and defensive rebounding.
                        iSkillRoll = Int(Rnd() * 100) + 1
                        If iSkillRoll <= 50 Then
                            .SetOReb(CShort(.GetOReb(1) - 1), 1)
                        Else
                            .SetDReb(CShort(.GetDReb(1) - 1), 1)
                        End If
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice7.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice7.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        iSkillRoll = Int(Rnd() * 100) + 1
                        If iSkillRoll <= 50 Then
                            .SetOReb(CShort(.GetOReb(1) + 1), 1)
                        Else
                            .SetDReb(CShort(.GetDReb(1) + 1), 1)
                        End If
                    End With
                Next iPlayer
            End If
        End If
        'Passing Lanes
        If Val(txtPractice8.Text) < 10 Then
            iTarget = CShort((10 - Val(txtPractice8.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        ' Positions 1 to 3 change steals and the rest change blocks; position
                        ' decides, with no extra roll.
                        If .Position <= 3 Then
                            .SetSteal(CShort(.GetSteal(1) - 1), 1)
                        Else
                            .SetBlock(CShort(.GetBlock(1) - 1), 1)
                        End If
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice8.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice8.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        If .Position <= 3 Then
                            .SetSteal(CShort(.GetSteal(1) + 1), 1)
                        Else
                            .SetBlock(CShort(.GetBlock(1) + 1), 1)
                        End If
                    End With
                Next iPlayer
            End If
        End If
        'Stamina
        If Val(txtPractice9.Text) < 10 Then
            ' Stamina changes the athletic rating.
            iTarget = CShort((10 - Val(txtPractice9.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetAthletic(CShort(.GetAthletic(1) - 1), 1)
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice9.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice9.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .SetAthletic(CShort(.GetAthletic(1) + 1), 1)
                    End With
                Next iPlayer
            End If
        End If
        'Endurance
        If Val(txtPractice10.Text) < 10 Then
            iTarget = CShort((10 - Val(txtPractice10.Text)) * iOddsDown)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        ' Endurance is read and written as a property, not through the indexed
                        ' getter and setter pairs, but the rule is the same.
                        .Endurance = CShort(.Endurance - 1)
                    End With
                Next iPlayer
            End If
        ElseIf Val(txtPractice10.Text) > 10 Then
            iTimesImproved = iTimesImproved + 1
            iTarget = CShort((Val(txtPractice10.Text) - 10) * iOddsUp)
            iDiceRoll = Int(Rnd() * 100) + 1
            If iDiceRoll <= iTarget Then
                For iPlayer = 1 To TeamList.Item(iActiveTeam).NumPlayers
                    With PlayerList.Item(TeamList.Item(iActiveTeam).GetCurrentPlayers(iPlayer))
                        .Endurance = CShort(.Endurance + 1)
                    End With
                Next iPlayer
            End If
        End If

        ' The coach gains one DevPoint per drill above 10, whatever the rolls gave: drills at 20,
        ' 30 and 11 add 3.
        If iTimesImproved > 0 Then
            CoachList.Item(TeamList.Item(iActiveTeam).GetCoachID(TeamList.Item(iActiveTeam).GetAssignedCoach(3))).DevPoints = _
            CShort(CoachList.Item(TeamList.Item(iActiveTeam).GetCoachID(TeamList.Item(iActiveTeam).GetAssignedCoach(3))).DevPoints + iTimesImproved)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the ten drills within 100 points: it finds which box changed, adds up the other nine,
    ''' cleans the edited value and either cuts it down or shows the remainder.
    ''' </summary>
    Private Sub txtPractice_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim count As Short
        Dim track As Short
        Dim total As Short

        If bFormLoad = True Then
            'Get the array number
            For count = 1 To 10
                ' The name is read from eventSender by late binding; track keeps the index of the
                ' box whose name matches.
                If tbTrain(count).Name = eventSender.name Then track = count
            Next count

            total = 0
            'find out how many points are left
            For count = 1 To 10
                If count <> track Then
                    ' Sum of the other nine drills; each Val result is rounded as it is folded
                    ' into the Short total.
                    total = CShort(total + Val(tbTrain(count).Text))
                End If
            Next count

            ' Writing Text here fires this handler again, which runs the checks on the new value
            ' before this call goes on.
            If tbTrain(track).Text = "" Or tbTrain(track).Text = " " Then tbTrain(track).Text = "0"
            If Val(tbTrain(track).Text) < 0 Then tbTrain(track).Text = "0"

            'figure out the numberic difference
            If Val(tbTrain(track).Text) + total > 100 Then
                ' Over the cap the box is cut to what the other drills leave: with the others at
                ' 95, typing 20 becomes 5. That assignment re-enters the handler, where 5 + 95 =
                ' 100 takes the other branch and shows 0%.
                tbTrain(track).Text = CStr(100 - total)
            Else
                ' Within the cap the remainder is shown: others at 80 and this box at 15 leave 5,
                ' shown as 5%.
                iPointsLeft = CShort(100 - total - Val(tbTrain(track).Text))
                Me.labTimeLeft.Text = CStr(iPointsLeft) & "%"
            End If


        End If

    End Sub

End Class
