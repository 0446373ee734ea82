''' <summary>
''' Shows one recruit's scouting sheet and lets the user pick a scouting focus. LoadScouting fills
''' the instruction list, reads the loaded coach's notes on the recruit from the coach's save
''' database, and decides whether the team may see the recruit's grades. It then fills the labels
''' and photo and only then makes the form visible, since Load hides it. Submitting stores the
''' chosen focus in the shared ScoutAreaChosen, resets QuizHold and closes the form.
''' </summary>
Public Class frmScoutRecruit

    Private Sub frmScoutRecruit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sActiveForm = ""
        Me.MdiParent = frmBackground
        ' The form stays hidden until LoadScouting has filled every field and sets Visible = True.
        Me.Visible = False
    End Sub

    Public Sub LoadScouting(ByVal iTeam As Short, ByVal iRecruit As Short)
        Dim bNules As Boolean
        Dim dbWork As DAO.Database
        Dim rsWork As DAO.Recordset
        Dim sPath As String
        Dim iCount As Integer
        Dim iRegion As Short
        Dim bKnows As Boolean

        cmbInstruction.Items.Clear()
        cmbInstruction.Items.Add("Three Point Preference")
        cmbInstruction.Items.Add("Jump Shot Preference")
        cmbInstruction.Items.Add("Post Play Preference")
        cmbInstruction.Items.Add("Drive Preference")
        cmbInstruction.Items.Add("Primary Offensive Focus")
        cmbInstruction.Items.Add("Man to Man Offense Familiarity")
        cmbInstruction.Items.Add("Zone Offense Familiarity")
        cmbInstruction.Items.Add("Half Court Defense Familiarity")
        cmbInstruction.Items.Add("Full Court Defense Familiarity")
        ' Item order matters because butSubmit_Click stores SelectedIndex + 1, so "Three Point
        ' Preference" maps to 1 and "Full Court Defense Familiarity" to 9.
        cmbInstruction.SelectedIndex = 0

        bNules = False

        'check for notes
        sPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName() & " " & CoachList.Item(League.CoachLoaded).GetLastName() & ".coa"
        ' Notes are kept in a per-coach save file under the saves folder, named from the loaded
        ' coach's first and last name with a .coa extension.
        dbWork = DAODBEngine_definst.OpenDatabase(sPath, True, True, ";pwd=YOUR_DB_PASSWORD")
        rsWork = dbWork.OpenRecordset("SELECT RecruitID FROM RecruitNotes")
        ' This full scan only sets a flag that chooses between listing the notes and showing the
        ' placeholder message.
        Do While Not rsWork.EOF
            If rsWork.Fields("RecruitID").Value = iRecruit Then
                bNules = True
            End If
            rsWork.MoveNext()
        Loop
        rsWork.Close()

        'display notes if there are any
        txtNotes.Text = ""
        If bNules = True Then
            ' Notes are listed newest first, one per line, each followed by its ConvertDate result
            ' in parentheses.
            rsWork = dbWork.OpenRecordset("SELECT * FROM RecruitNotes WHERE RecruitID = " & iRecruit & " ORDER BY Date DESC")
            Do While Not rsWork.EOF
                txtNotes.Text = txtNotes.Text & rsWork.Fields("Note").Value & " (" & ConvertDate(rsWork.Fields("Date").Value) & ")" & vbNewLine
                rsWork.MoveNext()
            Loop
            rsWork.Close()
        Else
            txtNotes.Text = "You do not have any notes on this player"
        End If
        dbWork.Close()

        iRegion = GetRegionByGroup(RecruitList.Item(iRecruit).GetHomeState)

        ' The grades are revealed by any of three routes: points already spent, the team's report
        ' for the region at index iRegion or iRegion + 6, or the recruit appearing in slots 1 to
        ' 150 of report 6 while the team holds report 6 or 12.
        If RecruitList.Item(iRecruit).GetPointsSpent(iTeam) > 0 Then
            'they know if points have been spent on this recruit
            bKnows = True
        Else
            'see if their scouting coverage for this recruiting region is high enough
            If TeamList.Item(iTeam).GetRecReport(iRegion) = True Or TeamList.Item(iTeam).GetRecReport(iRegion + 6) = True Then
                bKnows = True
            End If
            'See if they know anyone from that team has scouted this kid or a kid in his class
            For iCount = 1 To 150
                If RecruitReportList.Item(6).GetPlayer(CShort(iCount)) = iRecruit And (TeamList.Item(iTeam).GetRecReport(6) = True Or TeamList.Item(iTeam).GetRecReport(12) = True) Then
                    bKnows = True
                End If
            Next
        End If

        With RecruitList.Item(iRecruit)
            labPlayerName.Text = .GetFirstName & " " & .GetLastName
            labPosNum.Text = ConvertPosition(.Position)
            labPosNum.Left = labPlayerName.Left + labPlayerName.Width + 2

            labHeight.Text = .GetDisplayHeight
            labWeight.Text = .Weight
            labAge.Text = .Age

            ' Only Year 0 and Year 2 set this label, so any other Year leaves labExp with the text
            ' it already held.
            If .Year = 0 Then
                labExp.Text = "HS SR"
            ElseIf .Year = 2 Then
                labExp.Text = "JC SO"
            End If

            labHometown.Text = .GetHomeTown & ", " & .GetHomeState
            labHighSchool.Text = .GetHighSchool

            If bKnows = True Then
                labGPA.Text = Format(.GPA, "0.0")
                ' The SAT score is appended only for Year 0 recruits once GameDate passes 273. For
                ' example, GameDate 274 gives "3.2 (SAT : 1100)".
                If League.GameDate > 273 And .Year = 0 Then
                    labGPA.Text = labGPA.Text & " (SAT : " & .SAT & ")"
                End If
            Else
                labGPA.Text = "-"
            End If

            ' The old image is disposed only after the new one is assigned, so the PictureBox
            ' never holds a disposed image.
            Dim imgOld As Image = imgPlayer.Image
            If fileExists(League.GetPhotoPath() & .GetPhoto) = True Then
                imgPlayer.Image = Image.FromFile(League.GetPhotoPath() & .GetPhoto)
            Else
                imgPlayer.Image = Nothing
            End If
            If imgOld IsNot Nothing Then imgOld.Dispose()

            labPPG.Text = Format(.PPG, "0.0")
            labAPG.Text = Format(.APG, "0.0")
            labRPG.Text = Format(.RPG, "0.0")
            labBPG.Text = Format(.BPG, "0.0")
            labSPG.Text = Format(.SPG, "0.0")
        End With

        Visible = True
    End Sub

    Private Sub butSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSubmit.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' ScoutAreaChosen is 1-based, so picking "Drive Preference" (index 3) stores 4.
        ScoutAreaChosen = cmbInstruction.SelectedIndex + 1
        QuizHold = 0
        Close()
    End Sub

End Class
