' Runs the offseason step that follows the end of one recruiting period. It picks summer camp
' visits for computer-run teams, builds each recruit's interest ranking of schools, charges each
' team's budget for its camp trips, mails recruiting notices, and moves drafted players off the
' league's rookie file. InitializeTravel is the only public entry point and calls the two private
' methods in a fixed order, showing progress on frmPopup throughout. MakeRecruitDecisions fills
' the TeamArray cache before it scores any recruit. All three methods share the single DataBase
' and Data1 handles, so each open is closed before the next one.
Option Strict Off
Option Explicit On
Public Class CSummerTravel

    'THIS CLASS HANDLES EVERYTHING BETWEEN THE CONCLUSION OF HOLD RECRUITING PERIOD AND START
    'NEW RECRUITING PERIOD 1 - IT SETS STUDENT VISITS FOR THE SUMMER AND MAKES RECRUIT DECISIONS

    Dim TravelDist(8) As Short
    ''' <summary>
    ''' Shared DAO handles reused for every mailbox insert and for the rookie file; each open is
    ''' paired with Close before the handles point at another file.
    ''' </summary>
    Dim DataBase As DAO.Database
    Dim Data1 As DAO.Recordset
    Dim DBFileName As String
    ''' <summary>
    ''' Scratch values for the team currently handled in InitializeTravel: the region from
    ''' GetRegionByGroup, and the sum of current and historical prestige.
    ''' </summary>
    Dim lRegion As Short
    Dim lPrestige As Short
    Dim rnd1 As Short
    ''' <summary>
    ''' Snapshot of the team fields the recruit scoring reads once per recruit per team, filled at
    ''' the start of MakeRecruitDecisions and indexed by the team's position in TeamList.
    ''' </summary>
    Private Structure TeamStrucTravel
        Dim TeamID As Short
        Dim Prestige As Short
        Dim Human As Boolean
        Dim State As String
        Dim Academics As Short
        Dim CoachDI As Short
    End Structure
    Dim TeamArray(352) As TeamStrucTravel

    ''' <summary>
    ''' Expects the global team, coach and recruit lists and League to be loaded. Camp flags are
    ''' chosen first because the cost pass further down charges budgets from them; recruit
    ''' decisions, mail, the date advance, attitudes and rookies follow in that order.
    ''' </summary>
    Public Sub InitializeTravel()

        Dim TeamCount As Short
        Dim i As Short

        frmPopup.Show()
        frmPopup.imgProgressBar.Width = 0
        frmPopup.imgProgressBar.Visible = True
        ' iProgress is the bar's expected total; iIncrements grows by one per team in the camp
        ' loop below, and by one per recruit and one per team inside MakeRecruitDecisions.
        iProgress = 2463
        iIncrements = 0
        PSDoevents()
        frmPopup.labMessage.Text = "Arranging Travel Plans..."

        For TeamCount = 1 To TeamList.Count
            ' GetRegionByGroup turns the team's state into the region number that the budget rules
            ' below compare with 1 to 5.
            lRegion = GetRegionByGroup(TeamList.Item(TeamCount).GetState)
            lPrestige = TeamList.Item(TeamCount).CurrentPrestige + TeamList.Item(TeamCount).HistoricalPrestige
            ' Automatic camp choices are made for three kinds of team: one that is not
            ' human-owned, any team when the league runs the offseason automatically, and one
            ' whose head coach (coach slot 1) is not human. Other teams keep whatever flags they
            ' already hold.
            If (TeamList.Item(TeamCount).HumanOwned = False) Or (League.AutoOffseason = True) Or (CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).IsHuman = False) Then
                ' All eight flags are cleared first so no earlier choice carries into this summer.
                For i = 1 To 8
                    TeamList.Item(TeamCount).SetCampVisit(False, i)
                Next i
                ' Slots 1–3 form a prestige ladder and at most one of them is chosen. Example:
                ' historical 35, current 8, sum 43 fails the first test (35 < 55, 8 < 12) and
                ' passes the second on 43 >= 40, giving slot 2. A team below all three tiers gets
                ' none.
                If TeamList.Item(TeamCount).HistoricalPrestige >= 55 Or (TeamList.Item(TeamCount).CurrentPrestige >= 12 And lPrestige >= 50) Then
                    TeamList.Item(TeamCount).SetCampVisit(True, 1)
                ElseIf TeamList.Item(TeamCount).HistoricalPrestige >= 40 Or lPrestige >= 40 Then
                    TeamList.Item(TeamCount).SetCampVisit(True, 2)
                ElseIf TeamList.Item(TeamCount).HistoricalPrestige >= 30 Or TeamList.Item(TeamCount).CurrentPrestige >= 10 Or lPrestige >= 35 Then
                    TeamList.Item(TeamCount).SetCampVisit(True, 3)
                End If
                ' Slots 4–8 depend on budget. At 90000 or more every one is taken. From 52000 a
                ' set of three depends on region and state. From 10000 only slot lRegion + 3 is
                ' taken, so region 1 maps to slot 4 and region 5 to slot 8. Below 10000 none is
                ' taken.
                If TeamList.Item(TeamCount).CurrentBudget >= 90000 Then
                    For i = 4 To 8
                        TeamList.Item(TeamCount).SetCampVisit(True, i)
                    Next i
                ElseIf TeamList.Item(TeamCount).CurrentBudget >= 52000 Then
                    If lRegion = 1 Then
                        For i = 4 To 6
                            TeamList.Item(TeamCount).SetCampVisit(True, i)
                        Next i
                    ElseIf lRegion = 2 Then
                        ' Within region 2 the listed states take slots 4–6 and the rest of the
                        ' region takes 5–7.
                        If TeamList.Item(TeamCount).GetState = "TN" Or TeamList.Item(TeamCount).GetState = "KY" Or TeamList.Item(TeamCount).GetState = "SC" Or TeamList.Item(TeamCount).GetState = "GA" Or TeamList.Item(TeamCount).GetState = "FL" Then
                            For i = 4 To 6
                                TeamList.Item(TeamCount).SetCampVisit(True, i)
                            Next i
                        Else
                            For i = 5 To 7
                                TeamList.Item(TeamCount).SetCampVisit(True, i)
                            Next i
                        End If
                    ElseIf lRegion = 3 Then
                        ' Within region 3 the four listed states take slots 4–6 and the rest take
                        ' 5–7.
                        If TeamList.Item(TeamCount).GetState = "MI" Or TeamList.Item(TeamCount).GetState = "IN" Or TeamList.Item(TeamCount).GetState = "OH" Or TeamList.Item(TeamCount).GetState = "IL" Then
                            For i = 4 To 6
                                TeamList.Item(TeamCount).SetCampVisit(True, i)
                            Next i
                        Else
                            For i = 5 To 7
                                TeamList.Item(TeamCount).SetCampVisit(True, i)
                            Next i
                        End If
                    ElseIf lRegion = 4 Then
                        ' In region 4 the three listed states skip slot 6 and take 5, 7 and 8; the
                        ' others take 6–8.
                        If TeamList.Item(TeamCount).GetState = "OK" Or TeamList.Item(TeamCount).GetState = "TX" Or TeamList.Item(TeamCount).GetState = "NE" Then
                            TeamList.Item(TeamCount).SetCampVisit(True, 5)
                            For i = 7 To 8
                                TeamList.Item(TeamCount).SetCampVisit(True, i)
                            Next i
                        Else
                            For i = 6 To 8
                                TeamList.Item(TeamCount).SetCampVisit(True, i)
                            Next i
                        End If
                    ElseIf lRegion = 5 Then
                        ' rnd1 runs 1 to 100: 1–20 gives slot 5 (20%), 21–60 slot 4 (40%), 61–100
                        ' slot 6 (40%), always together with slots 7 and 8.
                        rnd1 = Int(Rnd() * 100) + 1
                        If rnd1 <= 20 Then
                            TeamList.Item(TeamCount).SetCampVisit(True, 5)
                        ElseIf rnd1 <= 60 Then
                            TeamList.Item(TeamCount).SetCampVisit(True, 4)
                        Else
                            TeamList.Item(TeamCount).SetCampVisit(True, 6)
                        End If
                        For i = 7 To 8
                            TeamList.Item(TeamCount).SetCampVisit(True, i)
                        Next i
                    End If
                ElseIf TeamList.Item(TeamCount).CurrentBudget >= 10000 Then
                    TeamList.Item(TeamCount).SetCampVisit(True, lRegion + 3)
                End If

            End If
            ' Progress moves once per team whether or not its camps were chosen here.
            iIncrements += 1
            frmPopup.MoveBar()
        Next TeamCount
        PSDoevents()
        frmPopup.labMessage.Text = "Making Recruit Decisions..."
        'MAKES THE RECRUIT DECISIONS!!
        Call MakeRecruitDecisions()
        PSDoevents()
        frmPopup.labMessage.Text = "Finishing..."

        ' The cost pass runs for every team, human or not, and subtracts TravelDist(i) for each
        ' camp flag that is set.
        For TeamCount = 1 To TeamList.Count
            lRegion = GetRegionByGroup(TeamList.Item(TeamCount).GetState)
            ' Each slot costs 4600 from outside its region, 3700 from inside it and 2000 from one
            ' named state. Slot 1 uses 5000/4100/2400 instead, and slot 2 uses 4800/3900/2200.
            ' Example: a region 3 team in IN with slots 1 and 6 set pays 2400 + 3700 = 6100.
            If lRegion <> 3 Then
                TravelDist(1) = 5000
            ElseIf TeamList.Item(TeamCount).GetState = "IN" Then
                TravelDist(1) = 2400
            Else
                TravelDist(1) = 4100
            End If

            If lRegion <> 1 Then
                TravelDist(2) = 4800
            ElseIf TeamList.Item(TeamCount).GetState = "NJ" Then
                TravelDist(2) = 2200
            Else
                TravelDist(2) = 3900
            End If

            If lRegion <> 2 Then
                TravelDist(3) = 4600
            ElseIf TeamList.Item(TeamCount).GetState = "GA" Then
                TravelDist(3) = 2000
            Else
                TravelDist(3) = 3700
            End If

            If lRegion <> 1 Then
                TravelDist(4) = 4600
            ElseIf TeamList.Item(TeamCount).GetState = "NY" Then
                TravelDist(4) = 2000
            Else
                TravelDist(4) = 3700
            End If

            If lRegion <> 2 Then
                TravelDist(5) = 4600
            ElseIf TeamList.Item(TeamCount).GetState = "TN" Then
                TravelDist(5) = 2000
            Else
                TravelDist(5) = 3700
            End If

            If lRegion <> 3 Then
                TravelDist(6) = 4600
            ElseIf TeamList.Item(TeamCount).GetState = "IL" Then
                TravelDist(6) = 2000
            Else
                TravelDist(6) = 3700
            End If

            If lRegion <> 4 Then
                TravelDist(7) = 4600
            ElseIf TeamList.Item(TeamCount).GetState = "TX" Then
                TravelDist(7) = 2000
            Else
                TravelDist(7) = 3700
            End If

            If lRegion <> 5 Then
                TravelDist(8) = 4600
            ElseIf TeamList.Item(TeamCount).GetState = "NV" Then
                TravelDist(8) = 2000
            Else
                TravelDist(8) = 3700
            End If

            ' No floor is applied, so a budget smaller than the total trip cost ends negative.
            For i = 1 To 8
                If TeamList.Item(TeamCount).GetCampVisit(i) = True Then
                    TeamList.Item(TeamCount).CurrentBudget = (TeamList.Item(TeamCount).CurrentBudget - TravelDist(i))
                End If
            Next i
        Next TeamCount

        ' Each team sends at most two notices. One goes to the head coach (slot 1) and one to the
        ' coach in the team's first assignment, each only if that coach is human.
        For TeamCount = 1 To TeamList.Count

            If CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).IsHuman Then
                ' Each human coach has a mailbox database under saves named from first and last
                ' name; the notice is added as a row of its Emails table.
                DBFileName = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).GetLastName() & ".coa"
                DataBase = DAODBEngine_definst.OpenDatabase(DBFileName, True, False, ";pwd=YOUR_DB_PASSWORD")
                Data1 = DataBase.OpenRecordset("Emails")
                Data1.AddNew()
                Data1.Fields("From").Value = "Athletic Director"
                Data1.Fields("Subject").Value = "Recruiting Begins"
                Data1.Fields("Message").Value = "Coach - beginning this week you can officially begin to recruit players for entry into your program next season. Recruiting will take place every week from now until the end of April - remember to set your recruiting instructions every week as they will " & "be cleared out each week (except for your call list). Prior to the season starting your tasks will be recruiting and eventually scheduling practices. To advance through the offseason click on the >> button in the header. All other " & "times you will advance the week either by running the daily schedule or by an e-mail task." & vbCrLf & vbCrLf & "The recruiting page has an option to see a recruiting calendar. That will give you the dates of each recruiting period and their allowed actions." & vbCrLf & vbCrLf & "Also you should visit the assignments page so you can assign the coaches you want to be in charge of recruiting and scouting." & vbCrLf & vbCrLf & "Finally, be aware that the minimum test score for entry into our school is " & GetMinTestScore(TeamList.Item(TeamCount).TeamID) & ". Scores are finalized as of January 28th each year so please make an effort to recruit players who will meet that score and only recruit players at the end of the season who have met that score."
                ' Every notice added in this method carries the same Day value and needs no
                ' action; Type marks it as a recruiting notice.
                Data1.Fields("Day").Value = 57
                Data1.Fields("CoachID").Value = CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).CoachID
                Data1.Fields("ActionNeeded").Value = 0
                Data1.Fields("ActionTaken").Value = 0
                Data1.Fields("Read").Value = 0
                Data1.Fields("Player").Value = 0
                Data1.Fields("TeamID").Value = CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).TeamID
                Data1.Fields("Type").Value = "recruitnotice"
                ' Update commits the row, and both handles are closed straight after so they can
                ' be reused for the next coach's file.
                Data1.Update(1, False)
                Data1.Close()
                DataBase.Close()
                ' The sound plays only for the coach currently loaded; mail to other human coaches
                ' arrives silently.
                If CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            End If
            ' GetAssignedCoach(1) yields the coach slot that GetCoachID turns into a coach ID.
            ' This notice is signed with the head coach's name.
            If CoachList.Item(TeamList.Item(TeamCount).GetCoachID(TeamList.Item(TeamCount).GetAssignedCoach(1))).IsHuman Then
                DBFileName = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamCount).GetCoachID(TeamList.Item(TeamCount).GetAssignedCoach(1))).GetFirstName() & " " & CoachList.Item(TeamList.Item(TeamCount).GetCoachID(TeamList.Item(TeamCount).GetAssignedCoach(1))).GetLastName() & ".coa"
                DataBase = DAODBEngine_definst.OpenDatabase(DBFileName, True, False, ";pwd=YOUR_DB_PASSWORD")
                Data1 = DataBase.OpenRecordset("Emails")
                Data1.AddNew()
                Data1.Fields("From").Value = "Head Coach " & CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).GetFirstName() & " " & CoachList.Item(TeamList.Item(TeamCount).GetCoachID(1)).GetLastName()
                Data1.Fields("Subject").Value = "Recruiting Begins"
                Data1.Fields("Message").Value = "Coach - beginning this week we can officially begin to recruit players for entry into our program next season. Recruiting will take place every week from now until the end of April - remember to set your recruiting instructions every week as they will " & "be cleared out each week (except for your call list)." & vbCrLf & vbCrLf & "As the assistant in charge of recruiting your tasks are to set the call and watch list as well as watch game tape to determine who we should be pursuing. I will take into account the players you have on your watch list and make my own changes to it later on. I will also be the one offering the scholarships and scheduling travel and visits. If you choose to watch game film you'll be presented with a popup each week during the recruiting session to choose which area of focus you would like to watch." & vbCrLf & vbCrLf & "To advance through the offseason click on the >> button in the header. All other " & "times you will advance the week either by running the daily schedule or by an e-mail task." & vbCrLf & vbCrLf & "The recruiting page has an option to see a recruiting calendar. That will give you the dates of each recruiting period and their allowed actions." & vbCrLf & vbCrLf & "Finally, be aware that the minimum test score for entry into our school is " & GetMinTestScore(TeamList.Item(TeamCount).TeamID) & ". Scores are finalized as of January 28th each year so please make an effort to recruit players who will meet that score and only recruit players at the end of the season who have met that score."
                Data1.Fields("Day").Value = 57
                Data1.Fields("CoachID").Value = CoachList.Item(TeamList.Item(TeamCount).GetCoachID(TeamList.Item(TeamCount).GetAssignedCoach(1))).CoachID
                Data1.Fields("ActionNeeded").Value = 0
                Data1.Fields("ActionTaken").Value = 0
                Data1.Fields("Read").Value = 0
                Data1.Fields("Player").Value = 0
                Data1.Fields("TeamID").Value = CoachList.Item(TeamList.Item(TeamCount).GetCoachID(TeamList.Item(TeamCount).GetAssignedCoach(1))).TeamID
                Data1.Fields("Type").Value = "recruitnotice"
                Data1.Update(1, False)
                Data1.Close()
                DataBase.Close()
                If CoachList.Item(TeamList.Item(TeamCount).GetCoachID(TeamList.Item(TeamCount).GetAssignedCoach(1))).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            End If
        Next TeamCount
        ' The commissioner mailbox always gets one notice, with CoachID 0 and no TeamID, whether
        ' or not any coach is human.
        DBFileName = My.Application.Info.DirectoryPath & "\saves\commish.coa"
        DataBase = DAODBEngine_definst.OpenDatabase(DBFileName, True, False, ";pwd=YOUR_DB_PASSWORD")
        Data1 = DataBase.OpenRecordset("Emails")
        Data1.AddNew()
        Data1.Fields("From").Value = "DDS:CB2 Developer"
        Data1.Fields("Subject").Value = "Recruiting Week"
        Data1.Fields("Message").Value = "As Commissioner you have the ability to advance through the season via your email box. Remember that if you are running a MultiPlayer league make sure you have imported all the team files prior to running any processes from the email. If this is a single player league you can advance through all the stages without entering the commissioner's office unless you are not the coach of any team in which case you will need to use these emails to advance stages." & vbCrLf & vbCrLf & "To advance through the recruiting weeks in the summer click the >> button above."
        Data1.Fields("Day").Value = 57
        Data1.Fields("CoachID").Value = 0
        Data1.Fields("ActionNeeded").Value = 0
        Data1.Fields("ActionTaken").Value = 0
        Data1.Fields("Read").Value = 0
        Data1.Fields("Player").Value = 0
        Data1.Fields("Type").Value = "recruiting"
        Data1.Update(1, False)
        Data1.Close()
        DataBase.Close()
        AdvanceDate(1) 'THIS LINE IS WRITTEN SO THAT THE INDIVIDUAL RECRUITING PERIODS DON'T HAVE TO DO IT AND SO THE SCHEDULING PROGRAM RUNS PROPERLY
        ' InitialAttitude is called with the team's position in TeamList, after the date advance
        ' above.
        For TeamCount = 1 To TeamList.Count
            InitialAttitude(TeamCount)
        Next TeamCount

        Call MoveProRookies() 'MOVES PRO DRAFTED PLAYERS TO ROSTER
        frmPopup.Close()
        frmSummerTravel.Close() 'CLOSES FORM AFTER TRAVELLING IS DONE
        ' Returns to the coach office when a coach is loaded; otherwise it goes to the
        ' commissioner's mail, where the stages are advanced.
        If League.CoachLoaded > 0 Then
            Call frmCoachOffice.DisplayCoach()
        Else
            Call frmCommishOffice.CheckEmail()
        End If
    End Sub

    'STARTS TO SET THE RECRUIT INTEREST SHEET

    Private Sub MakeRecruitDecisions()
        'THIS PROGRAM DOES EVERYTHING IN MAKING RECRUIT DECISIONS - IT IS PART CLASS AND PART HIGH SCHOOL CLASS
        Dim AddInterest As Boolean
        ' k also serves as a swap holder in the watch list sort, and tmpTeamID holds recruit
        ' indexes there, not team IDs.
        Dim i, j, k, l, n As Short
        Dim BestTeam As Short
        Dim HighPoint, BonusPoint1, BonusPoint2 As Double
        ' Per-team score arrays indexed by TeamList position. Index 0 absorbs the -100 write when
        ' no team scores above 0.
        Dim ParentPoint(352) As Double
        Dim PlayerPoint(352) As Double
        Dim TotalPoint(352) As Double
        ' Watch list candidates as recruit indexes, with the matching scouted credit value at the
        ' same index, so the two are sorted together.
        Dim TmWatchList(1800) As Short
        Dim WchListScouted(1800) As Short
        Dim OpenPositions(5) As Boolean
        'These are the factors used to decide recruits
        Dim ClassAcad As Short
        ' TeamWork(n, 1..5) holds the highest credits among underclass players (Experience under
        ' 4) at positions 1–5. TeamWork(n, 6..9) holds the credits of the underclass player in
        ' depth-chart slots 6–9, else 0. MaxCreditCount is set by comparing a recruit against
        ' these.
        Dim TeamWork(352, 9) As Short
        Dim MaxCreditCount As Short
        Dim tmpPosition As Short
        Dim WatchCount, ScoutLimitCount As Short
        Dim GoodListCount, tmpTeamID As Short
        Dim ParentBonus As Double
        Dim PlayerBonus As Double

        ' Builds each team's cache, scholarship count and TeamWork row before any recruit is
        ' scored, because the scoring loop reads them once per recruit per team.
        For n = 1 To TeamList.Count
            TeamArray(n).TeamID = TeamList.Item(n).TeamID 'SETS THE VARIABLES SO WE'RE NOT HITTING THE DATABASE ALL THE TIME
            TeamArray(n).Prestige = TeamList.Item(n).CurrentPrestige + TeamList.Item(n).HistoricalPrestige
            TeamArray(n).Human = TeamList.Item(n).HumanOwned
            TeamArray(n).State = TeamList.Item(n).GetState
            TeamArray(n).Academics = TeamList.Item(n).Academics
            TeamArray(n).CoachDI = CoachList.Item(TeamList.Item(n).GetCoachID(1)).Discipline 'GETS DISCIPLINE INDEX FOR COACH OF TEAM - USED TO ACCESS CHANCES TO GET SOME CLOSE CALLS
            ' Scholarships start at 13 and lose one per current scholarship player with Experience
            ' below 4. Example: 9 such players leave 4.
            TeamList.Item(n).ScholarshipsAvail = 13
            'CALCULATES SCHOLARSHIPS USED
            For i = 1 To TeamList.Item(n).NumPlayers
                If TeamList.Item(n).GetCurrentPlayers(i) > 0 Then
                    If PlayerList.Item(TeamList.Item(n).GetCurrentPlayers(i)).Scholarship Then
                        If PlayerList.Item(TeamList.Item(n).GetCurrentPlayers(i)).Experience < 4 Then
                            TeamList.Item(n).ScholarshipsAvail = (TeamList.Item(n).ScholarshipsAvail - 1)
                        End If
                    End If
                End If
            Next i
            If TeamList.Item(n).NoScholYearsLeft > 0 Then TeamList.Item(n).ScholarshipsAvail = 0 'SEE IF CAN'T ADD SCHOLARSHIPS DUE TO SOME HORRIBLE ACTION IN PAST
            For i = 1 To 5
                TeamWork(n, i) = 0
                For l = 1 To TeamList.Item(n).NumPlayers
                    If TeamList.Item(n).GetCurrentPlayers(l) > 0 Then
                        Dim pptrTeam As clsPlayer = PlayerList.Item(TeamList.Item(n).GetCurrentPlayers(l))
                        If pptrTeam.Position = i And pptrTeam.Experience < 4 And pptrTeam.Credits > TeamWork(n, i) Then
                            TeamWork(n, i) = pptrTeam.Credits
                        End If
                        pptrTeam = Nothing
                    End If
                Next l
            Next i

            For i = 6 To 9
                TeamWork(n, i) = 0
                If TeamList.Item(n).GetDepthChart(i) > 0 Then
                    Dim pptrTeam As clsPlayer = PlayerList.Item(TeamList.Item(n).GetDepthChart(i))
                    If pptrTeam.Experience < 4 Then
                        TeamWork(n, i) = pptrTeam.Credits
                    End If
                    pptrTeam = Nothing
                End If
            Next i
        Next n

        For i = 1 To RecruitList.Count
            ' ParentInfluence 1 to 5 gives parents 0, 15, 30, 60 or 90 percent of the weight and
            ' the player the rest. Any other value leaves ParentBonus as the previous recruit set
            ' it, or 0 for the first.
            If RecruitList.Item(i).ParentInfluence = 1 Then
                ParentBonus = 0
            ElseIf RecruitList.Item(i).ParentInfluence = 2 Then
                ParentBonus = 15
            ElseIf RecruitList.Item(i).ParentInfluence = 3 Then
                ParentBonus = 30
            ElseIf RecruitList.Item(i).ParentInfluence = 4 Then
                ParentBonus = 60
            ElseIf RecruitList.Item(i).ParentInfluence = 5 Then
                ParentBonus = 90
            End If
            PlayerBonus = 100 - ParentBonus
            For n = 1 To TeamList.Count
                ' A team stays eligible only if all three tests below pass: the prestige tier for
                ' the recruit's potential, the same region as the recruit's home state, and a
                ' recruit SAT at least the team's minimum.
                AddInterest = True
                ParentPoint(n) = 0
                PlayerPoint(n) = 0
                ' Tiers: potential 930+ needs prestige 70+, 630–929 needs 55+ and 370–629 needs
                ' 45+. At 250–369 prestige 80+ is excluded, and below 250 prestige 70+ is
                ' excluded. Example: potential 700 passes with prestige 60 and fails with 50.
                If RecruitList.Item(i).CreditsPot >= 930 Then
                    If TeamArray(n).Prestige < 70 Then AddInterest = False
                ElseIf RecruitList.Item(i).CreditsPot >= 630 Then
                    If TeamArray(n).Prestige < 55 Then AddInterest = False
                ElseIf RecruitList.Item(i).CreditsPot >= 370 Then
                    If TeamArray(n).Prestige < 45 Then AddInterest = False
                ElseIf RecruitList.Item(i).CreditsPot >= 250 Then
                    If TeamArray(n).Prestige >= 80 Then
                        AddInterest = False
                    End If
                Else
                    If TeamArray(n).Prestige >= 70 Then
                        AddInterest = False
                    End If
                End If
                If GetRegionByGroup(RecruitList.Item(i).GetHomeState) <> GetRegionByGroup(TeamArray(n).State) Then
                    AddInterest = False
                End If
                'Only add the school if they make the SAT score requirement
                If RecruitList.Item(i).SAT < GetMinTestScore(TeamArray(n).TeamID) Then
                    AddInterest = False
                End If
                If AddInterest = True Then
                    ParentPoint(n) = 0
                    PlayerPoint(n) = 0
                    TotalPoint(n) = 0
                    ' MaxCreditCount is 10 if the recruit's potential beats the best underclassman
                    ' at his position. Otherwise it is 8, 6, 4 or 2 by the first of depth slots
                    ' 6–9 he beats, else 1. Example: potential 500 against a position best of 600
                    ' and slot 6 at 450 gives 8. TeamWork is indexed here by TeamID, not by n.
                    If RecruitList.Item(i).CreditsPot > TeamWork(TeamArray(n).TeamID, RecruitList.Item(i).Position) Then
                        MaxCreditCount = 10
                    ElseIf RecruitList.Item(i).CreditsPot > TeamWork(TeamArray(n).TeamID, 6) Then
                        MaxCreditCount = 8
                    ElseIf RecruitList.Item(i).CreditsPot > TeamWork(TeamArray(n).TeamID, 7) Then
                        MaxCreditCount = 6
                    ElseIf RecruitList.Item(i).CreditsPot > TeamWork(TeamArray(n).TeamID, 8) Then
                        MaxCreditCount = 4
                    ElseIf RecruitList.Item(i).CreditsPot > TeamWork(TeamArray(n).TeamID, 9) Then
                        MaxCreditCount = 2
                    Else
                        MaxCreditCount = 1
                    End If
                    ' ClassAcad is 10 for the team's own state, 6 for the same region and 1
                    ' otherwise.
                    If RecruitList.Item(i).GetHomeState() = TeamArray(n).State Then
                        ClassAcad = 10
                    ElseIf GetRegionByGroup(RecruitList.Item(i).GetHomeState()) = GetRegionByGroup(TeamArray(n).State) Then
                        ClassAcad = 6
                    Else
                        ClassAcad = 1
                    End If
                    ' Each of the five wants multiplies a team factor scaled to a set maximum:
                    ' academics/12 × 10, prestige/100 × 15, coach discipline/5 × 10,
                    ' MaxCreditCount/10 × 12, ClassAcad/10 × 8. Example: academics 6 gives 5 per
                    ' unit of want 1. Parents and player share the factors but use their own want
                    ' weights.
                    BonusPoint1 = RecruitList.Item(i).GetParentWants(1) * ((TeamArray(n).Academics / 12) * 10)
                    ParentPoint(n) = ParentPoint(n) + BonusPoint1
                    BonusPoint1 = RecruitList.Item(i).GetParentWants(2) * ((TeamArray(n).Prestige / 100) * 15)
                    ParentPoint(n) = ParentPoint(n) + BonusPoint1
                    BonusPoint1 = RecruitList.Item(i).GetParentWants(3) * ((TeamArray(n).CoachDI / 5) * 10)
                    ParentPoint(n) = ParentPoint(n) + BonusPoint1
                    BonusPoint1 = RecruitList.Item(i).GetParentWants(4) * ((MaxCreditCount / 10) * 12)
                    ParentPoint(n) = ParentPoint(n) + BonusPoint1
                    BonusPoint1 = RecruitList.Item(i).GetParentWants(5) * ((ClassAcad / 10) * 8)
                    ParentPoint(n) = ParentPoint(n) + BonusPoint1
                    BonusPoint2 = RecruitList.Item(i).GetPlayerWants(1) * ((TeamArray(n).Academics / 12) * 10)
                    PlayerPoint(n) = PlayerPoint(n) + BonusPoint2
                    BonusPoint2 = RecruitList.Item(i).GetPlayerWants(2) * ((TeamArray(n).Prestige / 100) * 15)
                    PlayerPoint(n) = PlayerPoint(n) + BonusPoint2
                    BonusPoint2 = RecruitList.Item(i).GetPlayerWants(3) * ((TeamArray(n).CoachDI / 5) * 10)
                    PlayerPoint(n) = PlayerPoint(n) + BonusPoint2
                    BonusPoint2 = RecruitList.Item(i).GetPlayerWants(4) * ((MaxCreditCount / 10) * 12)
                    PlayerPoint(n) = PlayerPoint(n) + BonusPoint2
                    BonusPoint2 = RecruitList.Item(i).GetPlayerWants(5) * ((ClassAcad / 10) * 8)
                    PlayerPoint(n) = PlayerPoint(n) + BonusPoint2
                    ' Example: ParentBonus 30, ParentPoint 50 and PlayerPoint 40 give 50 × 0.3 +
                    ' 40 × 0.7 = 43.
                    TotalPoint(n) = (ParentPoint(n) * (ParentBonus / 100)) + (PlayerPoint(n) * (PlayerBonus / 100))
                Else
                    ' -100 keeps ineligible teams below the HighPoint start of 0, so the ranking
                    ' below can never pick them.
                    TotalPoint(n) = -100
                End If
            Next n
            ' Picks the 20 highest-scoring teams one at a time and knocks each pick to -100. The
            ' level is Int(k / 2) + 1: k = 20 gives 11, k = 19 and 18 give 10, and so on down to k
            ' = 1 giving 1. When fewer than 20 teams score above 0, BestTeam stays 0 for the
            ' remaining passes and 0 is passed to SetInterest.
            For k = 20 To 1 Step -1
                HighPoint = 0
                BestTeam = 0
                For n = 1 To TeamList.Count
                    If TotalPoint(n) > HighPoint Then
                        HighPoint = TotalPoint(n)
                        BestTeam = n
                    End If
                Next n
                RecruitList.Item(i).SetInterest((Int(k / 2) + 1), BestTeam)
                TotalPoint(BestTeam) = -100

            Next k
            ' Top five by parent points alone. Ineligible teams hold 0 here, and the strict > test
            ' against a start of 0 means they are never chosen.
            For k = 1 To 5
                HighPoint = 0
                BestTeam = 0
                For n = 1 To TeamList.Count
                    If ParentPoint(n) > HighPoint Then
                        HighPoint = ParentPoint(n)
                        BestTeam = n
                    End If
                Next n
                RecruitList.Item(i).SetParentsTop(BestTeam, k)
                ParentPoint(BestTeam) = -100
            Next k

            ' The same selection gives the top ten by player points.
            For k = 1 To 10
                HighPoint = 0
                BestTeam = 0
                For n = 1 To TeamList.Count
                    If PlayerPoint(n) > HighPoint Then
                        HighPoint = PlayerPoint(n)
                        BestTeam = n
                    End If
                Next n
                RecruitList.Item(i).SetPlayerTop(BestTeam, k)
                PlayerPoint(BestTeam) = -100
            Next k
            ' Computer-run teams, by the same test as the camp choices, rate the recruit at once
            ' when he shows any interest in them.
            For n = 1 To TeamList.Count
                If TeamList.Item(n).HumanOwned = False Or League.AutoOffseason = True Or CoachList.Item(TeamList.Item(n).GetCoachID(1)).IsHuman = False Then
                    If RecruitList.Item(i).GetInterest(n) > 0 Then RateRecruit(TeamList.Item(n).TeamID, i, False)
                End If
            Next n
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next i

        'THIS SECTION SETS THE WATCH LIST FOR THE SCOUTING TO FOLLOW - WHEN THE RECRUITS ARE PROCESSED FOR SCOUTING WE SET THE PLAYERS TO WATCH DURING THE RES R PERIOD
        For n = 1 To TeamList.Count
            ' Watch lists are built for teams that are not human-owned, for any team when the
            ' league auto-runs, and for teams where neither the head coach nor the first assigned
            ' coach is human. That matches the assistant's duty described in the notice above.
            If TeamList.Item(n).HumanOwned = False Or League.AutoOffseason = True Or (CoachList.Item(TeamList.Item(n).GetCoachID(1)).IsHuman = False And CoachList.Item(TeamList.Item(n).GetCoachID(TeamList.Item(n).GetAssignedCoach(1))).IsHuman = False) Then
                tmpTeamID = 0
                ' A position is open when at most three underclass players there have credits
                ' below 930. Four such players close it, and a player at 930 or more is not
                ' counted.
                For tmpPosition = 1 To 5
                    ScoutLimitCount = 0
                    For i = 1 To TeamList.Item(n).NumPlayers
                        If TeamList.Item(n).GetCurrentPlayers(i) > 0 AndAlso PlayerList.Item(TeamList.Item(n).GetCurrentPlayers(i)).Position = tmpPosition And PlayerList.Item(TeamList.Item(n).GetCurrentPlayers(i)).Experience < 4 And PlayerList.Item(TeamList.Item(n).GetCurrentPlayers(i)).Credits < 930 Then
                            ScoutLimitCount = ScoutLimitCount + 1
                        End If
                    Next i
                    If ScoutLimitCount > 3 Then
                        OpenPositions(tmpPosition) = False
                    Else
                        OpenPositions(tmpPosition) = True
                    End If
                Next tmpPosition
                WatchCount = 0
                ' Starts with every recruit already showing interest in this team.
                For i = 1 To RecruitList.Count
                    If RecruitList.Item(i).GetInterest(TeamList.Item(n).TeamID) > 0 Then
                        WatchCount = WatchCount + 1
                        TmWatchList(WatchCount) = i
                        WchListScouted(WatchCount) = RecruitList.Item(i).ScoutedCredits(TeamList.Item(n).TeamID)
                    End If
                Next i
                ' Tops up to 50 with same-region recruits whose SAT is at most 100 under the
                ' minimum and whose potential is within (prestige sum / 10 + 1) × 200. A sum of 65
                ' gives 7.5 × 200 = 1500. Setting i to RecruitList.Count ends the loop once 50 is
                ' reached.
                If WatchCount < 50 Then
                    For i = 1 To RecruitList.Count
                        If WatchCount < 50 Then
                            If GetRegionByMatch(CStr(TeamList.Item(n).GetState), CStr(RecruitList.Item(i).GetHomeState)) Then
                                If RecruitList.Item(i).CreditsPot <= (Int(TeamList.Item(n).CurrentPrestige + TeamList.Item(n).HistoricalPrestige) / 10 + 1) * 200 And RecruitList.Item(i).SAT >= GetMinTestScore(TeamList.Item(n).TeamID) - 100 Then
                                    WatchCount = WatchCount + 1
                                    TmWatchList(WatchCount) = i
                                    WchListScouted(WatchCount) = RecruitList.Item(i).ScoutedCredits(TeamList.Item(n).TeamID)
                                End If
                            End If
                        Else
                            i = RecruitList.Count
                        End If
                    Next i
                End If

                ' Bubble sort with the highest scouted credits first, swapping index and score
                ' together.
                For i = 1 To WatchCount
                    For j = 1 To WatchCount - 1
                        If WchListScouted(j) < WchListScouted(j + 1) Then
                            tmpTeamID = TmWatchList(j)
                            TmWatchList(j) = TmWatchList(j + 1)
                            TmWatchList(j + 1) = tmpTeamID
                            k = WchListScouted(j)
                            WchListScouted(j) = WchListScouted(j + 1)
                            WchListScouted(j + 1) = k
                        End If
                    Next j
                Next i

                ' The list has up to 50 slots. The first pass takes, in sorted order, recruits at
                ' open positions or scouted at 930 or more.
                GoodListCount = 0
                'First We Add Only Those Players In Demand
                For i = 1 To WatchCount
                    If GoodListCount < 50 Then
                        If OpenPositions(RecruitList.Item(TmWatchList(i)).Position) = True Or WchListScouted(i) >= 930 Then
                            GoodListCount = GoodListCount + 1
                            TeamList.Item(n).SetWatchList(TmWatchList(i), GoodListCount)
                        End If
                    Else
                        i = WatchCount
                    End If
                Next i
                ' Ten or more from the first pass is enough. Otherwise the second pass appends the
                ' recruits the first pass skipped, still in sorted order and up to 50.
                If GoodListCount > 9 Then GoTo JumpTheFinal
                'Now We Get The Rest
                For i = 1 To WatchCount
                    If GoodListCount < 50 Then
                        If OpenPositions(RecruitList.Item(TmWatchList(i)).Position) = True Or WchListScouted(i) >= 930 Then
                        Else
                            GoodListCount = GoodListCount + 1
                            TeamList.Item(n).SetWatchList(TmWatchList(i), GoodListCount)
                        End If
                    Else
                        i = WatchCount
                    End If
                Next i
JumpTheFinal:
            End If
            ' Progress moves for every team, including those skipped above.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next n

    End Sub


    ''' <summary>
    ''' Reads the draft results file for the current save and credits coaches whose players were
    ''' taken. It then mails the first 60 rookies by credits to every human coach, deletes the file
    ''' and autosaves. It does nothing when the file is absent.
    ''' </summary>
    Private Sub MoveProRookies()

        Dim TotalPro As Short
        Dim DraftID(2000) As Short
        Dim DraftCreds(2000) As Integer
        Dim i, j As Short
        Dim TempPro As Short
        Dim TempCreds As Integer
        Dim ProDraft As String


        DBFileName = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\rookies.cbb"
        If fileExists(DBFileName) = True Then
            TotalPro = 0
            ' Opened read-only, unlike the mailbox files, which are opened for writing.
            DataBase = DAODBEngine_definst.OpenDatabase(DBFileName, True, True, ";pwd=YOUR_DB_PASSWORD")
            Data1 = DataBase.OpenRecordset("SELECT * FROM Rookies")

            ' Loads every rookie's ID and credits from index 1 on; the arrays hold up to 2000
            ' entries.
            Do Until Data1.EOF
                TotalPro = TotalPro + 1
                DraftID(TotalPro) = CShort(Data1.Fields("RookieID").Value)
                DraftCreds(TotalPro) = CInt(Data1.Fields("Credits").Value)
                Data1.MoveNext()
            Loop
            Data1.Close()
            ' Bubble sort by credits, highest first, keeping IDs paired; the mailed list follows
            ' this order.
            For j = 1 To TotalPro
                For i = 1 To TotalPro - 1
                    If DraftCreds(i) < DraftCreds(i + 1) Then
                        TempCreds = DraftCreds(i)
                        DraftCreds(i) = DraftCreds(i + 1)
                        DraftCreds(i + 1) = TempCreds
                        TempPro = DraftID(i)
                        DraftID(i) = DraftID(i + 1)
                        DraftID(i + 1) = TempPro
                    End If
                Next i
            Next j
            ProDraft = "The Professional Basketball Draft took place last night - here are the players that were selected." & vbCrLf & vbCrLf
            ' Each of the first 60 sorted rookies is read again by RookieID for name, school,
            ' position and drafting coach.
            For j = 1 To 60
                Data1 = DataBase.OpenRecordset("SELECT * FROM Rookies WHERE RookieID = " & DraftID(j))
                If Data1.Fields("CoachID").Value > 0 Then
                    ' A pick counts for the coach only when the stored CoachName matches the name
                    ' of the coach now at that ID, so the ID alone is not enough.
                    If CoachList.Item(Data1.Fields("CoachID").Value).GetFirstName & " " & CoachList.Item(Data1.Fields("CoachID").Value).GetLastName = Data1.Fields("CoachName").Value Then
                        CoachList.Item(Data1.Fields("CoachID").Value).DraftedPlayers = CoachList.Item(Data1.Fields("CoachID").Value).DraftedPlayers + 1
                    End If
                End If
                ' Each line reads rank, position, name and school, with rank 1 for the highest
                ' credits.
                ProDraft = ProDraft & j & ". " & ConvertPosition(Data1.Fields("Position").Value) & " " & Data1.Fields("PlayerName").Value & " (" & Data1.Fields("School").Value & ")" & vbCrLf
                Data1.Close()
            Next j
            DataBase.Close()

            ' Deleting the file means a later call finds nothing and skips the whole method.
            Kill(DBFileName)


            ' Every human coach in CoachList gets the same draft summary, dated one day before
            ' League.GameDate.
            For TempPro = 1 To CoachList.Count
                If CoachList.Item(TempPro).IsHuman = True Then
                    DBFileName = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TempPro).GetFirstName() & " " & CoachList.Item(TempPro).GetLastName() & ".coa"
                    DataBase = DAODBEngine_definst.OpenDatabase(DBFileName, True, False, ";pwd=YOUR_DB_PASSWORD")
                    Data1 = DataBase.OpenRecordset("Emails")
                    Data1.AddNew()
                    Data1.Fields("From").Value = "WSSN News Desk"
                    Data1.Fields("Subject").Value = "The " & League.SeasonID & " Pro Draft"
                    Data1.Fields("Message").Value = ProDraft
                    Data1.Fields("Day").Value = League.GameDate - 1
                    Data1.Fields("CoachID").Value = CoachList.Item(TempPro).CoachID
                    Data1.Fields("ActionNeeded").Value = 0
                    Data1.Fields("ActionTaken").Value = 0
                    Data1.Fields("Read").Value = 0
                    Data1.Fields("Player").Value = 0
                    Data1.Fields("TeamID").Value = CoachList.Item(TempPro).TeamID
                    Data1.Fields("Type").Value = "draft"
                    Data1.Update(1, False)
                    Data1.Close()
                    DataBase.Close()
                    If CoachList.Item(TempPro).CoachID = League.CoachLoaded Then
                        PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next TempPro

            'RUNS AUTO SAVE FOR COMISSIONER TO CREATE PLAYER DRAFT DOCUMENT
            frmPopup.Show()
            frmPopup.imgProgressBar.Width = 0
            frmPopup.imgProgressBar.Visible = True
            ' The save gets its own one-step progress bar, shown and closed around AutoSave.
            iProgress = 1
            iIncrements = 0
            PSDoevents()
            frmPopup.labMessage.Text = "Saving Association..."
            AutoSave()

            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
            frmPopup.Close()
        End If

    End Sub

End Class
