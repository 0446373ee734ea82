' Handles the top bar's game-control buttons by passing each action to PlayGame when PlayType is
' "2D" or to PlayGameCast when it is "GC", and doing nothing for any other value. Timeout buttons
' set three fields on the selected game object: TimeOutFlag, TimeOutTeam (0 or 1) and
' TimeOutLength (30 or 60). Nothing here starts the timeout itself. Work-ref and yell-ref buttons
' call the game object's method with the team index. The widgets button flips the shared
' g_iWidgets value and hides the widget forms when they are switched off.
Imports ESELLERATECONTROL365Lib
Imports EVBEMEX.Form1
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports EVBEMEX.modAudio

Partial Public Class frmTopBar
    Inherits LoadOnceForm

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on butWidgets_Click can bind to its Click
    ''' event.
    ''' </summary>
    Friend WithEvents butWidgets As System.Windows.Forms.Button

    ''' <summary>
    ''' Short timeout for team 0: the flag, the team and a length of 30 are always written together
    ''' on the same object.
    ''' </summary>
    Private Sub butTimeoutTeam0Short_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but30Timeout0.Click
        modAudio.PlayNonLoopSound(True, "\audio" & "\interface" & "\beep.wav")
        If PlayType = "2D" Then
            PlayGame.TimeOutFlag = True   ' raise timeout flag
            PlayGame.TimeOutTeam = 0
            PlayGame.TimeOutLength = 30
        ElseIf PlayType = "GC" Then
            PlayGameCast.TimeOutFlag = True   ' raise timeout flag
            PlayGameCast.TimeOutTeam = 0
            PlayGameCast.TimeOutLength = 30
        Else
            'No Action
        End If
    End Sub

    Private Sub butTimeoutTeam1Short_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but30Timeout1.Click
        modAudio.PlayNonLoopSound(True, "\audio" & "\interface" & "\beep.wav")
        If PlayType = "2D" Then
            PlayGame.TimeOutFlag = True   ' raise timeout flag
            PlayGame.TimeOutTeam = 1
            PlayGame.TimeOutLength = 30
        ElseIf PlayType = "GC" Then
            PlayGameCast.TimeOutFlag = True   ' raise timeout flag
            PlayGameCast.TimeOutTeam = 1
            PlayGameCast.TimeOutLength = 30
        Else
            'No Action
        End If
    End Sub

    ''' <summary>
    ''' Full timeout: the same as the short handlers except that TimeOutLength is 60 instead of 30.
    ''' </summary>
    Private Sub butTimeoutTeam0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butFullTimeout0.Click
        modAudio.PlayNonLoopSound(True, "\audio" & "\interface" & "\beep.wav")
        If PlayType = "2D" Then
            PlayGame.TimeOutFlag = True   ' raise timeout flag
            PlayGame.TimeOutTeam = 0
            PlayGame.TimeOutLength = 60
        ElseIf PlayType = "GC" Then
            PlayGameCast.TimeOutFlag = True   ' raise timeout flag
            PlayGameCast.TimeOutTeam = 0
            PlayGameCast.TimeOutLength = 60
        Else
            'No Action
        End If
    End Sub

    Private Sub butTimeoutTeam1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butFullTimeout1.Click
        modAudio.PlayNonLoopSound(True, "\audio" & "\interface" & "\beep.wav")
        If PlayType = "2D" Then
            PlayGame.TimeOutFlag = True   ' raise timeout flag
            PlayGame.TimeOutTeam = 1
            PlayGame.TimeOutLength = 60
        ElseIf PlayType = "GC" Then
            PlayGameCast.TimeOutFlag = True   ' raise timeout flag
            PlayGameCast.TimeOutTeam = 1
            PlayGameCast.TimeOutLength = 60
        Else
            'No Action
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one plays no beep before passing team 0 to WorkRef.
    ''' </summary>
    Private Sub butTimeoutTeam0ForceWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butWorkRef0.Click
        If PlayType = "2D" Then
            Call PlayGame.WorkRef(0)
        ElseIf PlayType = "GC" Then
            Call PlayGameCast.WorkRef(0)
        Else
            'No Action
        End If
    End Sub

    Private Sub butTimeoutTeam1ForceWork_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butWorkRef1.Click
        If PlayType = "2D" Then
            Call PlayGame.WorkRef(1)
        ElseIf PlayType = "GC" Then
            Call PlayGameCast.WorkRef(1)
        Else
            'No Action
        End If
    End Sub

    ''' <summary>
    ''' Plays the beep first, then hands the team index to YellRef on whichever game object PlayType
    ''' selects.
    ''' </summary>
    Private Sub butTimeoutTeam0YellRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butYellRef0.Click
        modAudio.PlayNonLoopSound(True, "\audio" & "\interface" & "\beep.wav")
        If PlayType = "2D" Then
            Call PlayGame.YellRef(0)
        ElseIf PlayType = "GC" Then
            Call PlayGameCast.YellRef(0)
        Else
            'No Action
        End If
    End Sub

    Private Sub butTimeoutTeam1YellRef_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butYellRef1.Click
        modAudio.PlayNonLoopSound(True, "\audio" & "\interface" & "\beep.wav")
        If PlayType = "2D" Then
            Call PlayGame.YellRef(1)
        ElseIf PlayType = "GC" Then
            Call PlayGameCast.YellRef(1)
        Else
            'No Action
        End If
    End Sub

    Private Sub butWidgets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butWidgets.Click
        modAudio.PlayNonLoopSound(True, "\audio" & "\interface" & "\beep.wav")

        ' The button caption is the only record of the current state. A caption of "Widgets On"
        ' means widgets are showing, so this click turns them off and sets g_iWidgets to 0.
        If butWidgets.Text = "Widgets On" Then
            g_iWidgets = 0
            butWidgets.Text = "Widgets Off"
        Else
            g_iWidgets = 1
            butWidgets.Text = "Widgets On"
        End If

        ' Walks the open forms from last to first. The index f - 1 maps the one-based counter to
        ' the zero-based collection, so with 5 open forms f runs from 5 to 1 and indexes 4 to 0.
        For f As Short = CShort(My.Application.OpenForms.Count) To 1 Step -1

            ' Only the off state changes anything. Switching widgets on sets g_iWidgets to 1 but
            ' does not show any hidden form again.
            If g_iWidgets = 0 Then

                ' Forms are matched by their Name against the four widget names. Any other open
                ' form keeps its visibility.
                If My.Application.OpenForms(f - 1).Name = "frmWidget" Or My.Application.OpenForms(f - 1).Name = "frmWidget2" Or My.Application.OpenForms(f - 1).Name = "frmWidget3" Or My.Application.OpenForms(f - 1).Name = "frmWidgetBottom" Then
                    My.Application.OpenForms(f - 1).Visible = False
                End If
            Else
                ' Nothing to do here
            End If
        Next
    End Sub

End Class
