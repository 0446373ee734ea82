''' <summary>
''' Shows an options panel inside the background MDI form that mirrors six League flags as
''' checkboxes. On load, each flag is copied into its checkbox. Each click handler writes that
''' checkbox straight back to its flag, so changes apply at once. The close button only beeps and
''' closes; there is no separate save or cancel step.
''' </summary>
Public Class frmOptions

    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Close()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        sActiveForm = ""
        ShowOptions()
    End Sub

    'This loads the form and updates the checkboxes
    Private Sub ShowOptions()

        'Set parent window
        MdiParent = frmBackground
        ' Fill docking makes the panel cover the whole MDI parent's client area.
        Dock = DockStyle.Fill

        ' Each If/Else sets its checkbox to exactly the flag's value. Setting Checked in code does
        ' not raise Click, so loading never writes back to League.
        With League
            If .AutoSave = True Then
                chkAutoSave.Checked = True
            Else
                chkAutoSave.Checked = False
            End If

            If .StopOnInjury = True Then
                chkStopOnInjury.Checked = True
            Else
                chkStopOnInjury.Checked = False
            End If

            If .StopOnEmail = True Then
                chkStopOnAction.Checked = True
            Else
                chkStopOnAction.Checked = False
            End If

            If .AutoDepth = True Then
                chkCPUDepth.Checked = True
            Else
                chkCPUDepth.Checked = False
            End If

            If .AutoManage = True Then
                chkCPUManage.Checked = True
            Else
                chkCPUManage.Checked = False
            End If

            If .AutoOffseason = True Then
                chkCPUOffseason.Checked = True
            Else
                chkCPUOffseason.Checked = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' With automatic checking, Click fires after Checked has toggled, so the new state is what
    ''' gets stored.
    ''' </summary>
    Private Sub chkAutoSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoSave.Click
        League.AutoSave = chkAutoSave.Checked
    End Sub

    Private Sub chkCPUDepth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCPUDepth.Click
        League.AutoDepth = chkCPUDepth.Checked
    End Sub

    Private Sub chkCPUManage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCPUManage.Click
        League.AutoManage = chkCPUManage.Checked
    End Sub

    Private Sub chkCPUOffseason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCPUOffseason.Click
        League.AutoOffseason = chkCPUOffseason.Checked
    End Sub

    Private Sub chkStopOnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStopOnAction.Click
        ' This checkbox is bound to StopOnEmail, despite its Action name.
        League.StopOnEmail = chkStopOnAction.Checked
    End Sub

    Private Sub chkStopOnInjury_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStopOnInjury.Click
        League.StopOnInjury = chkStopOnInjury.Checked
    End Sub

End Class
