' Closes out the season from the year-awards form by writing every award winner into the working
' save and then moving the league into the coach-hiring offseason. CAAA1 drives the sequence under
' a progress popup. SaveYearAwards copies the chosen winners into this form's fields, appends one
' Awards row per winner and raises award tallies on the winners' coaches. CAAA1 then runs gxs and
' AdvanceCoaches, drops a head-coach-hiring email into each human coach's save and into the
' commissioner file, starts recruiting, advances the date and returns to the right office screen.
' The winner fields are filled only inside SaveYearAwards, so they hold nothing useful before it
' runs.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmYearAwards
    Inherits LoadOnceForm

    ''' <summary>
    ''' Index into PlayerList, copied from gww in SaveYearAwards; MOPID below comes from gwx the
    ''' same way.
    ''' </summary>
    Dim NortonID As Short
    Dim MOPID As Short
    ''' <summary>
    ''' Indexed by conference: element 0 holds the national winner and 1 to ConferenceList.Count
    ''' hold each conference's winner. NatCOY holds a TeamList index rather than a player index.
    ''' </summary>
    Dim NatPOY() As Short
    Dim NatDPOY() As Short
    Dim NatCOY() As Short
    Dim NatFPOY() As Short
    ''' <summary>
    ''' First index is the slot, 1 to 5; second is the conference index, with 0 for the All-American
    ''' teams.
    ''' </summary>
    Dim AllFirstTeam(,) As Short
    Dim AllSecondTeam(,) As Short
    ''' <summary>
    ''' The steps run in a fixed order: awards and tallies first, then gxs, then AdvanceCoaches,
    ''' then the hiring emails, recruiting and the date change. The form closes itself last. There
    ''' is no error handling, so a failure in any step leaves the later steps undone.
    ''' </summary>
    Private Sub CAAA1()

        Dim i As Short
        Dim NewMessage As CRecruiting
        Dim MyDB As DAO.Database
        Dim MyDyn As DAO.Recordset
        Dim filepath As String
        NewMessage = New CRecruiting

        ' iProgress = 3 matches the three stages below. Each stage adds one to iIncrements and
        ' calls MoveBar, so the bar is full after AdvanceCoaches.
        With frmPopup
            .Show()
            .imgProgressBar.Width = 0
            .imgProgressBar.Visible = True
            iProgress = 3
            iIncrements = 0
        End With
        PSDoevents()

        frmPopup.labMessage.Text = "Saving Awards..."
        ' Coach award counters are incremented inside this call, so they are already updated when
        ' gxs runs.
        SaveYearAwards()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        frmPopup.labMessage.Text = "Updating Coaches..."
        gxs()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()
        PSDoevents()

        frmPopup.labMessage.Text = "Updating Teams..."
        AdvanceCoaches()
        iIncrements = iIncrements + 1
        frmPopup.MoveBar()

        ' CoachList is walked from 1. Only human coaches get mail, each in their own save file
        ' named "first last.coa" under the saves folder.
        For i = 1 To CoachList.Count()
            If CoachList.Item(i).IsHuman = True Then
                filepath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & ".coa"
                ' The file is opened exclusive and writable, with a password in the connect
                ' string. Unlike the working file, a coach file that cannot be opened stops the
                ' loop and everything after it.
                MyDB = DAODBEngine_definst.OpenDatabase(filepath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
                MyDyn = MyDB.OpenRecordset("Emails")
                MyDyn.AddNew()
                MyDyn.Fields("From").Value = "Athletic Director"
                MyDyn.Fields("Subject").Value = "Coaching Jobs Available!"
                MyDyn.Fields("Message").Value = "Coach - this is your opportunity to move to another school if you wish. By clicking the 'Show Jobs' button you will be taken to a screen that will let you apply for any coaching vacancy you wish. If you do not wish to apply for a job simply go to the screen and click the 'Advance' button to progress in the offseason."
                ' Both hiring messages are stamped with day 344.
                MyDyn.Fields("Day").Value = 344
                MyDyn.Fields("CoachID").Value = CoachList.Item(i).CoachID
                MyDyn.Fields("ActionNeeded").Value = 0
                MyDyn.Fields("ActionTaken").Value = 0
                MyDyn.Fields("Read").Value = 0
                MyDyn.Fields("Player").Value = 0
                MyDyn.Fields("TeamID").Value = CoachList.Item(i).TeamID
                MyDyn.Fields("Type").Value = "headcoachhire"
                MyDyn.Update()
                MyDyn.Close()
                MyDB.Close()
                ' The sound plays only for the coach whose office is currently loaded, so other
                ' human coaches get their mail silently.
                If CoachList.Item(i).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")

                End If
            End If
        Next i

        ' The commissioner file gets a single message with CoachID 0 and no TeamID field set.
        filepath = My.Application.Info.DirectoryPath & "\saves\commish" & ".coa"
        MyDB = DAODBEngine_definst.OpenDatabase(filepath, True, False, ";pwd=DB_PASSWORD_PLACEHOLDER")
        MyDyn = MyDB.OpenRecordset("Emails")

        MyDyn.AddNew()
        MyDyn.Fields("From").Value = "DDS:CB2 Developer"
        MyDyn.Fields("Subject").Value = "Head Coach Hiring"
        MyDyn.Fields("Message").Value = "Mr. Commissioner - now is the time when head coaches are allowed to be hired by the schools."
        MyDyn.Fields("Day").Value = 344
        MyDyn.Fields("CoachID").Value = 0
        MyDyn.Fields("ActionNeeded").Value = 0
        MyDyn.Fields("ActionTaken").Value = 0
        MyDyn.Fields("Read").Value = 0
        MyDyn.Fields("Player").Value = 0
        MyDyn.Fields("Type").Value = "headcoachhire"
        MyDyn.Update()

        MyDyn.Close()
        MyDB.Close()
        frmPopup.Close()
        ' Recruiting is initialized after the popup has closed and before the date moves forward
        ' 5.
        NewMessage.InitializeRecruiting(False)
        AdvanceDate(5)
        ' A CoachLoaded above zero means a coach session, so that coach's office is redrawn.
        ' Otherwise the commissioner office runs its email check after the commissioner message
        ' above has been written.
        If League.CoachLoaded > 0 Then
            frmCoachOffice.DisplayCoach()
        Else
            frmCommishOffice.CheckEmail()
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Uses one recordset on the Awards table of working.cbb and appends rows with AddNew/Update.
    ''' Each row stores the player ID, full name, season, award name and team. For example, with 10
    ''' conferences of which one is "Ind", it writes 2 + 14 national + 9 × 14 conference rows, 142
    ''' in all. It also raises tallies on coach objects in CoachList, which gxs then reads.
    ''' </summary>
    Private Sub SaveYearAwards()

        Dim MyDB As DAO.Database
        Dim MyDyn As DAO.Recordset
        Dim i, j As Short
        ' The winners saved are the ones PrepareAwards chose and the screen shows (gww ... gxd).
        NortonID = gww : MOPID = gwx
        NatPOY = gwy : NatDPOY = gwz : NatCOY = gxa : NatFPOY = gxb
        AllFirstTeam = gxc : AllSecondTeam = gxd
        ' The working save is opened exclusive and writable with no password, unlike the .coa
        ' files.
        MyDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, False)
        MyDyn = MyDB.OpenRecordset("Awards")

        MyDyn.AddNew()
        MyDyn.Fields("PlayerID").Value = PlayerList.Item(NortonID).UniquePID
        MyDyn.Fields("PlayerName").Value = PlayerList.Item(NortonID).GetFirstName & " " & PlayerList.Item(NortonID).GetLastName
        MyDyn.Fields("Season").Value = League.SeasonID
        MyDyn.Fields("AwardName").Value = "Norton Award"
        MyDyn.Fields("TeamID").Value = PlayerList.Item(NortonID).TeamID
        MyDyn.Update()

        MyDyn.AddNew()
        MyDyn.Fields("PlayerID").Value = PlayerList.Item(MOPID).UniquePID
        MyDyn.Fields("PlayerName").Value = PlayerList.Item(MOPID).GetFirstName & " " & PlayerList.Item(MOPID).GetLastName
        MyDyn.Fields("Season").Value = League.SeasonID
        ' The tournament award name is built at save time from League.GetMainTourn, so it follows
        ' whatever tournament name the league reports.
        MyDyn.Fields("AwardName").Value = League.GetMainTourn & " Tournament Most Outstanding Player"
        MyDyn.Fields("TeamID").Value = PlayerList.Item(MOPID).TeamID
        MyDyn.Update()

        ' The loop runs from 0 to Count inclusive. Pass 0 writes the national awards and every
        ' later pass writes one conference's awards, matching the layout of the winner arrays.
        For i = 0 To ConferenceList.Count()
            If i = 0 Then

                'National Player of the Year
                MyDyn.AddNew()
                MyDyn.Fields("PlayerID").Value = PlayerList.Item(NatPOY(i)).UniquePID
                MyDyn.Fields("PlayerName").Value = PlayerList.Item(NatPOY(i)).GetFirstName & " " & PlayerList.Item(NatPOY(i)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                MyDyn.Fields("AwardName").Value = "National Player of the Year"
                MyDyn.Fields("TeamID").Value = PlayerList.Item(NatPOY(i)).TeamID
                MyDyn.Update()
                ' The winner's team is looked up through the player, and coach slot 1 of that team
                ' gets NationalPOYs raised. The defensive and freshman awards raise no tally.
                CoachList.Item(TeamList.Item(PlayerList.Item(NatPOY(i)).TeamID).GetCoachID(1)).NationalPOYs = CoachList.Item(TeamList.Item(PlayerList.Item(NatPOY(i)).TeamID).GetCoachID(1)).NationalPOYs + 1
                'National Defensive Player of the Year
                MyDyn.AddNew()
                MyDyn.Fields("PlayerID").Value = PlayerList.Item(NatDPOY(i)).UniquePID
                MyDyn.Fields("PlayerName").Value = PlayerList.Item(NatDPOY(i)).GetFirstName & " " & PlayerList.Item(NatDPOY(i)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                MyDyn.Fields("AwardName").Value = "National Defensive Player of the Year"
                MyDyn.Fields("TeamID").Value = PlayerList.Item(NatDPOY(i)).TeamID
                MyDyn.Update()

                'National Freshman of the Year
                MyDyn.AddNew()
                MyDyn.Fields("PlayerID").Value = PlayerList.Item(NatFPOY(i)).UniquePID
                MyDyn.Fields("PlayerName").Value = PlayerList.Item(NatFPOY(i)).GetFirstName & " " & PlayerList.Item(NatFPOY(i)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                MyDyn.Fields("AwardName").Value = "National Freshman of the Year"
                MyDyn.Fields("TeamID").Value = PlayerList.Item(NatFPOY(i)).TeamID
                MyDyn.Update()


                'National Coach of the Year
                MyDyn.AddNew()
                ' Coach awards reuse the player columns. PlayerID holds the coach's UniqueCID and
                ' PlayerName the coach's name, while TeamID is the NatCOY team index itself.
                MyDyn.Fields("PlayerID").Value = CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).UniqueCID
                MyDyn.Fields("PlayerName").Value = CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                MyDyn.Fields("AwardName").Value = "National Coach of the Year"
                MyDyn.Fields("TeamID").Value = NatCOY(i)
                MyDyn.Update()
                CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).NationalCOY = CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).NationalCOY + 1

                ' Each of the five first-team and five second-team All-Americans adds one to their
                ' head coach's AllAmericanPlayers. A coach with two first-team and one second-team
                ' pick gains 3.
                For j = 1 To 5

                    'All-Americans
                    MyDyn.AddNew()
                    MyDyn.Fields("PlayerID").Value = PlayerList.Item(AllFirstTeam(j, i)).UniquePID
                    MyDyn.Fields("PlayerName").Value = PlayerList.Item(AllFirstTeam(j, i)).GetFirstName & " " & PlayerList.Item(AllFirstTeam(j, i)).GetLastName
                    MyDyn.Fields("Season").Value = League.SeasonID
                    MyDyn.Fields("AwardName").Value = "All-American 1st Team"
                    MyDyn.Fields("TeamID").Value = PlayerList.Item(AllFirstTeam(j, i)).TeamID
                    MyDyn.Update()
                    CoachList.Item(TeamList.Item(PlayerList.Item(AllFirstTeam(j, i)).TeamID).GetCoachID(1)).AllAmericanPlayers = CoachList.Item(TeamList.Item(PlayerList.Item(AllFirstTeam(j, i)).TeamID).GetCoachID(1)).AllAmericanPlayers + 1

                Next j
                For j = 1 To 5

                    'All-Americans
                    MyDyn.AddNew()
                    MyDyn.Fields("PlayerID").Value = PlayerList.Item(AllSecondTeam(j, i)).UniquePID
                    MyDyn.Fields("PlayerName").Value = PlayerList.Item(AllSecondTeam(j, i)).GetFirstName & " " & PlayerList.Item(AllSecondTeam(j, i)).GetLastName
                    MyDyn.Fields("Season").Value = League.SeasonID
                    MyDyn.Fields("AwardName").Value = "All-American 2nd Team"
                    MyDyn.Fields("TeamID").Value = PlayerList.Item(AllSecondTeam(j, i)).TeamID
                    MyDyn.Update()
                    CoachList.Item(TeamList.Item(PlayerList.Item(AllSecondTeam(j, i)).TeamID).GetCoachID(1)).AllAmericanPlayers = CoachList.Item(TeamList.Item(PlayerList.Item(AllSecondTeam(j, i)).TeamID).GetCoachID(1)).AllAmericanPlayers + 1

                Next j


            ElseIf ConferenceList.Item(i).GetConfAbbrev <> "Ind" Then

                'Player of the Year
                MyDyn.AddNew()
                MyDyn.Fields("PlayerID").Value = PlayerList.Item(NatPOY(i)).UniquePID
                MyDyn.Fields("PlayerName").Value = PlayerList.Item(NatPOY(i)).GetFirstName & " " & PlayerList.Item(NatPOY(i)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                ' Conference award names are the abbreviation plus a suffix, so a conference "ABC"
                ' yields "ABC Player of the Year".
                MyDyn.Fields("AwardName").Value = ConferenceList.Item(i).GetConfAbbrev() & " Player of the Year"
                MyDyn.Fields("TeamID").Value = PlayerList.Item(NatPOY(i)).TeamID
                MyDyn.Update()


                'Defensive Player of the Year
                MyDyn.AddNew()
                MyDyn.Fields("PlayerID").Value = PlayerList.Item(NatDPOY(i)).UniquePID
                MyDyn.Fields("PlayerName").Value = PlayerList.Item(NatDPOY(i)).GetFirstName & " " & PlayerList.Item(NatDPOY(i)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                MyDyn.Fields("AwardName").Value = ConferenceList.Item(i).GetConfAbbrev() & " Defensive Player of the Year"
                MyDyn.Fields("TeamID").Value = PlayerList.Item(NatDPOY(i)).TeamID
                MyDyn.Update()

                'Freshman of the Year
                MyDyn.AddNew()
                MyDyn.Fields("PlayerID").Value = PlayerList.Item(NatFPOY(i)).UniquePID
                MyDyn.Fields("PlayerName").Value = PlayerList.Item(NatFPOY(i)).GetFirstName & " " & PlayerList.Item(NatFPOY(i)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                MyDyn.Fields("AwardName").Value = ConferenceList.Item(i).GetConfAbbrev() & " Freshman of the Year"
                MyDyn.Fields("TeamID").Value = PlayerList.Item(NatFPOY(i)).TeamID
                MyDyn.Update()

                'Coach of the Year
                MyDyn.AddNew()
                MyDyn.Fields("PlayerID").Value = CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).UniqueCID
                MyDyn.Fields("PlayerName").Value = CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).GetLastName
                MyDyn.Fields("Season").Value = League.SeasonID
                MyDyn.Fields("AwardName").Value = ConferenceList.Item(i).GetConfAbbrev() & " Coach of the Year"
                MyDyn.Fields("TeamID").Value = NatCOY(i)
                MyDyn.Update()
                ' Only the conference Coach of the Year changes a coach counter among the four
                ' single conference awards.
                CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).ConfCOY = CoachList.Item(TeamList.Item(NatCOY(i)).GetCoachID(1)).ConfCOY + 1

                For j = 1 To 5

                    'All-Conference 1st Team
                    MyDyn.AddNew()
                    MyDyn.Fields("PlayerID").Value = PlayerList.Item(AllFirstTeam(j, i)).UniquePID
                    MyDyn.Fields("PlayerName").Value = PlayerList.Item(AllFirstTeam(j, i)).GetFirstName & " " & PlayerList.Item(AllFirstTeam(j, i)).GetLastName
                    MyDyn.Fields("Season").Value = League.SeasonID
                    MyDyn.Fields("AwardName").Value = ConferenceList.Item(i).GetConfAbbrev() & " All-Conference 1st Team"
                    MyDyn.Fields("TeamID").Value = PlayerList.Item(AllFirstTeam(j, i)).TeamID
                    MyDyn.Update()
                    ' A team whose slot-1 coach ID is 0 or less still gets the All-Conference row
                    ' but no tally. The national All-American tallies above have no such check.
                    If TeamList.Item(PlayerList.Item(AllFirstTeam(j, i)).TeamID).GetCoachID(1) > 0 Then
                        CoachList.Item(TeamList.Item(PlayerList.Item(AllFirstTeam(j, i)).TeamID).GetCoachID(1)).AllConfPlayers = CoachList.Item(TeamList.Item(PlayerList.Item(AllFirstTeam(j, i)).TeamID).GetCoachID(1)).AllConfPlayers + 1
                    End If
                Next j
                For j = 1 To 5

                    'All-Conference 2nd Team
                    MyDyn.AddNew()
                    MyDyn.Fields("PlayerID").Value = PlayerList.Item(AllSecondTeam(j, i)).UniquePID
                    MyDyn.Fields("PlayerName").Value = PlayerList.Item(AllSecondTeam(j, i)).GetFirstName & " " & PlayerList.Item(AllSecondTeam(j, i)).GetLastName
                    MyDyn.Fields("Season").Value = League.SeasonID
                    MyDyn.Fields("AwardName").Value = ConferenceList.Item(i).GetConfAbbrev() & " All-Conference 2nd Team"
                    MyDyn.Fields("TeamID").Value = PlayerList.Item(AllSecondTeam(j, i)).TeamID
                    MyDyn.Update()

                    If TeamList.Item(PlayerList.Item(AllSecondTeam(j, i)).TeamID).GetCoachID(1) > 0 Then
                        CoachList.Item(TeamList.Item(PlayerList.Item(AllSecondTeam(j, i)).TeamID).GetCoachID(1)).AllConfPlayers = CoachList.Item(TeamList.Item(PlayerList.Item(AllSecondTeam(j, i)).TeamID).GetCoachID(1)).AllConfPlayers + 1
                    End If

                Next j
            End If
        Next i
        ' The recordset and database stay open across every pass and are closed only after the
        ' last row, so all rows are appended through the same connection.
        MyDyn.Close()
        MyDB.Close()

    End Sub


End Class
