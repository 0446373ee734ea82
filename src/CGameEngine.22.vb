' Copies game state between the engine's team, coach and on-court player records and the strategy
' screen's controls, in both directions. UpdateToStrategyPage fills the defender matchup combos,
' strategy checkboxes, name labels, motivate and talk-target combos, and the numeric strategy
' fields with their bars. UpdateFromStrategyPage reads the same controls back into those records,
' then may choose offensive or defensive sets for user-controlled teams. Both rely on shared
' control arrays indexed by team (0 home, 1 visitor) or by court slot 1 to 5. The read-back treats
' each matchup combo's list position as a court slot, so it depends on the item order
' UpdateToStrategyPage builds.
Partial Public Class CGameEngine
    ''' <summary>
    ''' Bar widths for strategy values, indexed 1 to 6 in the order OffPace, CrashOffReb,
    ''' CrashDefReb, TransOff, PressOpt, DefIntensity; this array is for the home team and the next
    ''' one is for the visitor.
    ''' </summary>
    Dim lblAttrBarValues0() As PictureBox
    Dim lblAttrBarValues1() As PictureBox
    ''' <summary>
    ''' These four checkbox arrays are indexed by team, 0 or 1, and mirror the matching Teams flags.
    ''' </summary>
    Dim chkIntFoul() As CheckBox
    Dim chkShootThrees() As CheckBox
    Dim chkTwoForOne() As CheckBox
    Dim chkLastShot() As CheckBox
    ''' <summary>
    ''' These text box arrays are indexed by team; txtDef carries OffPace, txtOff carries
    ''' CrashDefReb, txtRebound CrashOffReb and txtArray TransOff, and the same pairing is used both
    ''' when showing and when reading back.
    ''' </summary>
    Dim txtDef() As TextBox
    Dim txtRebound() As TextBox
    Dim txtOff() As TextBox
    Dim txtArray() As TextBox
    Dim txtPressOpt() As TextBox
    Dim txtDefIntensity() As TextBox
    Dim lblPlayers() As Label
    ''' <summary>
    ''' cmbPlayerDef(i) lists home players for visiting court slot i; cmbPlayerOff(i) lists visiting
    ''' players for home court slot i.
    ''' </summary>
    Dim cmbPlayerDef() As ComboBox
    Dim cmbPlayerOff() As ComboBox
    ''' <summary>
    ''' chkArray(i) holds the Doubled flag for visiting slot i, and chkArray2(i) holds it for home
    ''' slot i.
    ''' </summary>
    Dim chkArray() As CheckBox
    Dim chkArray2() As CheckBox



    Public Sub UpdateToStrategyPage()
        Dim i As Short
        Dim j As Short

        With frmGameScreen
           
            'Clear out ComboBoxes used to correlate defenders with who they are defending
            DefenderBoxArray0.Clear()
            DefenderBoxArray1.Clear()

            For i = 1 To 5
                ' DataSource is cleared first because a WinForms ComboBox does not allow its Items
                ' collection to be changed while it is data-bound.
                cmbPlayerDef(i).DataSource = Nothing
                cmbPlayerOff(i).DataSource = Nothing
                cmbPlayerDef(i).Items.Clear()
                cmbPlayerOff(i).Items.Clear()
            Next i

            'Run through the players and add players
            For i = 1 To 5
                DefenderBoxArray0.Add(New ValueDescriptionPair(CourtPlayers(0, i).PlayerID, CourtPlayers(0, i).PlayerName))
                DefenderBoxArray1.Add(New ValueDescriptionPair(CourtPlayers(1, i).PlayerID, CourtPlayers(1, i).PlayerName))
            Next i


            For i = 1 To 5
                'Populate the combo boxes with players
                cmbPlayerDef(i).DisplayMember = "Description"
                cmbPlayerDef(i).ValueMember = "Value"

                ' Names are added as plain items in court slot order, so list position j - 1
                ' always stands for court slot j.
                For j = 1 To 5
                    cmbPlayerDef(i).Items.Add(CourtPlayers(0, j).PlayerName)
                Next j

                cmbPlayerOff(i).DisplayMember = "Description"
                cmbPlayerOff(i).ValueMember = "Value"

                For j = 1 To 5
                    cmbPlayerOff(i).Items.Add(CourtPlayers(1, j).PlayerName)
                Next j

            Next i

            ' For each visiting slot, DefendedBy gives a home court slot; that player's ID is
            ' looked up in the list built in slot order. Example: DefendedBy = 4 matches entry 3,
            ' so SelectedIndex becomes 3. Setting j = 5 ends the loop after the first match. If no
            ' ID matches, the combo stays unselected and the checkbox keeps its old state.
            For i = 1 To 5
                For j = 1 To 5
                    If DefenderBoxArray0.Item(j - 1).value = CourtPlayers(0, CourtPlayers(1, i).DefendedBy).PlayerID Then
                        cmbPlayerDef(i).SelectedIndex = j - 1
                        ' Doubled is stored as a CheckState number: 0 is unchecked, 1 is checked.
                        chkArray(i).CheckState = CourtPlayers(1, i).Doubled
                        j = 5
                    End If
                Next j
                For j = 1 To 5
                    If DefenderBoxArray1.Item(j - 1).value = CourtPlayers(1, CourtPlayers(0, i).DefendedBy).PlayerID Then
                        cmbPlayerOff(i).SelectedIndex = j - 1
                        chkArray2(i).CheckState = CourtPlayers(0, i).Doubled
                        j = 5
                    End If
                Next j
            Next i

            'Set the checkboxes
            For i = 0 To 1
                ' Any nonzero flag shows as checked; reading back stores the CheckState number
                ' instead.
                If Teams(i).ShootThrees = 0 Then
                    chkShootThrees(i).CheckState = CheckState.Unchecked
                Else
                    chkShootThrees(i).CheckState = CheckState.Checked
                End If
                If Teams(i).IntFoul = 0 Then
                    chkIntFoul(i).CheckState = CheckState.Unchecked
                Else
                    chkIntFoul(i).CheckState = CheckState.Checked
                End If
                If Teams(i).TwoForOne = 0 Then
                    chkTwoForOne(i).CheckState = CheckState.Unchecked
                Else
                    chkTwoForOne(i).CheckState = CheckState.Checked
                End If
                If Teams(i).LastShot = 0 Then
                    chkLastShot(i).CheckState = CheckState.Unchecked
                Else
                    chkLastShot(i).CheckState = CheckState.Checked
                End If
            Next i

            'Timekeeper and Scoreboard Names
            With Game
                ' Labels 1 to 5 hold visiting court players, and labels 6 to 10 hold home court
                ' players.
                For j = 1 To 5
                    lblPlayers(j).Text = CourtPlayers(1, j).PlayerName
                    lblPlayers(j + 5).Text = CourtPlayers(0, j).PlayerName
                Next j
            End With

            'Build the Player ComboBoxes
            PlayerBoxArray0.Clear()
            PlayerBoxArray20.Clear()
            PlayerBoxArray1.Clear()
            PlayerBoxArray21.Clear()

            'Clear out current contents of combo boxes for players
            .cmbPlayer10.DataSource = Nothing
            .cmbPlayer20.DataSource = Nothing
            .cmbPlayer11.DataSource = Nothing
            .cmbPlayer21.DataSource = Nothing
            .cmbPlayer10.Items.Clear()
            .cmbPlayer20.Items.Clear()
            .cmbPlayer11.Items.Clear()
            .cmbPlayer21.Items.Clear()

            'Run through the players and add players to the Play Combo boxes we created
            
            For i = 1 To 5
                PlayerBoxArray0.Add(New ValueDescriptionPair(CourtPlayers(0, i).PlayerID, CourtPlayers(0, i).PlayerName))
                PlayerBoxArray20.Add(New ValueDescriptionPair(CourtPlayers(0, i).PlayerID, CourtPlayers(0, i).PlayerName))
                PlayerBoxArray1.Add(New ValueDescriptionPair(CourtPlayers(1, i).PlayerID, CourtPlayers(1, i).PlayerName))
                PlayerBoxArray21.Add(New ValueDescriptionPair(CourtPlayers(1, i).PlayerID, CourtPlayers(1, i).PlayerName))

            Next i

            'Add Motivate stuff
            'Populate the player combo boxes with players
            .cmbPlayer10.DisplayMember = "Description"
            .cmbPlayer10.ValueMember = "Value"
            .cmbPlayer10.DataSource = PlayerBoxArray0

            .cmbPlayer20.DisplayMember = "Description"
            .cmbPlayer20.ValueMember = "Value"
            .cmbPlayer20.DataSource = PlayerBoxArray20

            .cmbPlayer11.DisplayMember = "Description"
            .cmbPlayer11.ValueMember = "Value"
            .cmbPlayer11.DataSource = PlayerBoxArray1

            .cmbPlayer21.DisplayMember = "Description"
            .cmbPlayer21.ValueMember = "Value"
            .cmbPlayer21.DataSource = PlayerBoxArray21

            'Default the comboboxes to the starting players on each team
            .cmbPlayer10.SelectedIndex = 0
            .cmbPlayer20.SelectedIndex = 1
            .cmbPlayer11.SelectedIndex = 0
            .cmbPlayer21.SelectedIndex = 1
           
            .butMotivate0.Enabled = True
            .butMotivate1.Enabled = True

            'Copy Play Info over to drop down
            .cmbApproach0.Items.Clear()
            .cmbApproach1.Items.Clear()
            .cmbApproach0.Items.Add("Scream")
            .cmbApproach0.Items.Add("Show Concern")
            .cmbApproach0.Items.Add("Praise")
            .cmbApproach1.Items.Add("Scream")
            .cmbApproach1.Items.Add("Show Concern")
            .cmbApproach1.Items.Add("Praise")

            'Build the Player ComboBoxes
            'Add posible targets from each team.

            TalkTargetArray.Clear()
            TalkTargetArray2.Clear()

            'Clear out current contents of the target combo boxes
            .cmbTarget0.DataSource = Nothing
            .cmbTarget1.DataSource = Nothing
            .cmbTarget0.Items.Clear()
            .cmbTarget1.Items.Clear()

            'Run through the players and add players to the target combo boxes
            'Home First, start with all

            'Add entire team entry
            TalkTargetArray.Add(New ValueDescriptionPair(-1, "Entire Team"))
            For i = 1 To Teams(0).NumPlayers
                TalkTargetArray.Add(New ValueDescriptionPair(TeamRosters(0, i).PlayerID, TeamRosters(0, i).PlayerName))
            Next i
            'Add entire team entry
            TalkTargetArray2.Add(New ValueDescriptionPair(-1, "Entire Team"))
            'Then visitor
            For i = 1 To Teams(1).NumPlayers
                TalkTargetArray2.Add(New ValueDescriptionPair(TeamRosters(1, i).PlayerID, TeamRosters(1, i).PlayerName))
            Next i

            'Add the players names to the selection combos from the arrays we created
            .cmbTarget0.DisplayMember = "Description"
            .cmbTarget0.ValueMember = "Value"
            .cmbTarget0.DataSource = TalkTargetArray

            .cmbTarget1.DisplayMember = "Description"
            .cmbTarget1.ValueMember = "Value"
            .cmbTarget1.DataSource = TalkTargetArray2
            UpdateToRosterGrids()

            'check if timeout
            If Game.IsTimeout = True Or Game.MediaTimeOut = True Then
                .picTimeOutCover0.Visible = True
                .picTimeOutCover1.Visible = True
            Else
                .picTimeOutCover0.Visible = False
                .picTimeOutCover1.Visible = False
            End If

            txtRebound(0).Text = Coaches(0).CrashOffReb
            txtOff(0).Text = Coaches(0).CrashDefReb
            txtDef(0).Text = Teams(0).OffPace
            txtArray(0).Text = Teams(0).TransOff
            txtPressOpt(0).Text = Teams(0).PressOpt
            txtDefIntensity(0).Text = Coaches(0).DefIntensity

            ' Bars are 75 pixels at full scale: scores out of 10 give value / 10 * 75, so 7 gives
            ' 52.5, which Int cuts to 52. TransOff is out of 100, so 60 gives 45.
            lblAttrBarValues0(1).Width = Int((Teams(0).OffPace / 10) * 75)
            lblAttrBarValues0(2).Width = Int((Coaches(0).CrashOffReb / 10) * 75)
            lblAttrBarValues0(3).Width = Int((Coaches(0).CrashDefReb / 10) * 75)
            lblAttrBarValues0(4).Width = Int((Teams(0).TransOff / 100) * 75)
            lblAttrBarValues0(5).Width = Int((Teams(0).PressOpt / 10) * 75)
            lblAttrBarValues0(6).Width = Int((Coaches(0).DefIntensity / 10) * 75)

            'Enter visiting team offense strategy
            txtRebound(1).Text = Coaches(1).CrashOffReb
            txtOff(1).Text = Coaches(1).CrashDefReb
            txtDef(1).Text = Teams(1).OffPace
            txtArray(1).Text = Teams(1).TransOff
            txtPressOpt(1).Text = Teams(1).PressOpt
            txtDefIntensity(1).Text = Coaches(1).DefIntensity

            lblAttrBarValues1(1).Width = Int((Teams(1).OffPace / 10) * 75)
            lblAttrBarValues1(2).Width = Int((Coaches(1).CrashOffReb / 10) * 75)
            lblAttrBarValues1(3).Width = Int((Coaches(1).CrashDefReb / 10) * 75)
            lblAttrBarValues1(4).Width = Int((Teams(1).TransOff / 100) * 75)
            lblAttrBarValues1(5).Width = Int((Teams(1).PressOpt / 10) * 75)
            ' The changed grouping gives the same width as the home bar formula.
            lblAttrBarValues1(6).Width = Int((Coaches(1).DefIntensity / 10 * 75))

        End With

    End Sub

    Public Sub UpdateFromStrategyPage()
        Dim i As Short

        With frmGameScreen

            For i = 0 To 1
                'Read in defensive strategy
                Teams(i).ShootThrees = chkShootThrees(i).CheckState
                Teams(i).IntFoul = chkIntFoul(i).CheckState
                Teams(i).TwoForOne = chkTwoForOne(i).CheckState
                Teams(i).LastShot = chkLastShot(i).CheckState
            Next i

            ' SelectedValue returns the PlayerID, because these combos are bound with ValueMember
            ' "Value".
            Teams(0).PlayerCalled(1) = .cmbPlayer10.SelectedValue
            Teams(0).PlayerCalled(2) = .cmbPlayer20.SelectedValue
            Teams(0).PlayCalled = .cmbChoosePlay0.SelectedValue

            Teams(1).PlayerCalled(1) = .cmbPlayer11.SelectedValue
            Teams(1).PlayerCalled(2) = .cmbPlayer21.SelectedValue

            Teams(1).PlayCalled = .cmbChoosePlay1.SelectedValue

            'Reverse of getting the original defensive values. bring id of defender
            ' that is picked into line with the players
            For i = 1 To 5
                'Enter home team defensive strategy
                CourtPlayers(0, i).DefendedBy = cmbPlayerOff(i).SelectedIndex + 1
                CourtPlayers(0, i).Doubled = chkArray2(i).CheckState
                CourtPlayers(1, i).DefendedBy = cmbPlayerDef(i).SelectedIndex + 1
                CourtPlayers(1, i).Doubled = chkArray(i).CheckState
            Next i

            For i = 0 To 1
                'read in the offensive strategy
                Coaches(i).CrashOffReb = Val(txtRebound(i).Text)
                Coaches(i).CrashDefReb = Val(txtOff(i).Text)
                Teams(i).OffPace = Val(txtDef(i).Text)
                Teams(i).TransOff = Val(txtArray(i).Text)
                Teams(i).PressOpt = Val(txtPressOpt(i).Text)
                Coaches(i).DefIntensity = Val(txtDefIntensity(i).Text)
            Next i

        End With

        'Determine Offense and defense sets if the user is not hitting the button
        If HomeControl = 1 Then 'User Control' Home team
            If Game.Possession = 0 Then 'Offense
                'Determine the offensive set strategy
                If Teams(0).PlayCalled = 0 Then
                    PlayCall.OffenseSet = GetOffenseSet()
                Else
                    'Play to run already called
                End If
            Else 'Defense
                If Game.Defenders = 0 And PlayCall.DefenseSet <= 5 Then
                    'Determine the defensive set strategy
                    PlayCall.DefenseSet = GetDefenseSet()
                End If
            End If
        End If

        ' This mirrors the home block for a user-controlled visiting team, using possession 1 and
        ' Game.Defenders 1.
        If VisitorControl = 1 Then  'User Control' Away team
            If Game.Possession = 1 Then 'Offense
                'Determine the offensive set strategy
                If Teams(1).PlayCalled = 0 Then
                    PlayCall.OffenseSet = GetOffenseSet()
                Else
                    'Play to run already called
                End If
            Else 'Defense
                If Game.Defenders = 1 And PlayCall.DefenseSet <= 5 Then
                    'Determine the defensive set strategy
                    PlayCall.DefenseSet = GetDefenseSet()
                End If
            End If
        End If

        'Update Scoreboards (possibly motivate results)
        UpdateScoreboard()

    End Sub

End Class
