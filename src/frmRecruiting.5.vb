Partial Public Class frmRecruiting
    Inherits LoadOnceForm

    ''' <summary>
    ''' Rebuilds the recruit list after a filter changes. iFilter names the filter box that
    ''' changed: 1 call list, 2 contacted, 3 hide committed, 4 hide signed, 5 interest, 6 watch
    ''' list; 0 is a position box or a star limit. Nothing is drawn while the star boxes are being
    ''' refilled (FirstDraw False).
    ''' </summary>
    Private Sub CheckSorting(ByVal iFilter As Short)
        If FirstDraw = False Then Exit Sub

        ' The call and watch lists are the team's own lists, so with no report, region or state
        ' chosen yet they are looked up among all recruits (region 6 takes every recruit).
        If (iFilter = 1 Or iFilter = 6) And DisplayRegion = 0 And SelectedState = 0 And Trim(DisplayCode) = "" Then
            SelectedState = 6
            labDisplay.Text = "National Region"
        End If

        ' With no source chosen there is nothing to list yet.
        If DisplayRegion = 0 And SelectedState = 0 And Trim(DisplayCode) = "" Then Exit Sub

        ShowRecruits(True)
    End Sub

End Class
