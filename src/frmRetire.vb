''' <summary>
''' Lets the coach currently loaded in the league retire and hand control to one of his proteges.
''' ShowRetire fills the combo box with proteges, a selection stores the chosen ID in lCoachID2, and
''' Continue acts only once that ID is above zero. Continue updates the in-memory team and coach
''' records first. It then makes a .coa save for the protege if the league save folder lacks one,
''' adds a news email to it, and finally points League.CoachLoaded at the protege. ShowRetire must
''' run before the form is used, since it resets lCoachID2 and rebuilds Protege2.
''' </summary>
Public Class frmRetire
#Region "Declarations"
    ''' <summary>
    ''' ID of the protege picked in cmbCoaches, reset to 0 by ShowRetire; 0 means nothing is chosen
    ''' and makes Continue do nothing but beep.
    ''' </summary>
    Dim lCoachID2 As Short
    ''' <summary>
    ''' ValueDescriptionPair items bound to cmbCoaches, where Value is the coach ID and Description
    ''' is "First Last".
    ''' </summary>
    Dim Protege2 As New ArrayList
#End Region

#Region "Subs"

    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butContinue.Click
        'replace the coach with the selected protege
        Dim lTeamID As Short
        Dim lIndex2 As Short
        Dim cAffCoach As clsCoach
        Dim dbNew As DAO.Database
        Dim dbOld As DAO.Database
        Dim rsTemp As DAO.Recordset
        Dim lFile As String
        Dim lNewFile As String

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        If lCoachID2 > 0 Then
            lTeamID = CoachList.Item(League.CoachLoaded).TeamID
            'Update the team record
            If lTeamID > 0 Then
                ' The protege takes the team's coach slot 1. Slots 2 to 4 are then checked so that
                ' he is cleared from any lower slot he held and doesn't appear twice on the staff.
                TeamList.Item(lTeamID).SetCoachID(lCoachID2, 1)
                For lIndex2 = 2 To 4
                    If TeamList.Item(lTeamID).GetCoachID(lIndex2) = lCoachID2 Then
                        TeamList.Item(lTeamID).SetCoachID(0, lIndex2)
                    End If
                Next
                'Update the coach record
                cAffCoach = CoachList.Item(lCoachID2)
                cAffCoach.Level = 1
                cAffCoach.IsHuman = True
                cAffCoach.Mentor = CoachList.Item(League.CoachLoaded).UniqueCID
                cAffCoach.TeamID = lTeamID
                cAffCoach.ContractYears = CoachList.Item(League.CoachLoaded).ContractYears
                ' Int truncates the halved salary, so a retiring coach on 75001 a year gives the
                ' protege 37500.
                cAffCoach.ContractPerYear = Int(CoachList.Item(League.CoachLoaded).ContractPerYear / 2)
                cAffCoach = Nothing
                'update old coach record
                CoachList.Item(League.CoachLoaded).TeamID = 0
            Else
                'Update the coach record
                cAffCoach = CoachList.Item(lCoachID2)
                cAffCoach.Level = 1
                cAffCoach.Mentor = CoachList.Item(League.CoachLoaded).UniqueCID
                cAffCoach.IsHuman = True
                ' lTeamID is 0 in this branch, so the protege is left without a team and, like the
                ' retiree, without a contract.
                cAffCoach.TeamID = lTeamID
                cAffCoach.ContractYears = 0
                cAffCoach.ContractPerYear = 0
                cAffCoach = Nothing
                'update old coach record
                CoachList.Item(League.CoachLoaded).TeamID = 0
            End If
            'Update the coach file

            If fileExists(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\" & CoachList.Item(lCoachID2).GetFirstName() & " " & CoachList.Item(lCoachID2).GetLastName() & ".coa") = False Then
                ' user.dat is copied as the empty shell of the new coach file, and then the
                ' per-coach tables are filled into it from default.dat with SELECT INTO queries.
                lFile = My.Application.Info.DirectoryPath & "\user.dat"
                FileCopy(lFile, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\" & CoachList.Item(lCoachID2).GetFirstName() & " " & CoachList.Item(lCoachID2).GetLastName() & ".coa")
                lNewFile = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\" & CoachList.Item(lCoachID2).GetFirstName() & " " & CoachList.Item(lCoachID2).GetLastName() & ".coa"
                dbNew = DAODBEngine_definst.OpenDatabase(lNewFile, True, False, ";pwd=YOUR_DB_PASSWORD")
                dbOld = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\default.dat")
                dbOld.Execute("SELECT [CoachNotes].*INTO[CoachNotes]IN """ & lNewFile & """ FROM [CoachNotes]")
                dbOld.Execute("SELECT [Emails].*INTO[Emails]IN """ & lNewFile & """ FROM [Emails]")
                dbOld.Execute("SELECT [RecruitNotes].*INTO[RecruitNotes]IN """ & lNewFile & """ FROM [RecruitNotes]")
                dbOld.Execute("SELECT [RecruitSkills].*INTO[RecruitSkills]IN """ & lNewFile & """ FROM [RecruitSkills]")
                dbOld.Execute("SELECT [Scouted].*INTO[Scouted]IN """ & lNewFile & """ FROM [Scouted]")
                dbOld.Execute("SELECT [ScoutReport].*INTO[ScoutReport]IN """ & lNewFile & """ FROM [ScoutReport]")
                ' The SeasonPrev table of default.dat is written to the new file under the name
                ' ConfPrev.
                dbOld.Execute("SELECT [SeasonPrev].*INTO[ConfPrev]IN """ & lNewFile & """ FROM [SeasonPrev]")
                dbOld.Close()
                dbNew.Close()
                ' The finished file is also copied to the top saves folder, because the email step
                ' below opens that copy rather than the one in the league folder.
                FileCopy(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName() & "\" & CoachList.Item(lCoachID2).GetFirstName() & " " & CoachList.Item(lCoachID2).GetLastName() & ".coa", My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(lCoachID2).GetFirstName() & " " & CoachList.Item(lCoachID2).GetLastName() & ".coa")
            End If
            'send a news message to the coach
            lNewFile = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(lCoachID2).GetFirstName() & " " & CoachList.Item(lCoachID2).GetLastName() & ".coa"
            ' This runs whether or not the file was just made, so every successful Continue adds
            ' one more email row to the protege's file.
            dbNew = DAODBEngine_definst.OpenDatabase(lNewFile, True, False, ";pwd=YOUR_DB_PASSWORD")
            rsTemp = dbNew.OpenRecordset("Emails")
            rsTemp.AddNew()
            rsTemp.Fields("From").Value = "Athletic Director"
            rsTemp.Fields("Subject").Value = "Head Coaching Jobs Available!"
            rsTemp.Fields("Message").Value = "Coach - this is your opportunity to move to another school if you wish. By clicking the 'Show Jobs' button you will be taken to a screen that will let you apply for any coaching vacancy you wish. If you do not wish to apply for a job simply go to the screen and click the 'Advance' button to progress in the offseason."
            ' The Day value is written as a fixed number and does not come from any league date.
            rsTemp.Fields("Day").Value = 344
            rsTemp.Fields("CoachID").Value = CoachList.Item(lCoachID2).CoachID
            rsTemp.Fields("ActionNeeded").Value = 0
            rsTemp.Fields("ActionTaken").Value = 0
            rsTemp.Fields("Read").Value = 0
            rsTemp.Fields("Player").Value = 0
            rsTemp.Fields("TeamID").Value = CoachList.Item(lCoachID2).TeamID
            rsTemp.Fields("Type").Value = "headcoachhire"
            rsTemp.Update(1, False)
            rsTemp.Close()
            dbNew.Close()
            'Tell the league that some other coach will be loaded rather than the retired one
            League.CoachLoaded = CoachList.Item(lCoachID2).CoachID
            Me.Close()
        End If
    End Sub

    Public Sub ShowRetire()
        Dim index As Integer
        Dim lCount As Integer

        lCount = 0
        lCoachID2 = 0
        ' The old binding is cleared before Items.Clear so that the combo can be rebuilt from a
        ' fresh Protege2 list.
        Me.cmbCoaches.DataSource = Nothing
        Me.cmbCoaches.Items.Clear()
        Protege2.Clear()
        ' Protege slots 1 to 100 are scanned. Empty slots (0) are skipped, as are coaches whose
        ' IsProtege flag is no longer set, so lCount ends up as the number of listed proteges.
        For index = 1 To 100
            If CoachList.Item(League.CoachLoaded).GetProteges(index) > 0 Then
                If CoachList.Item(CoachList.Item(League.CoachLoaded).GetProteges(index)).IsProtege = True Then
                    lCount = lCount + 1
                    Call Protege2.Add(New ValueDescriptionPair(CoachList.Item(League.CoachLoaded).GetProteges(index), CoachList.Item(CoachList.Item(League.CoachLoaded).GetProteges(index)).GetFirstName() & " " & CoachList.Item(CoachList.Item(League.CoachLoaded).GetProteges(index)).GetLastName()))
                End If
            End If
        Next
        With cmbCoaches
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = Protege2
        End With
    End Sub
#End Region

#Region "Functions"

    Private Sub cmbCoaches_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCoaches.SelectedIndexChanged
        ' SelectedValue is the Value member of the bound pair, which is the protege's coach ID
        ' that Continue later reads.
        lCoachID2 = cmbCoaches.SelectedValue
    End Sub

    Private Sub frmRetire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
#End Region

End Class
