' Configures the recruiting card's six button and label pairs whenever a different subject is
' chosen in cmbSubject. The choice depends on the subject index, the league's AllowIllegalRec
' setting, sTempAnswer, and, for the bribe subject, the recruit's recorded bribes and the team's
' CurrentBudget. LblLabels and cmdButtons are matched by index, so slot n of each array forms one
' option.
Option Strict Off
Option Explicit On

Partial Public Class frmRecruitCard
	Inherits LoadOnceForm
	
	
	''' <summary>
	''' Both arrays must hold at least six elements, indices 0 to 5, before a subject is selected,
	''' or the indexing below fails.
	''' </summary>
	Private LblLabels() As Label
	Private cmdButtons() As Button
	
	Private Sub cmbSubject_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbSubject.SelectedIndexChanged
		
		'when class level changes, need to change buttons and labels. Uses two
		'arrays: cmdButtons and LblLabels
		
		Dim cntr As Short
		
        ' Subject 3, or subject 2 when illegal recruiting is not allowed, reduces the card to the
        ' single End Call pair whatever sTempAnswer holds.
        If cmbSubject.SelectedIndex = 3 Or (League.AllowIllegalRec = False And cmbSubject.SelectedIndex = 2) Then
            LblLabels(0).Text = "End Call"
            cmdButtons(0).Visible = True
            LblLabels(0).Visible = True

            For cntr = 1 To 5
                cmdButtons(cntr).Visible = False
                LblLabels(cntr).Visible = False
                LblLabels(cntr).Text = ""
            Next
        ElseIf sTempAnswer = "recruit_ok" Then
            If cmbSubject.SelectedIndex = 0 Then 'end recruiting - Parent_Info, Interst level
                LblLabels(0).Text = "Parent Info"
                LblLabels(1).Text = "Interest Level"
                For cntr = 0 To 1
                    cmdButtons(cntr).Visible = True
                    LblLabels(cntr).Visible = True
                Next
                ' Unused slots are hidden and their text is cleared, so switching subjects later
                ' does not show old captions.
                For cntr = 2 To 5
                    cmdButtons(cntr).Visible = False
                    LblLabels(cntr).Visible = False
                    LblLabels(cntr).Text = ""
                Next
            ElseIf cmbSubject.SelectedIndex = 1 Then 'school pitchings
                LblLabels(0).Text = "Academics"
                LblLabels(1).Text = "Prestige"
                LblLabels(2).Text = "Discipline"
                LblLabels(3).Text = "Playing Time"
                LblLabels(4).Text = "Location"
                LblLabels(5).Text = "Conf. Prestige"
                For cntr = 0 To 5
                    cmdButtons(cntr).Visible = True
                    LblLabels(cntr).Visible = True
                Next
            ElseIf cmbSubject.SelectedIndex = 2 Then
                'Clothing/gear
                LblLabels(0).Text = "Clothing/Gear ($1k)"
                'Stereo/TV
                LblLabels(1).Text = "Entertainment System ($2k)"
                'Celebrity session
                LblLabels(2).Text = "Hang w/ School Celeb ($5k)"
                'Cash
                LblLabels(3).Text = "Cash ($10k)"
                'Campus apartment
                LblLabels(4).Text = "Campus Apartment ($20k)"
                'Car
                LblLabels(5).Text = "Car ($35k)"
                For cntr = 0 To 5
                    cmdButtons(cntr).Visible = True
                    LblLabels(cntr).Visible = True
                Next
                'if already used a bribe turn off cmdbutton
                If RecruitList.Item(PlayerLoaded).GetBribes(League.TeamLoaded) > 0 Then
                    ' GetBribes is treated as a 1-based slot number: every button is hidden and
                    ' only the matching label stays visible, so a value of 4 leaves only "Cash
                    ' ($10k)" showing.
                    For cntr = 0 To 5
                        cmdButtons(cntr).Visible = False
                        If RecruitList.Item(PlayerLoaded).GetBribes(League.TeamLoaded) <> cntr + 1 Then
                            LblLabels(cntr).Visible = False
                        End If
                    Next
                Else
                    ' Each button is hidden when the budget is below that option's cost; a budget
                    ' of 15000 hides buttons 5 and 4 and leaves 0 to 3.
                    If TeamList.Item(League.TeamLoaded).CurrentBudget < 35000 Then
                        cmdButtons(5).Visible = False
                    End If
                    If TeamList.Item(League.TeamLoaded).CurrentBudget < 20000 Then
                        cmdButtons(4).Visible = False
                    End If
                    If TeamList.Item(League.TeamLoaded).CurrentBudget < 10000 Then
                        cmdButtons(3).Visible = False
                    End If
                    If TeamList.Item(League.TeamLoaded).CurrentBudget < 5000 Then
                        cmdButtons(2).Visible = False
                    End If
                    If TeamList.Item(League.TeamLoaded).CurrentBudget < 2000 Then
                        cmdButtons(1).Visible = False
                    End If
                    If TeamList.Item(League.TeamLoaded).CurrentBudget < 1000 Then
                        cmdButtons(0).Visible = False
                    End If
                End If
            End If
        End If
	End Sub
End Class
