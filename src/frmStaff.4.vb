' Runs the staff screen's assistant-coach actions: extending a contract, firing a coach, and
' browsing and hiring unattached coaches. Each action has an opening click that works out a coach,
' a slot or a salary and stores it in the form fields, and a confirm click that later applies
' those stored values. Cancel and confirm handlers redraw the team and hide their panel. Salaries
' come from one formula: the sum of five skill ratings, scaled by the slot being filled. The
' hiring list is filtered by checkboxes against the CoachPos rating caps, and the head coach's
' protégés are let through regardless.
Partial Public Class frmStaff
    Inherits LoadOnceForm

    ''' <summary>
    ''' CDAA1 is the CoachList index of the coach picked by the last extend or fire click. fah is
    ''' that coach's slot number on the team, which the fire confirm uses to empty the slot.
    ''' </summary>
    Dim CDAA1 As Short, fah As Short
    ''' <summary>
    ''' Yearly salary offered by the extend click or asked by the coach selected in the grid. Zero
    ''' means there is no offer.
    ''' </summary>
    Dim fai As Integer
    ''' <summary>
    ''' Years the extension adds. Zero makes the extend confirm do nothing.
    ''' </summary>
    Dim fal As Short
    ''' <summary>
    ''' CoachList index of the coach selected in the hiring grid. Zero means no coach is selected
    ''' and Hire stays off.
    ''' </summary>
    Dim fao As Short
    Dim fap As Boolean
    ''' <summary>
    ''' Slot list bound to cmbPosition. Each entry's Value is a slot number, 2 to 4.
    ''' </summary>
    Dim fbp As New Collections.ArrayList

    Private Sub Handles_butExtend_Click(sender As System.Object, e As System.EventArgs)
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim ii As Short
        Dim xx As Short
        ' The sender is matched by control name against the four extend buttons. If nothing
        ' matches, ii stays 0 and slot 1 is used.
        For xx = 0 To 3
            If PosExtend(xx).Name = sender.name Then
                ii = xx
            End If
        Next
        fah = ii + 1
        CDAA1 = TeamList.Item(League.TeamLoaded).GetCoachID(ii + 1)

        ' A coach with more than two years left refuses. fai and fal are zeroed so the confirm
        ' could change nothing even if it ran.
        If CoachList.Item(CDAA1).ContractYears > 2 Then
            labExtend.Text = CoachList.Item(CDAA1).GetFirstName & " " & CoachList.Item(CDAA1).GetLastName & " is not interested in talking about a contract extension right now."
            fai = 0
            fal = 0
            butExtendOK.Enabled = False
        ElseIf CoachList.Item(CDAA1).Ambition >= 4 Then
            If fah = 2 Then
                labExtend.Text = CoachList.Item(CDAA1).GetFirstName & " " & CoachList.Item(CDAA1).GetLastName & " has decided he would like to see if he gets a head coaching offer first."
            Else
                labExtend.Text = CoachList.Item(CDAA1).GetFirstName & " " & CoachList.Item(CDAA1).GetLastName & " would like to be promoted to a higher assistant."
            End If
            fai = 0
            fal = 0
            butExtendOK.Enabled = False
        Else
            Dim max As Integer
            With CoachList.Item(CDAA1)
                max = .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1)
            End With
            ' Int floors each step. With a skill sum of 57: slot 3 gives Int(14.25)=14, so
            ' 14000+6000=20000; slot 4 gives Int(5.7)=5, so 9000. Slot 2 with combined prestige of
            ' 50 or more gives Int(28.5)=28, so 36000. Only slots 2 to 4 have a formula here.
            If fah = 2 Then
                If TeamList.Item(League.TeamLoaded).CurrentPrestige + TeamList.Item(League.TeamLoaded).HistoricalPrestige >= 50 Then
                    fai = Int(max * 500 / 1000) * 1000 + 8000
                Else
                    fai = Int(max * 350 / 1000) * 1000 + 8000
                End If
            ElseIf fah = 3 Then
                fai = Int(max * 250 / 1000) * 1000 + 6000
            ElseIf fah = 4 Then
                fai = Int(max * 100 / 1000) * 1000 + 4000
            End If
            ' A formula below current pay becomes current pay plus 3%, e.g. 25000 becomes 25750.
            ' Otherwise the formula gets 5% added, e.g. 36000 becomes 37800. Int truncates any
            ' cents.
            If fai < CoachList.Item(CDAA1).ContractPerYear Then
                fai = Int(CoachList.Item(CDAA1).ContractPerYear * 1.03)
            Else
                fai = Int(fai * 1.05)
            End If
            ' The extension length is tied to the slot-1 coach's remaining years minus one, with a
            ' floor of 1. Four years left gives 3; one or zero years left gives 1.
            fal = CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachID(1)).ContractYears - 1
            If fal <= 0 Then
                fal = 1
            End If
            If fal = 1 Then
                labExtend.Text = CoachList.Item(CDAA1).GetFirstName & " " & CoachList.Item(CDAA1).GetLastName & " is willing to take an extension for " & fal & " year at $" & Format(fai, "0,000") & " for the year. If you wish to make this deal click the 'continue' button."
            Else
                labExtend.Text = CoachList.Item(CDAA1).GetFirstName & " " & CoachList.Item(CDAA1).GetLastName & " is willing to take an extension for " & fal & " years at $" & Format(fai, "0,000") & " per year. If you wish to make this deal click the 'continue' button."
            End If
            butExtendOK.Enabled = True
        End If
        ' Centres the panel on x=507 and vertically on the form.
        fraExtend.Left = 507 - fraExtend.Width / 2
        fraExtend.Top = Me.Height / 2 - fraExtend.Height / 2
        fraExtend.Visible = True
    End Sub

    Private Sub Handles_butExtendOK_Click(sender As System.Object, e As System.EventArgs) Handles butExtendOK.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Both values are zeroed on every refusal path, so this guard turns a refused offer into a
        ' plain close.
        If fai > 0 And fal > 0 Then
            ' Years are added to the remaining term, while the yearly pay is replaced outright.
            CoachList.Item(CDAA1).ContractYears = CoachList.Item(CDAA1).ContractYears + fal
            CoachList.Item(CDAA1).ContractPerYear = fai
        End If
        Call DrawTeam()
        fraExtend.Visible = False
    End Sub
    Private Sub Handles_butNoExtend_Click(sender As System.Object, e As System.EventArgs) Handles butNoExtend.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Call DrawTeam()
        fraExtend.Visible = False
    End Sub

    ''' <summary>
    ''' Same name lookup as the extend click, but over the PosCoach buttons. The stored slot and
    ''' index wait for the fire confirm.
    ''' </summary>
    Private Sub Handles_butFire_Click(sender As System.Object, e As System.EventArgs)
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Dim ii As Short
        Dim xx As Short
        For xx = 0 To 3
            If PosCoach(xx).Name = sender.name Then
                ii = xx
            End If
        Next
        fah = ii + 1
        CDAA1 = TeamList.Item(League.TeamLoaded).GetCoachID(ii + 1)

        ' Game day 56 is the cutoff the messages tie to recruiting starting. The confirm handler
        ' uses the same test to choose between a refund and a payout.
        If League.GameDate <= 56 Then
            labFire.Text = "You are about to fire Coach " & CoachList.Item(CDAA1).GetLastName & ". If you wish to fire the coach, click 'continue'. If you have changed your mind, click 'cancel'. Since recruiting has not yet begun you will not be charged for this coach's contract if you fire him now."
        Else
            labFire.Text = "You are about to fire Coach " & CoachList.Item(CDAA1).GetLastName & ". If you wish to fire the coach, click 'continue'. If you have changed your mind, click 'cancel'. Also be sure that you have enough money left in your budget for a new coach as you will be charged his entire salary up front and you will not get back the salary already charged from this coach."
        End If
        fraFire.Left = 507 - fraFire.Width / 2
        fraFire.Top = Me.Height / 2 - fraFire.Height / 2
        fraFire.Visible = True
    End Sub

    Private Sub Handles_butFireOK_Click(sender As System.Object, e As System.EventArgs) Handles butFireOK.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' TeamID 0 for a non-human coach puts him back into the pool that DisplayCoaches lists.
        CoachList.Item(CDAA1).TeamID = 0
        CoachList.Item(CDAA1).FireRating = 0
        CoachList.Item(CDAA1).Mentor = 0
        If League.GameDate <= 56 Then
            ' Up to day 56, one year's salary goes back into the team budget.
            TeamList(League.TeamLoaded).CurrentBudget = TeamList(League.TeamLoaded).CurrentBudget + CoachList.Item(CDAA1).ContractPerYear
        Else
            Dim xx As Short
            Dim CareerComp As Integer
            CareerComp = CoachList.Item(CDAA1).ContractPerYear
            ' Later on, career earnings get the full first year plus 60% of each further contract
            ' year. Pay 20000 over 3 years gives 20000+12000+12000=44000. With one year or less
            ' left, the loop does not run.
            For xx = 2 To CoachList.Item(CDAA1).ContractYears
                CareerComp = CareerComp + Int(CoachList.Item(CDAA1).ContractPerYear * 0.6)
            Next
            CoachList.Item(CDAA1).CareerEarnings = CoachList.Item(CDAA1).CareerEarnings + CareerComp
        End If

        ' The contract is cleared only after the steps above have read it; reversing the order
        ' would credit nothing.
        CoachList.Item(CDAA1).ContractYears = 0
        CoachList.Item(CDAA1).ContractPerYear = 0
        ' Empties the slot remembered from the fire click.
        TeamList(League.TeamLoaded).SetCoachID(0, fah)

        Call DrawTeam()
        fraFire.Visible = False
    End Sub

    Private Sub Handles_butNoFire_Click(sender As System.Object, e As System.EventArgs) Handles butNoFire.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Call DrawTeam()
        fraFire.Visible = False
    End Sub

    Private Sub Handles_butViewCoaches_Click(sender As System.Object, e As System.EventArgs) Handles butViewCoaches.Click
        Dim ii As Short
        Dim LineNo As Short

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' Resets the selection, salary and Hire button so no state carries over from an earlier
        ' visit to the panel.
        fao = 0
        butHire.Enabled = False

        fap = False
        labReqSalary.Text = " "
        fai = 0

        ii = 0
        ' Before game day 305 the combo is rebuilt from empty slots. From day 305 on it is emptied
        ' and disabled, which keeps Hire off through the selection handler.
        If League.GameDate < 305 Then
            ' display open assistant positions
            fbp.Clear()
            ' A bound ComboBox throws if its Items are changed, so the binding is dropped before
            ' Items.Clear.
            cmbPosition.DataSource = Nothing
            cmbPosition.Items.Clear()
            ' All four slots are checked, but only slots 2 to 4 get a list entry.
            For LineNo = 1 To 4
                If TeamList(League.TeamLoaded).GetCoachID(LineNo) = 0 Then
                    ii = ii + 1
                    ' open assistant position
                    If LineNo = 2 Then
                        fbp.Add(New ValueDescriptionPair(LineNo, "1st Assistant"))
                    ElseIf LineNo = 3 Then
                        fbp.Add(New ValueDescriptionPair(LineNo, "2nd Assistant"))
                    ElseIf LineNo = 4 Then
                        fbp.Add(New ValueDescriptionPair(LineNo, "3rd Assistant"))
                    End If
                    fap = True
                End If
            Next
            ' The members are set before DataSource, so the bound list shows descriptions and
            ' SelectedValue returns the slot number.
            With cmbPosition
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = fbp
            End With
            If fap = True Then
                cmbPosition.Enabled = True
                ' Selects the first open slot, so SelectedValue is valid for the salary and cap
                ' checks.
                cmbPosition.SelectedIndex = 0
            Else
                cmbPosition.Enabled = False
            End If
        Else
            fbp.Clear()
            cmbPosition.DataSource = Nothing
            cmbPosition.Items.Clear()
            cmbPosition.Enabled = False
        End If

        Call DisplayCoaches()

        fraAvailable.Visible = True

    End Sub

    ''' <summary>
    ''' Rebuilds the rows of fbq from scratch from every unattached, non-human coach in CoachList.
    ''' </summary>
    Private Sub DisplayCoaches()
        Dim ix As Short
        Dim CoachRating As Short
        Dim validCoach As Boolean
        Dim LineNo As Short

        fbq.Clear()
        For ix = 1 To CoachList.Count
            If CoachList.Item(ix).TeamID = 0 And CoachList.Item(ix).IsHuman = False Then
                ' Same five-skill sum that the salary formula and the hire cap check use.
                CoachRating = CoachList.Item(ix).GetOffSkill(1) + CoachList.Item(ix).GetDefSkill(1) + CoachList.Item(ix).GetDevPlayer(1) + CoachList.Item(ix).GetRecruiting(1) + CoachList.Item(ix).GetScouting(1)

                validCoach = False
                ' A coach is shown if his rating is at or below the CoachPos cap of any checked slot
                ' from 2 to 4. With no box checked, no one passes.
                For LineNo = 2 To 4
                    If fbm(LineNo).CheckState = CheckState.Checked Then
                        If CoachRating <= CoachPos(LineNo) Then
                            validCoach = True
                        End If
                    End If
                Next
                ' A protégé ignores the checkbox result. He is listed only if his UniqueCID is
                ' among the first 100 protégé entries of the slot-1 coach.
                If CoachList.Item(ix).IsProtege = True Then
                    validCoach = False
                    For LineNo = 1 To 100
                        If CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachID(1)).GetProteges(LineNo) = CoachList.Item(ix).UniqueCID Then
                            validCoach = True
                        End If
                    Next
                End If

                If validCoach = True Then
                    With CoachList.Item(ix)
                        ' The ninth value, CoachID, is what the selection handler reads from
                        ' column 8. The trailing last name backs the lname sort column.
                        fbq.Rows.Add(.GetFirstName & " " & .GetLastName, .CoachAge, .GetOffSkill(1), .GetDefSkill(1), .GetRecruiting(1), .GetScouting(1), .GetDevPlayer(1), .CurrentRep + .HistoricalRep, .CoachID, .GetLastName())
                    End With
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Any checkbox change refilters the list against the CoachPos caps.
    ''' </summary>
    Private Sub Handles_chkCoachAvailable_CheckedChanged(sender As System.Object, e As System.EventArgs)
        Call DisplayCoaches()
    End Sub

    Private Sub Handles_CoachGrid_SelectionChanged(sender As System.Object, e As System.EventArgs) Handles CoachGrid.SelectionChanged

        ' Needs an enabled position combo and a current row. Otherwise selection, salary and Hire
        ' are all reset.
        If cmbPosition.Enabled = True And CoachGrid.RowCount > 0 And CoachGrid.CurrentRow IsNot Nothing Then
            Dim max As Short
            fao = CoachGrid.Item(8, CoachGrid.CurrentRow.Index).Value
            If fao > 0 Then
                butHire.Enabled = True
                Dim coach = CoachList.Item(fao)
                max = coach.GetOffSkill(1) + coach.GetDefSkill(1) + coach.GetDevPlayer(1) + coach.GetRecruiting(1) + coach.GetScouting(1)

                ' Same salary table as the extension offer but without the 3% or 5% adjustment.
                ' The slot comes from the combo rather than from a clicked button.
                If cmbPosition.SelectedValue = 2 Then
                    If TeamList.Item(League.TeamLoaded).CurrentPrestige + TeamList.Item(League.TeamLoaded).HistoricalPrestige >= 50 Then
                        fai = Int(max * 500 / 1000) * 1000 + 8000
                    Else
                        fai = Int(max * 350 / 1000) * 1000 + 8000
                    End If
                ElseIf cmbPosition.SelectedValue = 3 Then
                    fai = Int(max * 250 / 1000) * 1000 + 6000
                ElseIf cmbPosition.SelectedValue = 4 Then
                    fai = Int(max * 100 / 1000) * 1000 + 4000
                End If
                labReqSalary.Text = "$" & Format(fai, "0,000")
            Else
                fai = 0
                fal = 0
                labReqSalary.Text = " "
                butHire.Enabled = False
            End If
        Else
            fao = 0
            fai = 0
            labReqSalary.Text = " "
            butHire.Enabled = False
        End If
    End Sub

    Private Sub Handles_butClose_Click(sender As System.Object, e As System.EventArgs) Handles butClose.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        fraAvailable.Visible = False
    End Sub

    ''' <summary>
    ''' The budget is checked before the rating cap, and either failure leaves all state unchanged.
    ''' </summary>
    Private Sub Handles_butHire_Click(sender As System.Object, e As System.EventArgs) Handles butHire.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If fai > TeamList(League.TeamLoaded).CurrentBudget Then
            MsgBox("You do not have enough left in your budget for his salary!")
            Exit Sub
        Else
            Dim MaxRating As Integer
            Dim RatingOK As Boolean
            ' With no coach selected, nothing is assigned, but the team is still redrawn and the
            ' panel closed.
            If fao > 0 Then
                MaxRating = CoachList.Item(fao).GetOffSkill(1) + CoachList.Item(fao).GetDefSkill(1) + CoachList.Item(fao).GetDevPlayer(1) + CoachList.Item(fao).GetRecruiting(1) + CoachList.Item(fao).GetScouting(1)
                ' CoachPos is indexed by slot number. A coach rated above the cap for the chosen slot
                ' refuses it.
                If MaxRating <= CoachPos(cmbPosition.SelectedValue) Then
                    RatingOK = True
                Else
                    RatingOK = False
                End If
                If RatingOK = True Then
                    ' The hire is a one-year contract at the quoted salary. His Level and team
                    ' slot are both the chosen slot, and his mentor is the slot-1 coach's
                    ' UniqueCID. The salary comes straight out of the budget: 50000 less 20000
                    ' leaves 30000.
                    CoachList.Item(fao).TeamID = League.TeamLoaded
                    CoachList.Item(fao).ContractPerYear = fai
                    CoachList.Item(fao).ContractYears = 1
                    CoachList.Item(fao).Level = cmbPosition.SelectedValue
                    CoachList.Item(fao).Mentor = CoachList.Item(TeamList(League.TeamLoaded).GetCoachID(1)).UniqueCID
                    TeamList(League.TeamLoaded).SetCoachID(fao, cmbPosition.SelectedValue)
                    TeamList(League.TeamLoaded).CurrentBudget = TeamList(League.TeamLoaded).CurrentBudget - fai
                Else
                    MsgBox(CoachList.Item(fao).GetFirstName & " " & CoachList.Item(fao).GetLastName & " is not interested in this position!")
                    Exit Sub
                End If
            End If
        End If

        Call DrawTeam()
        fraAvailable.Visible = False
    End Sub

    Private Sub Handles_CoachGrid_ColumnHeaderMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles CoachGrid.ColumnHeaderMouseClick
        ' Clicking the name column header sorts by the last-name column, so rows order by surname
        ' instead of first name.
        If e.ColumnIndex = 0 Then
            CoachGrid.Sort(CoachGrid.Columns("lname"), System.ComponentModel.ListSortDirection.Ascending)
        End If

    End Sub

End Class
