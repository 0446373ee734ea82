' Builds ratings for a newly generated coach and drives a team picker on this form. ane spends
' CoachCurPoints over five skills in NewCoach's first set, then copies that set into the second
' and spends only what CoachPotPoints holds beyond it, so set 1 must be finished before set 2
' starts. InitControls fills alj with the teams no human owns, sorted by school name, and binds it
' to cmbTeams. Each change of selection then reaches anf, which stores the chosen team ID in
' DefaultTeamID and shows that team's logo when its file exists.
Partial Public Class frmCommishOffice
    Inherits LoadOnceForm

    ''' <summary>
    ''' Holds the ValueDescriptionPair entries bound to cmbTeams; InitControls replaces it on each
    ''' fill, and anf reads the chosen pair's Value through SelectedValue.
    ''' </summary>
    Private alj As ArrayList

    Private Structure TeamRequest
        Dim TeamID As Short
        Dim Request As Short
    End Structure

    ''' <summary>
    ''' This fills both skill sets of NewCoach. Each set gets base values, a random bonus, a random
    ''' percentage split capped near 95, and a final clamp to 100.
    ''' </summary>
    Private Sub ane()
        ' Share slots are used from index 1 to 5, for recruiting, offense, defense, development
        ' and scouting in that order; index 0 of the array is never touched.
        Const alk = 5
        Dim shares(alk) As Short
        Dim i, j, l As Short
        With NewCoach
            j = CoachCurPoints
            ' Every skill in set 1 starts at 20, which is why 100 (five times 20) is taken off
            ' CoachCurPoints before anything else is spread.
            .SetDefSkill(20, 1)
            .SetDevPlayer(20, 1)
            .SetOffSkill(20, 1)
            .SetRecruiting(20, 1)
            .SetScouting(20, 1)
            'set basic attributes, cap at 20
            j = j - 100
            ' A roll of 1 to 100 picks the first spend: 1-5 splits the whole budget evenly, 6-30
            ' gives up to 40 points to a single skill in blocks of five rolls, and 31-100 gives 10
            ' to each skill or, under 50 points, splits them evenly. Example: CoachCurPoints 250
            ' leaves j at 150, and a roll of 12 lifts development to 60 and leaves 110 for the
            ' share step.
            i = Int(Rnd() * 100) + 1
            If i <= 5 Then
                ' Int truncates each fifth, so with j at 53 each skill gets 10, and the 3 leftover
                ' points are dropped when j is zeroed.
                .SetDefSkill(.GetDefSkill(1) + Int(j * 0.2), 1)
                .SetDevPlayer(.GetDevPlayer(1) + Int(j * 0.2), 1)
                .SetOffSkill(.GetOffSkill(1) + Int(j * 0.2), 1)
                .SetRecruiting(.GetRecruiting(1) + Int(j * 0.2), 1)
                .SetScouting(.GetScouting(1) + Int(j * 0.2), 1)
                j = 0
            ElseIf i <= 10 Then
                ' Only 40 points go to the favoured skill, so the rest can still be spread by
                ' shares; a smaller budget is given to that skill entirely and ends the spending.
                If j >= 40 Then
                    .SetDefSkill(.GetDefSkill(1) + 40, 1)
                    j = j - 40
                Else
                    .SetDefSkill(.GetDefSkill(1) + j, 1)
                    j = 0
                End If
            ElseIf i <= 15 Then
                If j >= 40 Then
                    .SetDevPlayer(.GetDevPlayer(1) + 40, 1)
                    j = j - 40
                Else
                    .SetDevPlayer(.GetDevPlayer(1) + j, 1)
                    j = 0
                End If
            ElseIf i <= 20 Then
                If j >= 40 Then
                    .SetOffSkill(.GetOffSkill(1) + 40, 1)
                    j = j - 40
                Else
                    .SetOffSkill(.GetOffSkill(1) + j, 1)
                    j = 0
                End If
            ElseIf i <= 25 Then
                If j >= 40 Then
                    .SetRecruiting(.GetRecruiting(1) + 40, 1)
                    j = j - 40
                Else
                    .SetRecruiting(.GetRecruiting(1) + j, 1)
                    j = 0
                End If
            ElseIf i <= 30 Then
                If j >= 40 Then
                    .SetScouting(.GetScouting(1) + 40, 1)
                    j = j - 40
                Else
                    .SetScouting(.GetScouting(1) + j, 1)
                    j = 0
                End If
            Else
                If j >= 50 Then
                    .SetDefSkill(.GetDefSkill(1) + 10, 1)
                    .SetDevPlayer(.GetDevPlayer(1) + 10, 1)
                    .SetOffSkill(.GetOffSkill(1) + 10, 1)
                    .SetRecruiting(.GetRecruiting(1) + 10, 1)
                    .SetScouting(.GetScouting(1) + 10, 1)
                    j = j - 50
                Else
                    .SetDefSkill(.GetDefSkill(1) + Int(j * 0.2), 1)
                    .SetDevPlayer(.GetDevPlayer(1) + Int(j * 0.2), 1)
                    .SetOffSkill(.GetOffSkill(1) + Int(j * 0.2), 1)
                    .SetRecruiting(.GetRecruiting(1) + Int(j * 0.2), 1)
                    .SetScouting(.GetScouting(1) + Int(j * 0.2), 1)
                    j = 0
                End If
            End If
            'how should points be distributed... 20% each chance
            If j >= 0 Then
                For l = 1 To alk
                    shares(l) = 0
                Next l
                ' Recruiting is drawn first, from 15 to 80 percent. Example: recruiting 20, j 200
                ' and a draw of 80 would reach 180, so the share becomes Int(75 / 200 * 100) = 37,
                ' which later adds Int(200 * 0.37) = 74 for a rating of 94.
                i = Int(Rnd() * 66) + 15
                If .GetRecruiting(1) + Int(i / 100 * j) <= 95 Then
                    shares(1) = i
                Else
                    shares(1) = Int((95 - .GetRecruiting(1)) / j * 100)
                End If
                'set off or def priorty
                i = Int(Rnd() * 100) + 1
                ' A coin flip decides whether offense or defense is drawn next; the first of the
                ' two is limited to 100 minus recruiting minus 10, which keeps at least 10 percent
                ' open for the skills drawn after it.
                If i <= 50 Then
                    'offense first
                    i = Int(Rnd() * (100 - shares(1) - 10)) + 1
                    If .GetOffSkill(1) + Int(i / 100 * j) <= 95 Then
                        shares(2) = i
                    Else
                        shares(2) = Int((95 - .GetOffSkill(1)) / j * 100)
                    End If
                    ' Defense draws from whatever percentage recruiting and offense left, so the
                    ' three shares together stay at 100 or less, and a 95 cut can only lower them
                    ' further.
                    i = Int(Rnd() * (100 - shares(1) - shares(2))) + 1
                    If .GetDefSkill(1) + Int(i / 100 * j) <= 95 Then
                        shares(3) = i
                    Else
                        shares(3) = Int((95 - .GetDefSkill(1)) / j * 100)
                    End If
                Else
                    i = Int(Rnd() * (100 - shares(1) - 10)) + 1
                    If .GetDefSkill(1) + Int(i / 100 * j) <= 95 Then
                        shares(3) = i
                    Else
                        shares(3) = Int((95 - .GetDefSkill(1)) / j * 100)
                    End If
                    i = Int(Rnd() * (100 - shares(1) - shares(3))) + 1
                    If .GetOffSkill(1) + Int(i / 100 * j) <= 95 Then
                        shares(2) = i
                    Else
                        shares(2) = Int((95 - .GetOffSkill(1)) / j * 100)
                    End If
                End If
                'development patience
                i = Int(Rnd() * (100 - shares(1) - shares(2) - shares(3))) + 1
                If .GetDevPlayer(1) + Int(i / 100 * j) <= 95 Then
                    shares(4) = i
                Else
                    shares(4) = Int((95 - .GetDevPlayer(1)) / j * 100)
                End If
                'leftover points go to scouting
                i = 100 - shares(1) - shares(2) - shares(3) - shares(4)
                ' Scouting normally takes exactly what is left, so the five shares sum to 100;
                ' only when its 95 cut shrinks it does a positive remainder reach the next step.
                If .GetScouting(1) + Int(i / 100 * j) <= 95 Then
                    shares(5) = i
                Else
                    shares(5) = Int((95 - .GetScouting(1)) / j * 100)
                End If
                ' The remainder is spread a fifth to each skill, truncated: a remainder of 12 adds
                ' 2 to each share and leaves 2 percent unspent. These additions are not checked
                ' against 95 again, so the clamp below is what bounds them.
                i = 100 - shares(1) - shares(2) - shares(3) - shares(4) - shares(5)
                If i > 0 Then
                    shares(1) = shares(1) + Int(i * 0.2)
                    shares(2) = shares(2) + Int(i * 0.2)
                    shares(3) = shares(3) + Int(i * 0.2)
                    shares(4) = shares(4) + Int(i * 0.2)
                    shares(5) = shares(5) + Int(i * 0.2)
                End If
                ' Each share becomes Int(j * share / 100) points, so rounding loses up to one
                ' point per skill. Example: j 110 with shares of 30, 25, 20, 15 and 10 adds 33,
                ' 27, 22, 16 and 11 points to recruiting, offense, defense, development and
                ' scouting.
                .SetDefSkill(.GetDefSkill(1) + Int(j * (shares(3) / 100)), 1)
                .SetDevPlayer(.GetDevPlayer(1) + Int(j * (shares(4) / 100)), 1)
                .SetOffSkill(.GetOffSkill(1) + Int(j * (shares(2) / 100)), 1)
                .SetRecruiting(.GetRecruiting(1) + Int(j * (shares(1) / 100)), 1)
                .SetScouting(.GetScouting(1) + Int(j * (shares(5) / 100)), 1)
                j = 0
            End If
            ' The clamp keeps set 1 ratings at 100 at most; the 40-point blocks and the even
            ' splits above are not capped, so they can pass 100 before this point.
            If .GetDefSkill(1) > 100 Then .SetDefSkill(100, 1)
            If .GetDevPlayer(1) > 100 Then .SetDevPlayer(100, 1)
            If .GetOffSkill(1) > 100 Then .SetOffSkill(100, 1)
            If .GetRecruiting(1) > 100 Then .SetRecruiting(100, 1)
            If .GetScouting(1) > 100 Then .SetScouting(100, 1)
            ' The second set starts as a copy of the first, and its budget is CoachPotPoints minus the
            ' first set's total, so only the excess is spread. For example, CoachPotPoints 400 and a
            ' first-set total of 350 leave 50 points. If CoachPotPoints is below that total, j is negative,
            ' every branch below lowers the second-set ratings, and nothing raises them back.
            j = CoachPotPoints
            .SetDefSkill(.GetDefSkill(1), 2)
            .SetDevPlayer(.GetDevPlayer(1), 2)
            .SetOffSkill(.GetOffSkill(1), 2)
            .SetRecruiting(.GetRecruiting(1), 2)
            .SetScouting(.GetScouting(1), 2)
            j = j - .GetDefSkill(1) - .GetDevPlayer(1) - .GetOffSkill(1) - .GetRecruiting(1) - .GetScouting(1)
            ' The same roll table as set 1 is applied to set 2, using the budget left over beyond
            ' set 1's total.
            i = Int(Rnd() * 100) + 1
            If i <= 5 Then
                .SetDefSkill(.GetDefSkill(2) + Int(j * 0.2), 2)
                .SetDevPlayer(.GetDevPlayer(2) + Int(j * 0.2), 2)
                .SetOffSkill(.GetOffSkill(2) + Int(j * 0.2), 2)
                .SetRecruiting(.GetRecruiting(2) + Int(j * 0.2), 2)
                .SetScouting(.GetScouting(2) + Int(j * 0.2), 2)
                j = 0
            ElseIf i <= 10 Then
                If j >= 40 Then
                    .SetDefSkill(.GetDefSkill(2) + 40, 2)
                    j = j - 40
                Else
                    .SetDefSkill(.GetDefSkill(2) + j, 2)
                    j = 0
                End If
            ElseIf i <= 15 Then
                If j >= 40 Then
                    .SetDevPlayer(.GetDevPlayer(2) + 40, 2)
                    j = j - 40
                Else
                    .SetDevPlayer(.GetDevPlayer(2) + j, 2)
                    j = 0
                End If
            ElseIf i <= 20 Then
                If j >= 40 Then
                    .SetOffSkill(.GetOffSkill(2) + 40, 2)
                    j = j - 40
                Else
                    .SetOffSkill(.GetOffSkill(2) + j, 2)
                    j = 0
                End If
            ElseIf i <= 25 Then
                If j >= 40 Then
                    .SetRecruiting(.GetRecruiting(2) + 40, 2)
                    j = j - 40
                Else
                    .SetRecruiting(.GetRecruiting(2) + j, 2)
                    j = 0
                End If
            ElseIf i <= 30 Then
                If j >= 40 Then
                    .SetScouting(.GetScouting(2) + 40, 2)
                    j = j - 40
                Else
                    .SetScouting(.GetScouting(2) + j, 2)
                    j = 0
                End If
            Else
                If j >= 50 Then
                    .SetDefSkill(.GetDefSkill(2) + 10, 2)
                    .SetDevPlayer(.GetDevPlayer(2) + 10, 2)
                    .SetOffSkill(.GetOffSkill(2) + 10, 2)
                    .SetRecruiting(.GetRecruiting(2) + 10, 2)
                    .SetScouting(.GetScouting(2) + 10, 2)
                    j = j - 50
                Else
                    .SetDefSkill(.GetDefSkill(2) + Int(j * 0.2), 2)
                    .SetDevPlayer(.GetDevPlayer(2) + Int(j * 0.2), 2)
                    .SetOffSkill(.GetOffSkill(2) + Int(j * 0.2), 2)
                    .SetRecruiting(.GetRecruiting(2) + Int(j * 0.2), 2)
                    .SetScouting(.GetScouting(2) + Int(j * 0.2), 2)
                    j = 0
                End If
            End If
            'how should points be distributed... 20% each chance
            If j > 0 Then
                For l = 1 To alk
                    shares(l) = 0
                Next l
                i = Int(Rnd() * 66) + 15
                If .GetRecruiting(2) + Int(i / 100 * j) <= 95 Then
                    shares(1) = i
                Else
                    shares(1) = Int((95 - .GetRecruiting(1)) / j * 100)
                End If
                'set off or def priorty
                i = Int(Rnd() * 100) + 1
                If i <= 50 Then
                    'offense first
                    i = Int(Rnd() * (100 - shares(1) - 10)) + 1
                    If .GetOffSkill(2) + Int(i / 100 * j) <= 95 Then
                        shares(2) = i
                    Else
                        shares(2) = Int((95 - .GetOffSkill(1)) / j * 100)
                    End If
                    i = Int(Rnd() * (100 - shares(1) - shares(2))) + 1
                    If .GetDefSkill(2) + Int(i / 100 * j) <= 95 Then
                        shares(3) = i
                    Else
                        shares(3) = Int((95 - .GetDefSkill(1)) / j * 100)
                    End If
                Else
                    i = Int(Rnd() * (100 - shares(1) - 10)) + 1
                    If .GetDefSkill(2) + Int(i / 100 * j) <= 95 Then
                        shares(3) = i
                    Else
                        shares(3) = Int((95 - .GetDefSkill(1)) / j * 100)
                    End If
                    i = Int(Rnd() * (100 - shares(1) - shares(3))) + 1
                    If .GetOffSkill(2) + Int(i / 100 * j) <= 95 Then
                        shares(2) = i
                    Else
                        shares(2) = Int((95 - .GetOffSkill(1)) / j * 100)
                    End If
                End If
                'development patience
                i = Int(Rnd() * (100 - shares(1) - shares(2) - shares(3))) + 1
                If .GetDevPlayer(2) + Int(i / 100 * j) <= 95 Then
                    shares(4) = i
                Else
                    shares(4) = Int((95 - .GetDevPlayer(1)) / j * 100)
                End If
                'leftover points go to scouting
                i = 100 - shares(1) - shares(2) - shares(3) - shares(4)
                If .GetScouting(2) + Int(i / 100 * j) <= 95 Then
                    shares(5) = i
                Else
                    shares(5) = Int((95 - .GetScouting(1)) / j * 100)
                End If
                i = 100 - shares(1) - shares(2) - shares(3) - shares(4) - shares(5)
                If i > 0 Then
                    shares(1) = shares(1) + Int(i * 0.2)
                    shares(2) = shares(2) + Int(i * 0.2)
                    shares(3) = shares(3) + Int(i * 0.2)
                    shares(4) = shares(4) + Int(i * 0.2)
                    shares(5) = shares(5) + Int(i * 0.2)
                End If
                .SetDefSkill(.GetDefSkill(2) + Int(j * (shares(3) / 100)), 2)
                .SetDevPlayer(.GetDevPlayer(2) + Int(j * (shares(4) / 100)), 2)
                .SetOffSkill(.GetOffSkill(2) + Int(j * (shares(2) / 100)), 2)
                .SetRecruiting(.GetRecruiting(2) + Int(j * (shares(1) / 100)), 2)
                .SetScouting(.GetScouting(2) + Int(j * (shares(5) / 100)), 2)
                j = 0
            End If
            ' Set 2 ratings are clamped to 100 the same way; nothing here sets a lower bound.
            If .GetDefSkill(2) > 100 Then .SetDefSkill(100, 2)
            If .GetDevPlayer(2) > 100 Then .SetDevPlayer(100, 2)
            If .GetOffSkill(2) > 100 Then .SetOffSkill(100, 2)
            If .GetRecruiting(2) > 100 Then .SetRecruiting(100, 2)
            If .GetScouting(2) > 100 Then .SetScouting(100, 2)
        End With
    End Sub
    ''' <summary>
    ''' Runs whenever the combo's selection changes, including while InitControls rebinds the list;
    ''' an index of -1 means nothing is selected, so the logo is cleared and DefaultTeamID keeps its
    ''' earlier value.
    ''' </summary>
    Private Sub anf(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        If cmbTeams.SelectedIndex >= 0 Then
            DefaultTeamID = cmbTeams.SelectedValue
            ' The full path is the league logo folder joined to the team's own logo path, and the
            ' existence check means a missing file shows an empty picture instead of making
            ' Image.FromFile throw.
            If (fileExists(League.GetLogoPath() & TeamList(DefaultTeamID).GetLogoPath())) Then
                imgLogo.Image = Image.FromFile(League.GetLogoPath() & TeamList(DefaultTeamID).GetLogoPath())
            Else
                imgLogo.Image = Nothing
            End If
        Else
            imgLogo.Image = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the combo from teams not owned by a human, sorted by school name, so it can be run
    ''' again after a team has been taken.
    ''' </summary>
    Private Sub InitControls()
        Dim teamCount, i As Short
        ' Teams are stored from slot 1, so slot 0 stays empty and the arrays hold at most 352
        ' teams.
        Dim schoolNames(0 To 352) As String
        Dim teamIDs(0 To 352) As Short
        Dim swapName As String
        ' DataSource is cleared first because a bound ComboBox does not allow its Items collection
        ' to be changed while DataSource is set.
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()
        ' A new list on every fill, so a team taken by the last coach added is not listed twice.
        alj = New ArrayList
        teamCount = 0
        ' TeamList is read from index 1 to Count, and only teams with HumanOwned false are copied,
        ' with each name and ID kept in the same slot.
        For t As Integer = 1 To TeamList.Count
            If Not TeamList(t).HumanOwned Then
                teamCount = teamCount + 1
                schoolNames(teamCount) = TeamList(t).GetSchoolName()
                teamIDs(teamCount) = TeamList(t).TeamID
            End If
        Next t
        'now sort them
        For j As Integer = 1 To teamCount
            ' Bubble sort: each pass swaps neighbours whose names are out of order, and the ID
            ' moves with its name. Example: C, A, B becomes A, B, C after the first pass, and the
            ' outer loop still runs teamCount passes.
            For k As Integer = 1 To (teamCount - 1)
                If schoolNames(k) > schoolNames(k + 1) Then
                    'swap them
                    swapName = schoolNames(k)
                    schoolNames(k) = schoolNames(k + 1)
                    schoolNames(k + 1) = swapName
                    i = teamIDs(k)
                    teamIDs(k) = teamIDs(k + 1)
                    teamIDs(k + 1) = i
                End If
            Next
        Next
        'load them into the listbox
        For j As Integer = 1 To teamCount
            ' Each pair stores the team ID as Value and the school name as Description, matching
            ' the member names set on the combo below.
            alj.Add(New ValueDescriptionPair(teamIDs(j), schoolNames(j)))
        Next
        With cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' DataSource is set after DisplayMember and ValueMember, so the list shows school
            ' names and SelectedValue returns the team ID that anf stores.
            .DataSource = alj
        End With
    End Sub
End Class
