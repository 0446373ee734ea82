' Shows each team's recruiting class, one team at a time. ShowPage gathers the logo, photo and
' label controls into arrays, attaches double-click handlers and calls DisplayTeams. DisplayTeams
' reads RecClass ordered by TeamRank to build the ordered team list in CurrentTeam and fill the
' logo strip. DisplayRecruitClass then draws the team at position CTCounter and stores its player
' IDs in Team for the player card. The Prev/Next buttons and logo double-clicks only change
' CTCounter and redraw, so CurrentTeam must be filled before they run.
Option Explicit On
Public Class frmRecruitClass

    Dim CurrentTeam(25) As Short            'Array to hold the team numbers linked to current recruit classes. Used to queue up the teams when navigating through each team.
    ''' <summary>
    ''' 1-based position in CurrentTeam of the team on screen; ShowPage starts it at 1.
    ''' </summary>
    Dim CTCounter As Short
    ''' <summary>
    ''' Player IDs of the shown recruits, where slots 1 to 5 match name labels 0 to 4 and 0 marks an
    ''' empty slot.
    ''' </summary>
    Dim Team(5) As Short
    ''' <summary>
    ''' Filled by ShowPage and indexed by both display routines, so ShowPage must run before any
    ''' drawing.
    ''' </summary>
    Dim teamboxes() As PictureBox
    Dim faceboxes() As PictureBox
    Dim namelabels() As Label
    Dim biolabels() As Label
    Dim hometownlabels() As Label
    Dim highschoollabels() As Label

    Public Sub ShowPage()
        ' Controls are collected by name prefix; teamboxes(0) pairs with CurrentTeam(1).
        teamboxes = ControlArrayUtils.getControlArray(Me, "imgTeam", "")
        faceboxes = ControlArrayUtils.getControlArray(Me, "imgPlayer", "")
        namelabels = ControlArrayUtils.getControlArray(Me, "labPlayerName", "")
        biolabels = ControlArrayUtils.getControlArray(Me, "labBio", "")
        hometownlabels = ControlArrayUtils.getControlArray(Me, "labHometown", "")
        highschoollabels = ControlArrayUtils.getControlArray(Me, "labHighSchool", "")

        'Add handlers
        For i As Short = 0 To 24
            AddHandler teamboxes(i).DoubleClick, AddressOf imgTeam_DoubleClick
        Next            'Looping between all the recruit classes

        For i As Short = 0 To 4
            AddHandler namelabels(i).DoubleClick, AddressOf labPlayerName_DoubleClick
        Next            'Looping between all the players at the university

        ' Start at the top-ranked team; DisplayTeams fills CurrentTeam and then draws that team.
        CTCounter = 1
        Call DisplayTeams()
        Me.Visible = True
    End Sub
    Private Sub frmRecruitClass_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.MdiParent = My.Forms.frmBackground
        Me.Visible = False
        ' The form is centred inside frmBackground; for example, widths 800 and 500 give an offset
        ' of 150.
        Me.Left = My.Forms.frmBackground.Left + Int((My.Forms.frmBackground.Width - Me.Width) / 2)
        Me.Top = My.Forms.frmBackground.Top + Int((My.Forms.frmBackground.Height - Me.Height) / 2)

    End Sub
    Private Sub butClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub
    Private Sub butNextTeam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butNextTeam.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        CTCounter = CTCounter + 1

        ' DisplayRecruitClass disables Next on the last filled slot, which keeps CTCounter within
        ' the filled slots.
        Call DisplayRecruitClass()


    End Sub

    Private Sub butPrevTeam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butPrevTeam.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        CTCounter = CTCounter - 1

        Call DisplayRecruitClass()

    End Sub

    Private Sub DisplayTeams()
        Dim NewData As Boolean
        Dim cdb As DAO.Database
        Dim crs As DAO.Recordset
        Dim TempRank As Integer
        Dim i As Integer

        ' Unused positions must read 0 for the duplicate check below and for the Next button's end
        ' test.
        For i = 1 To 25
            CurrentTeam(i) = 0
        Next
        TempRank = 0
        cdb = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=YOUR_DATABASE_PASSWORD")
        ' There is one row per recruit, so a team appears many times; ordering by TeamRank lets
        ' each team's first row fix its position.
        crs = cdb.OpenRecordset("SELECT * FROM RecClass ORDER BY TeamRank")

        'Make a list of all the teams that have recruiting classes
        Do While Not crs.EOF
            NewData = True
            ' The scan skips TeamIDs already listed; for example, rows for teams 7, 7, 3 give
            ' CurrentTeam(1)=7 and CurrentTeam(2)=3.
            For i = 1 To 25
                If CurrentTeam(i) = crs.Fields("TeamID").Value Then
                    NewData = False
                End If
            Next
            If NewData Then
                TempRank = TempRank + 1
                CurrentTeam(TempRank) = crs.Fields("TeamID").Value
                If fileExists(League.GetLogoPath & TeamList.Item(crs.Fields("TeamID").Value).GetLogoPath) Then
                    ' The logo box index is one less than the 1-based slot number.
                    teamboxes(TempRank - 1).Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(crs.Fields("TeamID").Value).GetLogoPath)
                Else
                    teamboxes(TempRank - 1).Image = Nothing
                End If
            End If
            crs.MoveNext()
        Loop
        crs.Close()
        cdb.Close()

        Call DisplayRecruitClass()

    End Sub
    Private Sub DisplayRecruitClass()

        Dim cdb As DAO.Database
        Dim crs As DAO.Recordset
        Dim i As Integer

        ' All five slots are reset so a team with fewer recruits shows blanks; old photos are
        ' disposed because Image.FromFile keeps the file open.
        For i = 1 To 5
            Team(i) = 0
            namelabels(i - 1).Text = ""
            biolabels(i - 1).Text = ""
            hometownlabels(i - 1).Text = ""
            highschoollabels(i - 1).Text = ""
            If faceboxes(i - 1).Image IsNot Nothing Then faceboxes(i - 1).Image.Dispose()
            faceboxes(i - 1).Image = Nothing
        Next

        ' The previous logo is disposed before being replaced, for the same file-lock reason.
        If imgTeamLogo.Image IsNot Nothing Then imgTeamLogo.Image.Dispose()
        If fileExists(League.GetLogoPath & TeamList.Item(CurrentTeam(CTCounter)).GetLogoPath) Then
            imgTeamLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & TeamList.Item(CurrentTeam(CTCounter)).GetLogoPath)
        Else
            imgTeamLogo.Image = Nothing
        End If

        labTeam.Text = TeamList.Item(CurrentTeam(CTCounter)).GetSchoolName & " " & TeamList.Item(CurrentTeam(CTCounter)).GetMascotName

        'Get the list of players from the team with a maximum of 5 players
        i = 0
        cdb = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=YOUR_DATABASE_PASSWORD")
        ' Highest Points come first, so the five shown are the top five; further rows are read but
        ' skipped by the i < 5 test.
        crs = cdb.OpenRecordset("SELECT * FROM RecClass WHERE TeamID = " & CurrentTeam(CTCounter) & " ORDER BY Points Desc")
        Do While Not crs.EOF
            If i < 5 Then
                With PlayerList.Item(crs.Fields("PlayerID"))
                    ' Team is 1-based while the control arrays are 0-based, hence i + 1.
                    Team(i + 1) = .PlayerID
                    namelabels(i).Text = .GetFirstName & " " & .GetLastName
                    biolabels(i).Text = ConvertPosition(.Position) & " #" & .JerseyNum & "     " & .GetDisplayHeight & "     " & .Weight & " lbs"
                    hometownlabels(i).Text = .GetHomeTown & ", " & .GetHomeState
                    highschoollabels(i).Text = .GetHighSchool

                    If fileExists(League.GetPhotoPath & .GetPhoto) Then
                        faceboxes(i).Image = System.Drawing.Image.FromFile(League.GetPhotoPath & .GetPhoto)
                    Else
                        faceboxes(i).Image = Nothing
                    End If

                    i = i + 1
                End With
            End If
            crs.MoveNext()
        Loop
        crs.Close()
        cdb.Close()

        ' Prev and Next are disabled at the ends of the filled slots in the 1 to 25 range.
        If CTCounter = 1 Then
            butPrevTeam.Enabled = False
        Else
            butPrevTeam.Enabled = True
        End If

        ' Next stops at position 25 or where the following slot is 0; OrElse keeps CurrentTeam(26)
        ' from being read when CTCounter is 25.
        If CTCounter = 25 OrElse CurrentTeam(CTCounter + 1) = 0 Then
            butNextTeam.Enabled = False
        Else
            butNextTeam.Enabled = True
        End If


    End Sub

    Private Sub imgTeam_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim index As Short

        For i As Short = 0 To 24
            ' The sender is matched by control name; index stays 0 if nothing matches.
            If teamboxes(i).Name = eventSender.name Then
                index = i
            End If
        Next        'Looping through all of the team logo boxes

        ' Logo box i maps to slot i + 1; for example, double-clicking the third box sets CTCounter
        ' to 3.
        CTCounter = index + 1
        DisplayRecruitClass()

    End Sub
    Private Sub labPlayerName_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim index As Short

        For i As Short = 0 To 4
            If namelabels(i).Name = eventSender.name Then
                index = i

            End If
        Next

        ' The ID from the matching Team slot is handed to the player card; an empty slot passes 0.
        frmPlayerCard.txtPID.Text = CStr(Team(index + 1))
        frmPlayerCard.Visible = False
        frmPlayerCard.FormatCard()
        frmPlayerCard.ShowCard(1, False)

    End Sub


End Class
