Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class CGameCastEngine
    Private TeamStrategy(1) As CoachData
    Private GameClock As game_clock

    Private PctTotalLen0() As System.Windows.Forms.PictureBox
    Private PctTotalLen1() As System.Windows.Forms.PictureBox

    Private Checkbox51() As System.Windows.Forms.CheckBox
    Private Checkbox52() As System.Windows.Forms.CheckBox
    Private Checkbox53() As System.Windows.Forms.CheckBox
    Private Checkbox54() As System.Windows.Forms.CheckBox

    Private TextBox58() As System.Windows.Forms.TextBox
    Private TextBox60() As System.Windows.Forms.TextBox
    Private TextBox61() As System.Windows.Forms.TextBox
    Private TextBox62() As System.Windows.Forms.TextBox
    Private TextBox63() As System.Windows.Forms.TextBox
    Private TextBox64() As System.Windows.Forms.TextBox
    Private MiniLabel() As System.Windows.Forms.Label

    Private cmbDefense1() As System.Windows.Forms.ComboBox
    Private cmbDefense0() As System.Windows.Forms.ComboBox
    Private Checkbox56() As System.Windows.Forms.CheckBox
    Private Checkbox55() As System.Windows.Forms.CheckBox

    Private PlayCalledPlaceHolder1 As System.Collections.ArrayList
    Private PlayCalledPlaceHolder2 As System.Collections.ArrayList
    Private PlayCalledPlaceHolder3 As System.Collections.ArrayList
    Private PlayCalledPlaceHolder4 As System.Collections.ArrayList

    'Array list of venum strutures that represents the values of the homecourt defense
    'and association with which one of the visitor players doubled on defense

    Private PlayerNamesBody As System.Collections.ArrayList

    'Array list of venum strutures that represents the values of the awaycourt defense
    'and association with which one of the home players doubled on defense

    Private PlayerNamesBody0 As System.Collections.ArrayList
    Private CoachPlaceHolder As System.Collections.ArrayList
    Private CoachPlaceHolder0 As System.Collections.ArrayList

    ''' <summary>
    ''' This copies engine state onto the strategy page. Defensive matchups, team options, called
    ''' players, coaching targets, the timeout covers and the strategy bars are all rebuilt from
    ''' Players, Teams, Roster and TeamStrategy.
    ''' </summary>
    Public Sub UpdateToStrategyPage()

        Dim I, J As Short

        With frmGameCast
            'To get the right data used as an index for the the defended by comboboxes, we need to
            'Figure out which row the player represents (using array PlayerPosn) and use whatever
            'value is in the DefendedBy field for that row.

            'This is done by creating an ArrayList (dynamic array) of datarows, with each item
            'consisting of the PlayerID and the PlayerName.
            'The PlayerID represents the integer for the defended by values
            'The PlayerName represents the player in the box we want to display
            'along with a separate listbox, the corresponding EnumNum represents the
            'matching value to put in the listbox.

            PlayerNamesBody.Clear()
            PlayerNamesBody0.Clear()

            'Clear the old values from the comboboxes
            For I = 1 To 5
                ' DataSource is cleared before Items.Clear because Windows Forms rejects changes
                ' to Items while a DataSource is bound.
                cmbDefense1(I).DataSource = Nothing
                cmbDefense0(I).DataSource = Nothing
                cmbDefense1(I).Items.Clear()
                cmbDefense0(I).Items.Clear()
            Next I

            'Gets the numeric representation of the defended by player
            For I = 1 To 5
                ' Both lists follow lineup slot order 1 to 5, so list index J-1 corresponds to
                ' slot J.
                PlayerNamesBody.Add(New ValueDescriptionPair(courtPlayers(0, I).PlayerID, courtPlayers(0, I).PlayerName))
                PlayerNamesBody0.Add(New ValueDescriptionPair(courtPlayers(1, I).PlayerID, courtPlayers(1, I).PlayerName))
            Next I

            For I = 1 To 5
                'Refills the comboboxes with the current line up, sets to the correct defended by players
                cmbDefense1(I).DisplayMember = "Description"
                cmbDefense1(I).ValueMember = "Value"
                For J = 1 To 5
                    cmbDefense1(I).Items.Add(courtPlayers(0, J).PlayerName)
                Next J

                cmbDefense0(I).DisplayMember = "Description"
                cmbDefense0(I).ValueMember = "Value"
                For J = 1 To 5
                    cmbDefense0(I).Items.Add(courtPlayers(1, J).PlayerName)
                Next J
            Next I

            For I = 1 To 5
                For J = 1 To 5
                    ' Each visitor's DefendedBy is a 1-based slot in the home lineup, so it
                    ' indexes Players(0, ...). The match is by PlayerID against list position J-1,
                    ' which is also the combobox item order. This is why SelectedIndex J-1 maps
                    ' back to slot J.
                    If (PlayerNamesBody(J - 1).value = courtPlayers(0, courtPlayers(1, I).DefendedBy).PlayerID) Then
                        cmbDefense1(I).SelectedIndex = J - 1
                        Checkbox56(I).CheckState = courtPlayers(1, I).Doubled
                        ' Setting J to 5 makes Next step it to 6 and end the search, so the first
                        ' matching slot wins if IDs repeat. Doubled is only copied when a match is
                        ' found.
                        J = 5
                    End If
                Next J

                For J = 1 To 5
                    If (PlayerNamesBody0(J - 1).value = courtPlayers(1, courtPlayers(0, I).DefendedBy).PlayerID) Then
                        cmbDefense0(I).SelectedIndex = J - 1
                        Checkbox55(I).CheckState = courtPlayers(0, I).Doubled
                        J = 5
                    End If
                Next J
            Next I

            For I = 0 To 1
                If teams(I).ShootThrees = 0 Then
                    Checkbox52(I).CheckState = System.Windows.Forms.CheckState.Unchecked
                Else
                    Checkbox52(I).CheckState = System.Windows.Forms.CheckState.Checked
                End If

                If teams(I).IntFoul = 0 Then
                    Checkbox51(I).CheckState = System.Windows.Forms.CheckState.Unchecked
                Else
                    Checkbox51(I).CheckState = System.Windows.Forms.CheckState.Checked
                End If

                If teams(I).TwoForOne = 0 Then
                    Checkbox53(I).CheckState = System.Windows.Forms.CheckState.Unchecked
                Else
                    Checkbox53(I).CheckState = System.Windows.Forms.CheckState.Checked
                End If

                If teams(I).LastShot = 0 Then
                    Checkbox54(I).CheckState = System.Windows.Forms.CheckState.Unchecked
                Else
                    Checkbox54(I).CheckState = System.Windows.Forms.CheckState.Checked
                End If
            Next I
            'Sets the player names on the strategy labels

            For J = 1 To 5
                ' Labels 1 to 5 show the visitor lineup and labels 6 to 10 show the home lineup.
                MiniLabel(J).Text = courtPlayers(1, J).PlayerName
                MiniLabel(J + 5).Text = courtPlayers(0, J).PlayerName
            Next J

            PlayCalledPlaceHolder1.Clear()
            PlayCalledPlaceHolder2.Clear()
            PlayCalledPlaceHolder3.Clear()
            PlayCalledPlaceHolder4.Clear()
            ' The bindings are dropped before clearing for the same reason. The lists are rebound
            ' below after they are refilled.
            .cmbPlayer10.DataSource = Nothing
            .cmbPlayer20.DataSource = Nothing
            .cmbPlayer11.DataSource = Nothing
            .cmbPlayer21.DataSource = Nothing
            .cmbPlayer10.Items.Clear()
            .cmbPlayer20.Items.Clear()
            .cmbPlayer11.Items.Clear()
            .cmbPlayer21.Items.Clear()

            'Adding values to the PlayCalledPlaceHolder arraylists that allow the minutes to keep up with
            'what the last player represented in that slot on the play has done.
            For I = 1 To 5
                PlayCalledPlaceHolder1.Add(New ValueDescriptionPair(courtPlayers(0, I).PlayerID, courtPlayers(0, I).PlayerName))
                PlayCalledPlaceHolder2.Add(New ValueDescriptionPair(courtPlayers(0, I).PlayerID, courtPlayers(0, I).PlayerName))
                PlayCalledPlaceHolder3.Add(New ValueDescriptionPair(courtPlayers(1, I).PlayerID, courtPlayers(1, I).PlayerName))
                PlayCalledPlaceHolder4.Add(New ValueDescriptionPair(courtPlayers(1, I).PlayerID, courtPlayers(1, I).PlayerName))
            Next I
            .cmbPlayer10.DisplayMember = "Description"
            .cmbPlayer10.ValueMember = "Value"
            .cmbPlayer10.DataSource = PlayCalledPlaceHolder1
            .cmbPlayer20.DisplayMember = "Description"
            .cmbPlayer20.ValueMember = "Value"
            .cmbPlayer20.DataSource = PlayCalledPlaceHolder2
            .cmbPlayer11.DisplayMember = "Description"
            .cmbPlayer11.ValueMember = "Value"
            .cmbPlayer11.DataSource = PlayCalledPlaceHolder3
            .cmbPlayer21.DisplayMember = "Description"
            .cmbPlayer21.ValueMember = "Value"
            .cmbPlayer21.DataSource = PlayCalledPlaceHolder4
            ' The two called-player boxes start on different lineup slots, 1 and 2, so a fresh
            ' page never names the same player twice.
            .cmbPlayer10.SelectedIndex = 0
            .cmbPlayer20.SelectedIndex = 1
            .cmbPlayer11.SelectedIndex = 0
            .cmbPlayer21.SelectedIndex = 1
            'Setting motivation buttons

            .butMotivate0.Enabled = True
            .butMotivate1.Enabled = True
            .cmbApproach0.Items.Clear()
            .cmbApproach1.Items.Clear()
            .cmbApproach0.Items.Add("Scream")
            .cmbApproach0.Items.Add("Show Concern")
            .cmbApproach0.Items.Add("Praise")
            .cmbApproach1.Items.Add("Scream")
            .cmbApproach1.Items.Add("Show Concern")
            .cmbApproach1.Items.Add("Praise")
            'Setting Player TimeOut combobox
            CoachPlaceHolder.Clear()
            CoachPlaceHolder0.Clear()
            .cmbTarget0.DataSource = Nothing
            .cmbTarget1.DataSource = Nothing
            .cmbTarget0.Items.Clear()
            .cmbTarget1.Items.Clear()
            ' A value of -1 stands for the whole team ahead of the roster entries. A team with
            ' NumPlayers 0 still offers this one choice.
            CoachPlaceHolder.Add(New ValueDescriptionPair(-1, "Entire Team"))
            For I = 1 To teams(0).NumPlayers
                CoachPlaceHolder.Add(New ValueDescriptionPair(rosterPlayers(0, I).PlayerID, rosterPlayers(0, I).PlayerName))
            Next I
            CoachPlaceHolder0.Add(New ValueDescriptionPair(-1, "Entire Team"))
            For I = 1 To teams(1).NumPlayers
                CoachPlaceHolder0.Add(New ValueDescriptionPair(rosterPlayers(1, I).PlayerID, rosterPlayers(1, I).PlayerName))
            Next I
            .cmbTarget0.DisplayMember = "Description"
            .cmbTarget0.ValueMember = "Value"
            .cmbTarget0.DataSource = CoachPlaceHolder
            .cmbTarget1.DisplayMember = "Description"
            .cmbTarget1.ValueMember = "Value"
            .cmbTarget1.DataSource = CoachPlaceHolder0
            'Updates timeout button and print
            If (GameClock.IsTimeout Or GameClock.MediaTimeOut) Then
                .picTimeOutCover0.Visible = True
                .picTimeOutCover1.Visible = True
            Else
                .picTimeOutCover0.Visible = False
                .picTimeOutCover1.Visible = False
            End If

            'Updates strategy page, prints drawing and numbers for home
            'Sets total percentages per minute
            TextBox60(0).Text = CStr(TeamStrategy(0).CrashOffReb)
            TextBox61(0).Text = CStr(TeamStrategy(0).CrashDefReb)
            TextBox58(0).Text = CStr(teams(0).OffPace)
            TextBox62(0).Text = CStr(teams(0).TransOff)
            TextBox63(0).Text = CStr(teams(0).PressOpt)
            TextBox64(0).Text = CStr(TeamStrategy(0).DefIntensity)

            'Sets total percentages per minute images
            PctTotalLen0(1).Width = VB.Int(teams(0).OffPace / 10 * 75)
            PctTotalLen0(2).Width = VB.Int(TeamStrategy(0).CrashOffReb / 10 * 75)
            PctTotalLen0(3).Width = VB.Int(TeamStrategy(0).CrashDefReb / 10 * 75)
            ' TransOff is on a 0 to 100 scale. For example, 60 gives Int(45) = 45 px.
            PctTotalLen0(4).Width = VB.Int(teams(0).TransOff / 100 * 75)
            PctTotalLen0(5).Width = VB.Int(teams(0).PressOpt / 10 * 75)
            PctTotalLen0(6).Width = VB.Int(TeamStrategy(0).DefIntensity / 10 * 75)

            'Updates strategy page, prints drawing and numbers for visitor
            'Sets total percentages per minute
            TextBox60(1).Text = CStr(TeamStrategy(1).CrashOffReb)
            TextBox61(1).Text = CStr(TeamStrategy(1).CrashDefReb)
            TextBox58(1).Text = CStr(teams(1).OffPace)
            TextBox62(1).Text = CStr(teams(1).TransOff)
            TextBox63(1).Text = CStr(teams(1).PressOpt)
            TextBox64(1).Text = CStr(TeamStrategy(1).DefIntensity)

            'Sets total percentages per minute images
            PctTotalLen1(1).Width = VB.Int(teams(1).OffPace / 10 * 75)
            PctTotalLen1(2).Width = VB.Int(TeamStrategy(1).CrashOffReb / 10 * 75)
            PctTotalLen1(3).Width = VB.Int(TeamStrategy(1).CrashDefReb / 10 * 75)
            PctTotalLen1(4).Width = VB.Int(teams(1).TransOff / 100 * 75)
            PctTotalLen1(5).Width = VB.Int(teams(1).PressOpt / 10 * 75)
            PctTotalLen1(6).Width = VB.Int(TeamStrategy(1).DefIntensity / 10 * 75)
        End With

    End Sub

    ''' <summary>
    ''' This reads the strategy page back into the engine. The AI runs after the screen values are
    ''' stored, so a play called on the page stops the offensive set from being picked.
    ''' </summary>
    Public Sub UpdateFromStrategyPage()

        Dim I As Short

        With frmGameCast

            For I = 0 To 1
                ' CheckState is stored as a number, with Unchecked 0, Checked 1 and Indeterminate
                ' 2. The page fill treats any nonzero value as checked.
                teams(I).ShootThrees = Checkbox52(I).CheckState
                teams(I).IntFoul = Checkbox51(I).CheckState

                teams(I).TwoForOne = Checkbox53(I).CheckState
                teams(I).LastShot = Checkbox54(I).CheckState
            Next I

            ' SelectedValue is the PlayerID, because ValueMember is "Value". It is not the lineup
            ' slot.
            teams(0).PlayerCalled(1) = .cmbPlayer10.SelectedValue
            teams(0).PlayerCalled(2) = .cmbPlayer20.SelectedValue
            teams(0).PlayCalled = .cmbChoosePlay0.SelectedValue
            teams(1).PlayerCalled(1) = .cmbPlayer11.SelectedValue
            teams(1).PlayerCalled(2) = .cmbPlayer21.SelectedValue
            teams(1).PlayCalled = .cmbChoosePlay1.SelectedValue


            'Set the DefendedBy values based on the Combobox selections
            For I = 1 To 5
                ' DefendedBy is read back by list position, not by PlayerID, so it stays 1 to 5
                ' only while the box has a selection. The box lists the opposing lineup in slot
                ' order, which keeps this inverse to the selection made when the page is filled.
                courtPlayers(0, I).DefendedBy = cmbDefense0(I).SelectedIndex + 1
                courtPlayers(0, I).Doubled = Checkbox55(I).CheckState

                courtPlayers(1, I).DefendedBy = cmbDefense1(I).SelectedIndex + 1
                courtPlayers(1, I).Doubled = Checkbox56(I).CheckState
            Next I

            'Reads the strategy values for both teams from the strategy screen
            For I = 0 To 1
                ' Val reads only a leading number and gives 0 for text that is not numeric. For
                ' example, "7x" gives 7 and "x" gives 0. No range limit is applied here.
                TeamStrategy(I).CrashOffReb = Val(TextBox60(I).Text)
                TeamStrategy(I).CrashDefReb = Val(TextBox61(I).Text)
                teams(I).OffPace = Val(TextBox58(I).Text)
                teams(I).TransOff = Val(TextBox62(I).Text)
                teams(I).PressOpt = Val(TextBox63(I).Text)
                TeamStrategy(I).DefIntensity = Val(TextBox64(I).Text)
            Next I
        End With

        'Updates AI for Home
        If HomeControl = 1 Then
            ' The offensive set is chosen only when this team has the ball and no play is called.
            ' A called play keeps the current set.
            If (GameClock.Possession = 0) Then
                If (teams(0).PlayCalled = 0) Then
                    ' AIState is shared by both teams, so whichever controlled team updates last
                    ' sets the value.
                    CurrentPlay.OffenseSet = GetOffenseSet()
                End If
            ElseIf ((GameClock.Defenders = 0) And (CurrentPlay.DefenseSet <= 5)) Then
                CurrentPlay.DefenseSet = GetDefenseSet()
            End If
        End If

        'Updates AI for Visitor
        If VisitorControl = 1 Then
            If (GameClock.Possession = 1) Then
                If (teams(1).PlayCalled = 0) Then
                    CurrentPlay.OffenseSet = GetOffenseSet()
                End If
            ElseIf ((GameClock.Defenders = 1) And (CurrentPlay.DefenseSet <= 5)) Then
                CurrentPlay.DefenseSet = GetDefenseSet()
            End If
        End If

        'Updates scoreboard
        UpdateScoreboard()

    End Sub
End Class
