Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Public Class frmCreate4
	Inherits LoadOnceForm
	
	''' <summary>
	''' Stays False while Load runs, so Resize events raised by setting MdiParent and Dock are
	''' ignored until the explicit FillSize call.
	''' </summary>
	Dim FirstRun As Boolean
	Dim labGoal() As System.Windows.Forms.Label
	
	Private Sub frmCreate4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		FirstRun = False
		
        MdiParent = frmBackground
		Me.Dock = System.Windows.Forms.DockStyle.Fill
		
		Call FillSize()
		
		' Gathers the labels whose names start with labGoal.
		labGoal = ControlArrayUtils.getControlArray(Me, "labGoal", "")
		
		Call loadCoaches()
		
		FirstRun = True
		
	End Sub
	
	Private Sub frmCreate4_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
		
		If FirstRun = True Then
			Call FillSize()
		End If
		
	End Sub
	
	Private Sub FillSize()
		
Dim WholeAdd As Short
Dim OVSpace As Short
Dim OrgTop As Short
Dim CI As System.Windows.Forms.Control


' The shift is the change in the base's top. For example, height 791 puts the base at Int((791 -
' 591) / 2) = 100, and an old top of 40 moves every other control down 60.
OrgTop = imgBase.Top

'Find out how much space there is above and below the base
imgBase.Top = CInt(Int((Me.Height - 591) / 2))

'Figure out width
imgBase.Width = Me.Width - 209

'First set the info box to be the same position as the base box
imgInfo.Top = imgBase.Top

OVSpace = imgBase.Top

'Now find the whole addition factor.
WholeAdd = OVSpace - OrgTop

For	Each CI In Me.Controls
	
	' These two are placed directly above, so shifting them again would move them twice.
	If CI.Name = "imgBase" Or CI.Name = "imgInfo" Then
		
	Else
		'Add what is supposed to be added to the whole
		
		CI.Top = CI.Top + WholeAdd
		
	End If
	
Next CI

	End Sub

    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click



        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' The shared setup lists are cleared before the earlier setup screens close.
        TeamList = Nothing

        CoachList = Nothing

        ConferenceList = Nothing

        frmCreate.Close()
        frmCreate2.Close()
        frmCreate3.Close()

        Me.Close()

    End Sub
End Class
