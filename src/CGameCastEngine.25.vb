' Scrolls a ten-row game cast display on frmGameCast down by one row, then writes the current
' clock time and score into the top row. Each row's time, play and score labels and its panel
' colour take the values of the row above. Row 10's old contents are dropped. The new values are
' read from GameClock (minutes, seconds, half and both scores).
Partial Public Class CGameCastEngine


    ''' <summary>
    ''' Needs no arguments; all of its input comes from GameClock and the labels already on the
    ''' form.
    ''' </summary>
    Private Sub ScrollGameCast()
        With frmGameCast
            ' Copying starts at row 10 and moves upward so each row is read before it is
            ' overwritten; copying top-down would spread row 1's values into every row.
            .labGCTime10.Text = .labGCTime9.Text
            .labGCPlay10.Text = .labGCPlay9.Text
            .labGCScore10.Text = .labGCScore9.Text
            .fraPanel10.BackColor = .fraPanel9.BackColor
            .labGCTime9.Text = .labGCTime8.Text
            .labGCPlay9.Text = .labGCPlay8.Text
            .labGCScore9.Text = .labGCScore8.Text
            .fraPanel9.BackColor = .fraPanel8.BackColor
            .labGCTime8.Text = .labGCTime7.Text
            .labGCPlay8.Text = .labGCPlay7.Text
            .labGCScore8.Text = .labGCScore7.Text
            .fraPanel8.BackColor = .fraPanel7.BackColor
            .labGCTime7.Text = .labGCTime6.Text
            .labGCPlay7.Text = .labGCPlay6.Text
            .labGCScore7.Text = .labGCScore6.Text
            .fraPanel7.BackColor = .fraPanel6.BackColor
            .labGCTime6.Text = .labGCTime5.Text
            .labGCPlay6.Text = .labGCPlay5.Text
            .labGCScore6.Text = .labGCScore5.Text
            .fraPanel6.BackColor = .fraPanel5.BackColor
            .labGCTime5.Text = .labGCTime4.Text
            .labGCPlay5.Text = .labGCPlay4.Text
            .labGCScore5.Text = .labGCScore4.Text
            .fraPanel5.BackColor = .fraPanel4.BackColor
            .labGCTime4.Text = .labGCTime3.Text
            .labGCPlay4.Text = .labGCPlay3.Text
            .labGCScore4.Text = .labGCScore3.Text
            .fraPanel4.BackColor = .fraPanel3.BackColor
            .labGCTime3.Text = .labGCTime2.Text
            .labGCPlay3.Text = .labGCPlay2.Text
            .labGCScore3.Text = .labGCScore2.Text
            .fraPanel3.BackColor = .fraPanel2.BackColor
            .labGCTime2.Text = .labGCTime1.Text
            .labGCPlay2.Text = .labGCPlay1.Text
            .labGCScore2.Text = .labGCScore1.Text
            ' After the shift, row 1 still matches row 2; below, only its time and score are
            ' replaced, and labGCPlay1 and fraPanel1 are not changed by this method.
            .fraPanel2.BackColor = .fraPanel1.BackColor
            ' Set the text for frmGameCast based on the current play
            .labGCTime1.Text = GameClock.Minutes & ":" & Format$(GameClock.Seconds, "00")
            ' Display the period, e.g., first half, second half, overtime
            If GameClock.Half = 1 Then
                ' Seconds are padded to two digits, so 5 minutes 7 seconds shows as "5:07 - 1st
                ' Half".
                .labGCTime0.Text = "Last Play :     " & GameClock.Minutes & ":" & Format$(GameClock.Seconds, "00") & " - 1st Half"
            ElseIf GameClock.Half = 2 Then
                .labGCTime0.Text = "Last Play :     " & GameClock.Minutes & ":" & Format$(GameClock.Seconds, "00") & " - 2nd Half"
            Else
                ' Any Half value other than 1 or 2, including 0, is labelled as overtime.
                .labGCTime0.Text = "Last Play :     " & GameClock.Minutes & ":" & Format$(GameClock.Seconds, "00") & " - Overtime"
            End If
            ' Display the current score
            .labGCScore1.Text = GameClock.ScoreAway & "-" & GameClock.ScoreHome
        End With
    End Sub

End Class
