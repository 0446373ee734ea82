Imports System
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Partial Public Class frmYearAwards
    Inherits LoadOnceForm

    ''' <summary>
    ''' Holds the controls of an award display form and rotates five nominee entries through one
    ''' shared display slot on a timer. The entries are control groups suffixed _0 through _4. Each
    ''' group has a player name, a team name, an info text, five stat labels, a player picture and a
    ''' team logo. The group suffixed _5 has the same ten controls and is the target. On each
    ''' AwardTimer tick the handler raises InfoCount, picks the matching source group, copies its
    ''' text and images into _5, and then wraps the counter after the fifth entry. InfoCount is the
    ''' only state carried from one tick to the next.
    ''' </summary>
    Friend WithEvents labBPG2_4 As System.Windows.Forms.Label
    Friend WithEvents labSPG2_4 As System.Windows.Forms.Label
    Friend WithEvents labRPG2_4 As System.Windows.Forms.Label
    Friend WithEvents labAPG2_4 As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on AwardTimer_Tick binds to it. Assigning a
    ''' different Timer to this field moves that binding to the new instance and detaches it from
    ''' the old one.
    ''' </summary>
    Friend WithEvents AwardTimer As System.Windows.Forms.Timer
    Friend WithEvents labPPG2_4 As System.Windows.Forms.Label
    Friend WithEvents labInfo2_4 As System.Windows.Forms.Label
    Friend WithEvents labTeamName2_4 As System.Windows.Forms.Label
    ''' <summary>
    ''' The unsuffixed player and team controls here are neither read nor written by the tick
    ''' handler, so changing them does not affect the rotating slot.
    ''' </summary>
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labPlayerName As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo2_4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer2_4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents labBPG2_3 As System.Windows.Forms.Label
    Friend WithEvents labPPG As System.Windows.Forms.Label
    Friend WithEvents labInfo As System.Windows.Forms.Label
    Friend WithEvents labSPG2_3 As System.Windows.Forms.Label
    Friend WithEvents labSPG As System.Windows.Forms.Label
    Friend WithEvents labRPG2_3 As System.Windows.Forms.Label
    Friend WithEvents labAPG2_3 As System.Windows.Forms.Label
    Friend WithEvents labBPG As System.Windows.Forms.Label
    Friend WithEvents labInfo2_3 As System.Windows.Forms.Label
    Friend WithEvents labRPG As System.Windows.Forms.Label
    Friend WithEvents labPPG2_3 As System.Windows.Forms.Label
    Friend WithEvents labTeamName2_3 As System.Windows.Forms.Label
    Friend WithEvents labAPG As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo2_3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer2_3 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Like the unsuffixed controls, this panel and the labPct, labLosses, labWins and coach
    ''' controls after it are not used by the tick handler.
    ''' </summary>
    Friend WithEvents fraAward3 As System.Windows.Forms.Panel
    Friend WithEvents labPct As System.Windows.Forms.Label
    Friend WithEvents labLosses As System.Windows.Forms.Label
    Friend WithEvents labWins As System.Windows.Forms.Label
    Friend WithEvents labTeamName3 As System.Windows.Forms.Label
    Friend WithEvents labCoachName As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgCoach As System.Windows.Forms.PictureBox
    Friend WithEvents labBPG2_2 As System.Windows.Forms.Label
    Friend WithEvents labSPG2_2 As System.Windows.Forms.Label
    Friend WithEvents labRPG2_2 As System.Windows.Forms.Label
    Friend WithEvents labAPG2_2 As System.Windows.Forms.Label
    Friend WithEvents labPPG2_2 As System.Windows.Forms.Label
    Friend WithEvents labInfo2_2 As System.Windows.Forms.Label
    Friend WithEvents labTeamName2_2 As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo2_2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer2_2 As System.Windows.Forms.PictureBox
    Friend WithEvents fraAward1 As System.Windows.Forms.Panel
    Friend WithEvents labBPG2_1 As System.Windows.Forms.Label
    Friend WithEvents labSPG2_1 As System.Windows.Forms.Label
    Friend WithEvents labRPG2_1 As System.Windows.Forms.Label
    Friend WithEvents labAPG2_1 As System.Windows.Forms.Label
    Friend WithEvents labPPG2_1 As System.Windows.Forms.Label
    Friend WithEvents labInfo2_1 As System.Windows.Forms.Label
    Friend WithEvents labTeamName2_1 As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo2_1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer2_1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Each suffix from _0 to _4 marks one source entry, and the tick handler reads exactly ten
    ''' controls per entry. A control added to an entry needs a copy line in every branch and a
    ''' matching _5 target, or the rotating display will keep showing that control's value from an
    ''' earlier entry.
    ''' </summary>
    Friend WithEvents labBPG2_0 As System.Windows.Forms.Label
    Friend WithEvents labSPG2_0 As System.Windows.Forms.Label
    Friend WithEvents labRPG2_0 As System.Windows.Forms.Label
    Friend WithEvents labAPG2_0 As System.Windows.Forms.Label
    Friend WithEvents labPPG2_0 As System.Windows.Forms.Label
    Friend WithEvents labInfo2_0 As System.Windows.Forms.Label
    Friend WithEvents labTeamName2_0 As System.Windows.Forms.Label
    Friend WithEvents imgConfLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmbAward As System.Windows.Forms.ComboBox
    Friend WithEvents imgTeamLogo2_0 As System.Windows.Forms.PictureBox
    Friend WithEvents fraAward2 As System.Windows.Forms.Panel
    Friend WithEvents imgPlayer2_0 As System.Windows.Forms.PictureBox
    Friend WithEvents labPlayerName2_4 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName2_3 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName2_2 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName2_1 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName2_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Suffix _5 is the destination group. Every branch of the tick handler overwrites all ten of
    ''' its controls, so nothing from the previous entry lingers after a tick that matches a branch.
    ''' </summary>
    Friend WithEvents labBPG2_5 As System.Windows.Forms.Label
    Friend WithEvents labSPG2_5 As System.Windows.Forms.Label
    Friend WithEvents labInfo2_5 As System.Windows.Forms.Label
    Friend WithEvents labRPG2_5 As System.Windows.Forms.Label
    Friend WithEvents labAPG2_5 As System.Windows.Forms.Label
    Friend WithEvents labPPG2_5 As System.Windows.Forms.Label
    Friend WithEvents labTeamName2_5 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName2_5 As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo2_5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer2_5 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbConferences As System.Windows.Forms.ComboBox
    Friend WithEvents butAdvance As System.Windows.Forms.Button
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents labAwardName As System.Windows.Forms.Label
    Friend WithEvents imgAward As System.Windows.Forms.PictureBox
    Friend WithEvents labConfName As System.Windows.Forms.Label
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Tick counter for the nominee rotation. It starts at 0, each tick raises it to 1 through 5,
    ''' and it is reset to 0 after the fifth, so it is never above 5 between ticks.
    ''' </summary>
    Dim InfoCount As Short

    ''' <summary>
    ''' Copies one nominee entry (slots _0 through _4) into the display slot _5 on each tick. Tick 1
    ''' shows _0, tick 5 shows _4, and tick 6 starts over at _0. Slot _5 is only written here, so it
    ''' stays as designed until the first tick fires.
    ''' </summary>
    Private Sub AwardTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwardTimer.Tick
        ' Short is ample because the reset below keeps the value between 0 and 5 between ticks, so
        ' this addition cannot overflow. The field starts at its default of 0, so the first tick
        ' yields 1.
        InfoCount = InfoCount + 1
        ' The counter is raised before this test, so the branch for n shows slot n-1. Checking
        ' before incrementing would shift the whole cycle by one.
        If InfoCount = 1 Then
            ' Text is copied at tick time, so later changes to a source label show up here only
            ' when that entry comes round again.
            Me.labPlayerName2_5.Text = Me.labPlayerName2_0.Text
            Me.labTeamName2_5.Text = Me.labTeamName2_0.Text
            ' labInfo2_5 without Me. names the same field as Me.labInfo2_5, so dropping the
            ' qualifier here changes nothing.
            labInfo2_5.Text = Me.labInfo2_0.Text
            ' The stat values are copied as display text and are not parsed, so whatever the
            ' source label holds carries over unchanged, including an empty string.
            labPPG2_5.Text = Me.labPPG2_0.Text
            labAPG2_5.Text = Me.labAPG2_0.Text
            labRPG2_5.Text = Me.labRPG2_0.Text
            labSPG2_5.Text = Me.labSPG2_0.Text
            labBPG2_5.Text = Me.labBPG2_0.Text
            ' Both PictureBoxes now hold the same Image object, so disposing or replacing the
            ' image through one affects what the other shows.
            Me.imgPlayer2_5.Image = Me.imgPlayer2_0.Image
            Me.imgTeamLogo2_5.Image = Me.imgTeamLogo2_0.Image
        ElseIf InfoCount = 2 Then
            ' Trace: after tick 1 the counter is 1 and was not reset, so tick 2 raises it to 2 and
            ' this branch copies entry _1.
            Me.labPlayerName2_5.Text = Me.labPlayerName2_1.Text
            Me.labTeamName2_5.Text = Me.labTeamName2_1.Text
            labInfo2_5.Text = Me.labInfo2_1.Text
            labPPG2_5.Text = Me.labPPG2_1.Text
            labAPG2_5.Text = Me.labAPG2_1.Text
            labRPG2_5.Text = Me.labRPG2_1.Text
            labSPG2_5.Text = Me.labSPG2_1.Text
            labBPG2_5.Text = Me.labBPG2_1.Text
            Me.imgPlayer2_5.Image = Me.imgPlayer2_1.Image
            Me.imgTeamLogo2_5.Image = Me.imgTeamLogo2_1.Image
        ElseIf InfoCount = 3 Then
            ' Tick 3 maps to entry _2. In every branch the source suffix is one less than the
            ' counter value tested.
            Me.labPlayerName2_5.Text = Me.labPlayerName2_2.Text
            Me.labTeamName2_5.Text = Me.labTeamName2_2.Text
            labInfo2_5.Text = Me.labInfo2_2.Text
            labPPG2_5.Text = Me.labPPG2_2.Text
            labAPG2_5.Text = Me.labAPG2_2.Text
            labRPG2_5.Text = Me.labRPG2_2.Text
            labSPG2_5.Text = Me.labSPG2_2.Text
            labBPG2_5.Text = Me.labBPG2_2.Text
            Me.imgPlayer2_5.Image = Me.imgPlayer2_2.Image
            Me.imgTeamLogo2_5.Image = Me.imgTeamLogo2_2.Image
        ElseIf InfoCount = 4 Then
            Me.labPlayerName2_5.Text = Me.labPlayerName2_3.Text
            Me.labTeamName2_5.Text = Me.labTeamName2_3.Text
            labInfo2_5.Text = Me.labInfo2_3.Text
            labPPG2_5.Text = Me.labPPG2_3.Text
            labAPG2_5.Text = Me.labAPG2_3.Text
            labRPG2_5.Text = Me.labRPG2_3.Text
            labSPG2_5.Text = Me.labSPG2_3.Text
            labBPG2_5.Text = Me.labBPG2_3.Text
            Me.imgPlayer2_5.Image = Me.imgPlayer2_3.Image
            Me.imgTeamLogo2_5.Image = Me.imgTeamLogo2_3.Image
        ElseIf InfoCount = 5 Then
            ' On tick 5 this branch copies the last entry, _4. The reset test below then runs in
            ' the same call, before the next tick.
            Me.labPlayerName2_5.Text = Me.labPlayerName2_4.Text
            Me.labTeamName2_5.Text = Me.labTeamName2_4.Text
            labInfo2_5.Text = Me.labInfo2_4.Text
            labPPG2_5.Text = Me.labPPG2_4.Text
            labAPG2_5.Text = Me.labAPG2_4.Text
            labRPG2_5.Text = Me.labRPG2_4.Text
            labSPG2_5.Text = Me.labSPG2_4.Text
            labBPG2_5.Text = Me.labBPG2_4.Text
            Me.imgPlayer2_5.Image = Me.imgPlayer2_4.Image
            Me.imgTeamLogo2_5.Image = Me.imgTeamLogo2_4.Image
        End If

        ' Resetting here, after the copy, lets the fifth tick still show slot _4 before the cycle
        ' restarts. Using >= also recovers from any larger value: a tick with InfoCount above 5
        ' matches no branch, leaves the display unchanged, and resets to 0.
        If InfoCount >= 5 Then
            ' This handler zeroes the counter nowhere else. If the timer is stopped and restarted,
            ' the rotation resumes with the entry after the last one shown rather than starting
            ' again from _0.
            InfoCount = 0
        End If


    End Sub
End Class
