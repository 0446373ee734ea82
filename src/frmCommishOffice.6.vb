' Creates new human coaches and edits existing ones from the commissioner's office form. The
' add-coach button calls InitNewCoach, which resets the inputs and prepares a fresh clsCoach, and
' then shows the entry frame. Each numeric text box clamps its own value and sizes a bar image to
' match. While bMouseDown is set, the five current and five potential rating boxes also call
' UpdCoachPts, which holds each group inside its budget, CoachCurPoints or CoachPotPoints. Saving
' applies the password, team-change and removal options to the coach chosen in cmbCoaches, writing
' straight into CoachList and TeamList.
Imports EVBEMEX.modGlobal
Imports EVBEMEX.modAudio
Partial Public Class frmCommishOffice


    ''' <summary>
    ''' Resets the inputs before showing the frame, so the user never sees values left over from an
    ''' earlier entry.
    ''' </summary>
    Private Sub butAddCoach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddCoach.Click

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        Call InitNewCoach()

        fraAddCoach.Visible = True

    End Sub

    Private Sub InitNewCoach()

        Call InitControls()
        butSaveCoach.Enabled = True
        ' Zero is the no-team value, the same value butSave tests with TeamID > 0.
        ChangeTeamID = 0
        DefaultTeamID = 0
        imgLogo.Image = Nothing
        cmbTeams.SelectedIndex = -1
        chkRandom.CheckState = System.Windows.Forms.CheckState.Unchecked
        picCover.Visible = False
        ' Setting Text fires each box's TextChanged handler, which redraws the bars. UpdCoachPts
        ' runs from there only while bMouseDown is True, so these resets do not touch the budget
        ' labels.
        txtEvalOff.Text = "0"
        txtEvalDef.Text = "0"
        txtEvalPot.Text = "0"
        txtRecruit.Text = "0"
        txtDevPlayers.Text = "0"
        txtEvalOff_POT.Text = "0"
        txtEvalDef_POT.Text = "0"
        txtEvalPot_POT.Text = "0"
        txtRecruit_POT.Text = "0"
        txtDevPlayers_POT.Text = "0"
        ' The style settings start at 5, inside the 1 to 10 range their handlers enforce.
        txtDefCrash.Text = "5"
        txtDefIntensity.Text = "5"
        txtFullCtD.Text = "5"
        txtOffCrash.Text = "5"
        txtOffPace.Text = "5"
        txtPlayerPref.Text = "5"
        txtRotation.Text = "5"
        txtZoneD.Text = "5"
        NewCoach = New clsCoach()
        ' The new ID is one past the current coach count, so with 40 coaches in CoachList the new
        ' ID is 41.
        NewCoachID = CShort(CoachList.Count() + 1)
        ' Rnd() is in [0,1), so Rnd()*121 is below 121, Int gives 0 to 120, and adding 1 gives 1
        ' to 121. The photo file is therefore named "1.jpg" through "121.jpg".
        Dim lngRND As Short = Int(Rnd() * 121) + 1
        Dim strPath As String = lngRND & ".jpg"
        NewCoach.IsHuman = True
        NewCoach.SetCoachPhoto(strPath)
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtAge.Text = 35
        txtPassword.Text = "password"
        ' The file is read from League's coach photo folder. Image.FromFile throws if that file
        ' does not exist.
        imgCoach.Image = Image.FromFile(League.GetCoachPhotoPath() & strPath)
        ' These are preset index positions, so each combo must hold at least that many items (five
        ' for Temper and Potential) or setting the index throws.
        cmbAmbition.SelectedIndex = 2
        cmbAcademics.SelectedIndex = 2
        cmbDiscipline.SelectedIndex = 2
        cmbIntegrity.SelectedIndex = 2
        cmbTemper.SelectedIndex = 4
        cmbModel.SelectedIndex = 2
        cmbPotential.SelectedIndex = 4

    End Sub

    Private Sub cmbCoaches_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoaches.SelectedIndexChanged
        ' A SelectedValue of zero or less counts as no coach chosen, and the password box keeps
        ' its text.
        If cmbCoaches.SelectedValue > 0 Then
            txtPassword.Text = CoachList(cmbCoaches.SelectedValue).GetCoachPassword()
        End If
        ' The password can only be edited in a multiplayer league, and this is re-checked on every
        ' selection change.
        If League.IsMPLeague Then
            txtPassword.Enabled = True
        Else
            txtPassword.Enabled = False
        End If
    End Sub

    Private Sub butSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSave.Click

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' With no coach selected, nothing is saved and no message appears.
        If (cmbCoaches.SelectedValue > 0) Then
            CoachList(cmbCoaches.SelectedValue).SetCoachPassword(txtPassword.Text)
            ' A team change needs both the checkbox and a chosen team. Both tests are safe to
            ' evaluate together, so the non-short-circuit And causes no harm here.
            If chkChangeTeam.CheckState = CheckState.Checked And cmbChangeTeams.SelectedIndex >= 0 Then
                ChangeTeamID = cmbChangeTeams.SelectedValue
                ' The incoming coach takes over the contract of the team's coach in slot 1. This
                ' copy must come before the zeroing below, or it would copy zeros.
                CoachList(cmbCoaches.SelectedValue).ContractPerYear = CoachList(TeamList(ChangeTeamID).GetCoachID(1)).ContractPerYear
                CoachList(cmbCoaches.SelectedValue).ContractYears = CoachList(TeamList(ChangeTeamID).GetCoachID(1)).ContractYears

                ' The displaced coach is left with no team and no contract.
                CoachList(TeamList(ChangeTeamID).GetCoachID(1)).TeamID = 0
                CoachList(TeamList(ChangeTeamID).GetCoachID(1)).ContractPerYear = 0
                CoachList(TeamList(ChangeTeamID).GetCoachID(1)).ContractYears = 0

                CoachList(cmbCoaches.SelectedValue).TeamID = ChangeTeamID
                ' Slot 1 of the team now points at the selected coach, and the team is marked
                ' human-owned.
                TeamList(ChangeTeamID).SetCoachID(CoachList(cmbCoaches.SelectedValue).CoachID, 1)
                TeamList(ChangeTeamID).HumanOwned = True

            End If
            ' Removal runs after the team change. If both boxes are checked, the team just taken
            ' is set back to not human-owned and the coach stops being human.
            If chkRemove.CheckState = CheckState.Checked Then


                ' Only a coach who is on a team has a TeamList entry to clear.
                If CoachList(cmbCoaches.SelectedValue).TeamID > 0 Then

                    TeamList(CoachList(cmbCoaches.SelectedValue).TeamID).HumanOwned = False
                End If
                CoachList(cmbCoaches.SelectedValue).IsHuman = False
                CoachList(cmbCoaches.SelectedValue).FireRating = 0
            End If
            MsgBox("Your changes have been made")
        End If
    End Sub

    ''' <summary>
    ''' Values are clamped to 0 to 100, and the bar is 75 px wide at 100. For example, 40 gives
    ''' Int(75*0.4) = 30 px. Writing a clamped value back fires this handler again, and that second
    ''' pass finds the value in range. Non-numeric text gives Val 0 and a zero-width bar.
    ''' </summary>
    Private Sub txtEvalOff_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalOff.TextChanged

        If Val(txtEvalOff.Text) > 100 Then
            txtEvalOff.Text = 100
        ElseIf Val(txtEvalOff.Text) < 0 Then
            txtEvalOff.Text = 0
        End If

        imgEvalOff.Width = Int(75 * (Val(txtEvalOff.Text) / 100))

        ' The budget check runs only while bMouseDown is True. The code 1 tells UpdCoachPts which
        ' box to cut back if the budget is exceeded.
        If bMouseDown = True Then
            Call UpdCoachPts(1)
        End If

    End Sub

    ''' <summary>
    ''' Same clamp and bar as the offensive box. Code 2 makes UpdCoachPts trim this box.
    ''' </summary>
    Private Sub txtEvalDef_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalDef.TextChanged

        If Val(txtEvalDef.Text) > 100 Then
            txtEvalDef.Text = 100
        ElseIf Val(txtEvalDef.Text) < 0 Then
            txtEvalDef.Text = 0
        End If

        imgEvalDef.Width = Int(75 * (Val(txtEvalDef.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(2)
        End If
    End Sub

    ''' <summary>
    ''' Code 5 reaches the final Else of the current-points block in UpdCoachPts, so this box is the
    ''' one trimmed there.
    ''' </summary>
    Private Sub txtDevPlayers_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDevPlayers.TextChanged
        If Val(txtDevPlayers.Text) > 100 Then
            txtDevPlayers.Text = 100
        ElseIf Val(txtDevPlayers.Text) < 0 Then
            txtDevPlayers.Text = 0
        End If

        imgDevPlayers.Width = Int(75 * (Val(txtDevPlayers.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(5)
        End If
    End Sub

    ''' <summary>
    ''' Code 3 makes UpdCoachPts trim this box.
    ''' </summary>
    Private Sub txtEvalPot_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalPot.TextChanged
        If Val(txtEvalPot.Text) > 100 Then
            txtEvalPot.Text = 100
        ElseIf Val(txtEvalPot.Text) < 0 Then
            txtEvalPot.Text = 0
        End If

        imgEvalPot.Width = Int(75 * (Val(txtEvalPot.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(3)
        End If
    End Sub

    ''' <summary>
    ''' Code 4 makes UpdCoachPts trim this box.
    ''' </summary>
    Private Sub txtRecruit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRecruit.TextChanged

        If Val(txtRecruit.Text) > 100 Then
            txtRecruit.Text = 100
        ElseIf Val(txtRecruit.Text) < 0 Then
            txtRecruit.Text = 0
        End If

        imgRecruit.Width = Int(75 * (Val(txtRecruit.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(4)
        End If

    End Sub

    ''' <summary>
    ''' The potential boxes use codes 6 to 10, which the second block of UpdCoachPts tests. Code 6
    ''' trims this box.
    ''' </summary>
    Private Sub txtEvalOff_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalOff_POT.TextChanged

        If Val(txtEvalOff_POT.Text) > 100 Then
            txtEvalOff_POT.Text = 100
        ElseIf Val(txtEvalOff_POT.Text) < 0 Then
            txtEvalOff_POT.Text = 0
        End If

        imgEvalOff_POT.Width = Int(75 * (Val(txtEvalOff_POT.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(6)
        End If

    End Sub

    ''' <summary>
    ''' Code 7 trims this box in the potential block.
    ''' </summary>
    Private Sub txtEvalDef_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalDef_POT.TextChanged

        If Val(txtEvalDef_POT.Text) > 100 Then
            txtEvalDef_POT.Text = 100
        ElseIf Val(txtEvalDef_POT.Text) < 0 Then
            txtEvalDef_POT.Text = 0
        End If

        imgEvalDef_POT.Width = Int(75 * (Val(txtEvalDef_POT.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(7)
        End If
    End Sub

    ''' <summary>
    ''' Code 10 matches none of the potential tests, so it reaches that block's final Else, which
    ''' trims this box.
    ''' </summary>
    Private Sub txtDevPlayers_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDevPlayers_POT.TextChanged

        If Val(txtDevPlayers_POT.Text) > 100 Then
            txtDevPlayers_POT.Text = 100
        ElseIf Val(txtDevPlayers_POT.Text) < 0 Then
            txtDevPlayers_POT.Text = 0
        End If

        imgDevPlayers_POT.Width = Int(75 * (Val(txtDevPlayers_POT.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(10)
        End If
    End Sub


    ''' <summary>
    ''' Code 8 trims this box in the potential block.
    ''' </summary>
    Private Sub txtEvalPot_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEvalPot_POT.TextChanged

        If Val(txtEvalPot_POT.Text) > 100 Then
            txtEvalPot_POT.Text = 100
        ElseIf Val(txtEvalPot_POT.Text) < 0 Then
            txtEvalPot_POT.Text = 0
        End If

        imgEvalPot_POT.Width = Int(75 * (Val(txtEvalPot_POT.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(8)
        End If
    End Sub

    ''' <summary>
    ''' Code 9 trims this box in the potential block.
    ''' </summary>
    Private Sub txtRecruit_POT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRecruit_POT.TextChanged

        If Val(txtRecruit_POT.Text) > 100 Then
            txtRecruit_POT.Text = 100
        ElseIf Val(txtRecruit_POT.Text) < 0 Then
            txtRecruit_POT.Text = 0
        End If

        imgRecruit_POT.Width = Int(75 * (Val(txtRecruit_POT.Text) / 100))

        If bMouseDown = True Then
            Call UpdCoachPts(9)
        End If
    End Sub

    ''' <summary>
    ''' Checks the current and potential groups one after the other against their own budgets. If a
    ''' group's total fits, its label shows what is left. If not, the box named by Chng is set to
    ''' the budget minus the other four, so the total equals the budget and the label shows 0. For
    ''' example, with a budget of 200, other boxes totalling 150 and 80 typed into offence, 230 is
    ''' over 200, so offence becomes 50 and 0 remains.
    ''' </summary>
    Private Sub UpdCoachPts(ByVal Chng As Short)

        If Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text) + Val(txtDevPlayers.Text) <= CoachCurPoints Then
            labCurrent0.Text = CoachCurPoints - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text) + Val(txtDevPlayers.Text))
        ElseIf Chng = 1 Then
            txtEvalOff.Text = CoachCurPoints - (Val(txtDevPlayers.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text))
            labCurrent0.Text = 0
        ElseIf Chng = 2 Then
            txtEvalDef.Text = CoachCurPoints - (Val(txtEvalOff.Text) + Val(txtDevPlayers.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text))
            labCurrent0.Text = 0
        ElseIf Chng = 3 Then
            txtEvalPot.Text = CoachCurPoints - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtDevPlayers.Text) + Val(txtRecruit.Text))
            labCurrent0.Text = 0
        ElseIf Chng = 4 Then
            txtRecruit.Text = CoachCurPoints - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtDevPlayers.Text))
            labCurrent0.Text = 0
        Else
            txtDevPlayers.Text = CoachCurPoints - (Val(txtEvalOff.Text) + Val(txtEvalDef.Text) + Val(txtEvalPot.Text) + Val(txtRecruit.Text))
            labCurrent0.Text = 0
        End If

        ' Both blocks run on every call. A current-group code (1 to 5) that finds the potential
        ' group over budget falls to the Else and trims DevPlayers_POT. A potential code (6 to 10)
        ' likewise trims DevPlayers in the block above.
        If Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text) + Val(txtDevPlayers_POT.Text) <= CoachPotPoints Then
            labPotential0.Text = CoachPotPoints - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text) + Val(txtDevPlayers_POT.Text))
        ElseIf Chng = 6 Then
            txtEvalOff_POT.Text = CoachPotPoints - (Val(txtDevPlayers_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text))
            labPotential0.Text = 0
        ElseIf Chng = 7 Then
            txtEvalDef_POT.Text = CoachPotPoints - (Val(txtEvalOff_POT.Text) + Val(txtDevPlayers_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text))
            labPotential0.Text = 0
        ElseIf Chng = 8 Then
            txtEvalPot_POT.Text = CoachPotPoints - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtDevPlayers_POT.Text) + Val(txtRecruit_POT.Text))
            labPotential0.Text = 0
        ElseIf Chng = 9 Then
            txtRecruit_POT.Text = CoachPotPoints - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtDevPlayers_POT.Text))
            labPotential0.Text = 0
        Else
            txtDevPlayers_POT.Text = CoachPotPoints - (Val(txtEvalOff_POT.Text) + Val(txtEvalDef_POT.Text) + Val(txtEvalPot_POT.Text) + Val(txtRecruit_POT.Text))
            labPotential0.Text = 0
        End If


    End Sub

    ''' <summary>
    ''' The style settings use a 1 to 10 range, with the bar 75 px wide at 10. For example, 5 gives
    ''' Int(37.5) = 37 px.
    ''' </summary>
    Private Sub txtRotation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRotation.TextChanged

        ' An empty box or a single space is replaced with 1 at once, so the user cannot leave this
        ' box empty.
        If txtRotation.Text = " " Or txtRotation.Text = "" Then
            txtRotation.Text = 1
        End If

        ' Other non-numeric text gives Val 0, which the lower clamp then turns into 1.
        If Val(txtRotation.Text) > 10 Then
            txtRotation.Text = 10
        ElseIf Val(txtRotation.Text) < 1 Then
            txtRotation.Text = 1
        End If

        imgRotation.Width = Int(75 * (Val(txtRotation.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same 1 to 10 clamp and bar as the rotation box.
    ''' </summary>
    Private Sub txtPlayerPref_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayerPref.TextChanged

        If txtPlayerPref.Text = " " Or txtPlayerPref.Text = "" Then
            txtPlayerPref.Text = 1
        End If

        If Val(txtPlayerPref.Text) > 10 Then
            txtPlayerPref.Text = 10
        ElseIf Val(txtPlayerPref.Text) < 1 Then
            txtPlayerPref.Text = 1
        End If

        imgPlayerPref.Width = Int(75 * (Val(txtPlayerPref.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same 1 to 10 clamp and bar as the rotation box.
    ''' </summary>
    Private Sub txtDefIntensity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefIntensity.TextChanged

        If txtDefIntensity.Text = " " Or txtDefIntensity.Text = "" Then
            txtDefIntensity.Text = 1
        End If

        If Val(txtDefIntensity.Text) > 10 Then
            txtDefIntensity.Text = 10
        ElseIf Val(txtDefIntensity.Text) < 1 Then
            txtDefIntensity.Text = 1
        End If

        imgDefIntensity.Width = Int(75 * (Val(txtDefIntensity.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same 1 to 10 clamp and bar as the rotation box.
    ''' </summary>
    Private Sub txtOffPace_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffPace.TextChanged

        If txtOffPace.Text = " " Or txtOffPace.Text = "" Then
            txtOffPace.Text = 1
        End If

        If Val(txtOffPace.Text) > 10 Then
            txtOffPace.Text = 10
        ElseIf Val(txtOffPace.Text) < 1 Then
            txtOffPace.Text = 1
        End If

        imgOffPace.Width = Int(75 * (Val(txtOffPace.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same 1 to 10 clamp and bar as the rotation box.
    ''' </summary>
    Private Sub txtOffCrash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOffCrash.TextChanged

        If txtOffCrash.Text = " " Or txtOffCrash.Text = "" Then
            txtOffCrash.Text = 1
        End If

        If Val(txtOffCrash.Text) > 10 Then
            txtOffCrash.Text = 10
        ElseIf Val(txtOffCrash.Text) < 1 Then
            txtOffCrash.Text = 1
        End If

        imgOffCrash.Width = Int(75 * (Val(txtOffCrash.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same 1 to 10 clamp and bar as the rotation box.
    ''' </summary>
    Private Sub txtDefCrash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefCrash.TextChanged

        If txtDefCrash.Text = " " Or txtDefCrash.Text = "" Then
            txtDefCrash.Text = 1
        End If

        If Val(txtDefCrash.Text) > 10 Then
            txtDefCrash.Text = 10
        ElseIf Val(txtDefCrash.Text) < 1 Then
            txtDefCrash.Text = 1
        End If

        imgDefCrash.Width = Int(75 * (Val(txtDefCrash.Text) / 10))


    End Sub

    ''' <summary>
    ''' Same 1 to 10 clamp and bar as the rotation box.
    ''' </summary>
    Private Sub txtZoneD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZoneD.TextChanged

        If txtZoneD.Text = " " Or txtZoneD.Text = "" Then
            txtZoneD.Text = 1
        End If

        If Val(txtZoneD.Text) > 10 Then
            txtZoneD.Text = 10
        ElseIf Val(txtZoneD.Text) < 1 Then
            txtZoneD.Text = 1
        End If

        imgZoneD.Width = Int(75 * (Val(txtZoneD.Text) / 10))

    End Sub

    ''' <summary>
    ''' Same 1 to 10 clamp and bar as the rotation box.
    ''' </summary>
    Private Sub txtFullCtD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullCtD.TextChanged

        If txtFullCtD.Text = " " Or txtFullCtD.Text = "" Then
            txtFullCtD.Text = 1
        End If

        If Val(txtFullCtD.Text) > 10 Then
            txtFullCtD.Text = 10
        ElseIf Val(txtFullCtD.Text) < 1 Then
            txtFullCtD.Text = 1
        End If

        imgFullCtD.Width = Int(75 * (Val(txtFullCtD.Text) / 10))

    End Sub

    Private Sub butBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowse.Click

        Dim oBrowseDialog As OpenFileDialog
        oBrowseDialog = New OpenFileDialog()
        Dim leave As Integer

        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' The dialog starts in the graphics\coaches folder under the application directory, but
        ' the user may browse to any folder.
        oBrowseDialog.InitialDirectory = My.Application.Info.DirectoryPath & "\graphics\coaches\"

        oBrowseDialog.Title = "Available Files"
        leave = oBrowseDialog.ShowDialog()

        ' On cancel, the coach's photo and the preview stay as they were.
        If leave = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' Only the bare file name is stored on NewCoach, which InitNewCoach creates. The preview
        ' below loads the full chosen path, so a file from another folder displays here even
        ' though only its name is saved.
        NewCoach.SetCoachPhoto(oBrowseDialog.SafeFileName)
        imgCoach.Image = Image.FromFile(oBrowseDialog.FileName)

    End Sub
End Class
