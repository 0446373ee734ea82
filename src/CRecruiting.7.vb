Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports DAO
Partial Public Class CRecruiting

    ''' <summary>
    ''' Records one staff contact with a recruit in the save of the team's human coach. A refusal
    ''' logs a fixed sentence. An accepted contact may reveal a parent want, a player want, interest
    ''' or a character trait into RecruitSkills. Every path then adds a dated RecruitNotes row.
    ''' TeamID and RecruitID must be valid keys of TeamList and RecruitList.
    ''' </summary>
    Private Sub Recruit_Contact_Player(ByVal Accepted As Boolean, ByVal TeamID As Short, ByVal RecruitID As Short)

        ' Holds "parent" or "parents" from NumParents and is spliced into every sentence the
        ' parents say, so the grammar follows the recruit's family size.
        Dim ParentList As String
        ' The spoken name of want topic 1..6. It is set from the same index that later picks the
        ' column, so the note and the stored column always name the same topic.
        Dim WantName As String
        ' Loop index for the want search over slots 1..6, and for the ranking searches over slots
        ' 1..5 (parents) or 1..10 (player).
        Dim TempVal As Short
        ' Percentage threshold compared with a 1..100 roll. It is derived from ParentInfluence on
        ' every accepted contact, so it never carries over between calls.
        Dim ParentChance2 As Short
        ' Starts True before each table scan and is reset to False before each membership loop, so
        ' neither of its two meanings carries into the other.
        Dim CWant As Boolean
        ' Holds the 1..100 parent roll first, then the topic roll: 1..10 when the parents speak,
        ' 1..14 otherwise. Later tests read whichever roll was stored last.
        Dim TempInt2 As Short
        ' Drawn on every non-parent accepted contact, even when the topic turns out to be a trait
        ' or the top want, where no phrasing choice reads it.
        Dim Want As Short
        ' Index 1..6 of the highest want found, or 0 when no want is above 0. It chooses both the
        ' spoken name and the column.
        Dim WantRank As Short
        ' Running maximum for the top-want search. Starting at 0 means only positive wants can
        ' win.
        Dim High As Short
        ' Value written to the chosen want column: a random value inside the true band, or the
        ' exact want in the top-want case.
        Dim TempPlay As Short
        ' Sentence saved as the note. It is always written to RecruitNotes at the end, whichever
        ' branch filled it.
        Dim TempText As String

        ' Only the team's first coach is checked first. The assigned coach below is tried only
        ' when the first is not human. If neither is human, nothing is recorded.
        If CoachList.Item(TeamList.Item(TeamID).GetCoachID(1)).IsHuman = True Then
            ' The save file is found by the coach's first and last name with a .coa extension
            ' under saves. Two human coaches with the same name would share one file. CoachFilePath, RecruitDb
            ' and RecruitRs are declared outside this method.
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamID).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(TeamID).GetCoachID(1)).GetLastName & ".coa"

            ' The second argument opens the file exclusively and the third leaves it writable. It
            ' stays open until the final Close.
            RecruitDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD")
            ' Opened on the whole table only to look for this recruit's row. Every row is read, so
            ' the cost grows with the number of recruits already stored in this save.
            RecruitRs = RecruitDb.OpenRecordset("RecruitSkills")
            ' Assumes there is no row until the scan finds a matching RecruitID.
            CWant = True
            ' Scans the whole table to find out whether this recruit already has a row. CWant True
            ' here means "no row yet, insert one"; the name is reused later with a different
            ' meaning.
            Do While RecruitRs.EOF = False
                ' Field.Value is compared with the Short late-bound, which Option Strict Off
                ' allows. The loop keeps reading after a match, so duplicate rows are still
                ' treated as one.
                If RecruitRs.Fields("RecruitID").Value = RecruitID Then
                    CWant = False
                End If
                ' Without MoveNext, EOF never turns True and the loop never ends.
                RecruitRs.MoveNext()
            Loop
            ' One recordset variable is reused throughout, so each use is closed before the next
            ' OpenRecordset replaces it.
            RecruitRs.Close()

            ' Cleared for each call, so a branch that sets no text saves an empty note rather than
            ' stale text.
            TempText = ""
            ' A refusal skips every RecruitSkills change. Only the note below is written.
            If Accepted = False Then
                ' No Rnd draw happens on the refusal path, so a refusal does not advance the
                ' random sequence.
                TempText = RecruitList.Item(RecruitID).GetFirstName & " says he has very little interest in coming to our school."
            Else

                If CWant = True Then
                    ' Reopened because the scan recordset was closed. AddNew needs an open,
                    ' updatable recordset on the table.
                    RecruitRs = RecruitDb.OpenRecordset("RecruitSkills")
                    ' Every column starts at 0 or False. The increments on TimesContacted and
                    ' PARControl below then add to a number, and unrevealed wants read as 0.
                    RecruitRs.AddNew()

                    ' The scouting columns through Athletic are zeroed so the new row starts
                    ' complete. This method never writes them again; it only writes the want,
                    ' _PAR, counter and unlock columns.
                    RecruitRs.Fields("TimesScouted").Value = 0
                    RecruitRs.Fields("Scoring").Value = 0
                    RecruitRs.Fields("Passing").Value = 0
                    RecruitRs.Fields("Handling").Value = 0
                    RecruitRs.Fields("Rebounding").Value = 0
                    RecruitRs.Fields("Defense").Value = 0
                    RecruitRs.Fields("Blocking").Value = 0
                    RecruitRs.Fields("Stealing").Value = 0
                    RecruitRs.Fields("InShooting").Value = 0
                    RecruitRs.Fields("OutShooting").Value = 0
                    RecruitRs.Fields("FTShooting").Value = 0
                    RecruitRs.Fields("Athletic").Value = 0
                    ' Player-want columns Academics through ConfPrestige follow the same 1..6
                    ' topic order as the WantName chains.
                    RecruitRs.Fields("Academics").Value = 0
                    RecruitRs.Fields("TeamPrestige").Value = 0
                    RecruitRs.Fields("Discipline").Value = 0
                    RecruitRs.Fields("PlayingTime").Value = 0
                    RecruitRs.Fields("Location").Value = 0
                    RecruitRs.Fields("ConfPrestige").Value = 0
                    ' The _PAR columns keep what the parents revealed apart from what the player
                    ' revealed, so one topic can hold two different estimates.
                    RecruitRs.Fields("Academics_PAR").Value = 0
                    RecruitRs.Fields("TeamPrestige_PAR").Value = 0
                    RecruitRs.Fields("Discipline_PAR").Value = 0
                    RecruitRs.Fields("PlayingTime_PAR").Value = 0
                    RecruitRs.Fields("Location_PAR").Value = 0
                    RecruitRs.Fields("ConfPrestige_PAR").Value = 0
                    ' Starts at 0 so the first contact in which the parents speak stores 1.
                    RecruitRs.Fields("PARControl").Value = 0
                    RecruitRs.Fields("TimesContacted").Value = 0
                    ' The flag starts False, and only the unlock test below sets it.
                    RecruitRs.Fields("PARInfoUnlocked").Value = False
                    ' This key is what the scan matches on later calls, so the next contact takes
                    ' the Edit path instead of inserting a second row.
                    RecruitRs.Fields("RecruitID").Value = RecruitID
                Else
                    ' Safe to Edit here because the scan above found a row for this RecruitID. The
                    ' ID is a Short, so the SQL text holds only digits.
                    RecruitRs = RecruitDb.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & (RecruitID))
                    ' Edit copies the matched row into the edit buffer. The Update after the topic
                    ' branches writes all the changes at once.
                    RecruitRs.Edit()
                End If

                ' This is counted only for accepted contacts. A refusal writes a note but leaves
                ' RecruitSkills untouched.
                RecruitRs.Fields("TimesContacted").Value = RecruitRs.Fields("TimesContacted").Value + 1

                ' ParentInfluence maps to a parent-contact chance: 2 → 10%, 3 → 30%, 4 → 60%, and
                ' anything higher → 90%. Below 2 the chance is -1, which no roll of 1..100 can
                ' meet, so the parents never speak.
                If RecruitList.Item(RecruitID).ParentInfluence >= 2 Then
                    ' Example: a ParentInfluence of 3 skips this test, matches the next one and
                    ' gives a 30 threshold.
                    If RecruitList.Item(RecruitID).ParentInfluence = 2 Then
                        ParentChance2 = 10
                    ElseIf RecruitList.Item(RecruitID).ParentInfluence = 3 Then
                        ParentChance2 = 30
                    ElseIf RecruitList.Item(RecruitID).ParentInfluence = 4 Then
                        ParentChance2 = 60
                    Else : ParentChance2 = 90
                    End If
                Else : ParentChance2 = -1
                End If
                ' The roll is 1..100, so ParentChance2 acts as a percentage. With ParentChance2 at
                ' 30, rolls 1–30 hit, a 30% chance.
                TempInt2 = Int(Rnd() * 100) + 1


                ' The unlock is one-way: it is never set back to False here. It happens when the
                ' parent roll hits, or on the fifth accepted contact even when the roll misses.
                ' TimesContacted was already incremented above, so the fifth contact unlocks
                ' itself. With ParentChance2 at -1, only the contact count can unlock.
                If TempInt2 <= ParentChance2 Or RecruitRs.Fields("TimesContacted").Value >= 5 Then
                    ' Setting the flag again on later calls writes True over True, so repeated
                    ' unlocks change nothing.
                    RecruitRs.Fields("PARInfoUnlocked").Value = True
                End If

                ' Only the roll decides who talks. A recruit unlocked by five contacts still gets
                ' a player or coach conversation unless this roll also hits.
                If TempInt2 <= ParentChance2 Then

                    ' Only exactly 1 gives the singular. Any other count, including 0, uses
                    ' "parents".
                    If RecruitList.Item(RecruitID).NumParents = 1 Then
                        ParentList = "parent"
                    Else : ParentList = "parents"
                    End If

                    ' PARControl counts the contacts in which the parents spoke, whichever topic
                    ' they gave.
                    RecruitRs.Fields("PARControl").Value = RecruitRs.Fields("PARControl").Value + 1
                    ' Roll 1..10 picks the parent topic. 1–6 reveals one want (60%), 7 reveals the
                    ' top want (10%), and 8–10 tells whether we are in the parents' top five
                    ' (30%). The earlier roll is no longer needed, so TempInt2 is reused.
                    TempInt2 = Int(Rnd() * 10) + 1
                    ' TempInt2 now holds the 1..10 topic roll, not the 1..100 parent roll.
                    If TempInt2 <= 6 Then

                        ' Topic 6 is reached by the final Else, so any value from 6 up reads as
                        ' conference prestige.
                        If TempInt2 = 1 Then
                            WantName = "academics"
                        ElseIf TempInt2 = 2 Then
                            WantName = "prestige"
                        ElseIf TempInt2 = 3 Then
                            WantName = "discipline"
                        ElseIf TempInt2 = 4 Then
                            WantName = "playing time"
                        ElseIf TempInt2 = 5 Then
                            WantName = "playing close to home"
                        Else : WantName = "conference prestige"
                        End If

                        ' A want outside 1 to 10 matches no branch. TempText then stays empty, and
                        ' TempPlay keeps its default 0, which is then written to the column.
                        If RecruitList.Item(RecruitID).GetParentWants(TempInt2) = 1 Then
                            ' A want of 1 is a band of one value, so the stored 1 is exact.
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is of no matter to them whatsoever."
                            TempPlay = 1

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) <= 3 Then
                            ' Example: a true want of 3 stores 2 or 3 at random, and the note
                            ' wording is the same either way.
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is not a major concern of theirs."
                            ' The stored value is a noisy estimate that stays within the true
                            ' band: a true 2 or 3 is saved as 2 or 3 at random. The bands are 1 →
                            ' 1, 2–3 → 2..3, 4–7 → 4..7, 8–9 → 8..9, and 10 → 10. For example, a
                            ' true 5 may be saved as 7.
                            TempPlay = Int(Rnd() * 2) + 2

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) <= 7 Then
                            ' Example: a true want of 6 lands here. Int(Rnd() * 4) is 0..3 because
                            ' Rnd is below 1, so 4..7 is stored.
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is a factor but not a major one to them."
                            TempPlay = Int(Rnd() * 4) + 4

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) <= 9 Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is a big factor in where their son will go to school."
                            ' Int(Rnd() * 2) is 0 or 1, giving 8 or 9.
                            TempPlay = Int(Rnd() * 2) + 8

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) = 10 Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is a top priority in selecting a school for their son."
                            ' The top band is a single value, so 10 is stored exactly.
                            TempPlay = 10

                        End If

                        ' TempInt2 still holds the 1..6 topic from the roll. The column written
                        ' therefore matches the WantName in the note.
                        If TempInt2 = 1 Then
                            ' The topic index, not the want value, picks the column. Example:
                            ' topic 1 with a true 6 writes a value from 4 to 7 into Academics_PAR.
                            RecruitRs.Fields("Academics_PAR").Value = TempPlay
                        ElseIf TempInt2 = 2 Then
                            RecruitRs.Fields("TeamPrestige_PAR").Value = TempPlay
                        ElseIf TempInt2 = 3 Then
                            RecruitRs.Fields("Discipline_PAR").Value = TempPlay
                        ElseIf TempInt2 = 4 Then
                            RecruitRs.Fields("PlayingTime_PAR").Value = TempPlay
                        ElseIf TempInt2 = 5 Then
                            RecruitRs.Fields("Location_PAR").Value = TempPlay
                        Else
                            RecruitRs.Fields("ConfPrestige_PAR").Value = TempPlay
                        End If
                    ElseIf TempInt2 = 7 Then

                        ' The search starts from 0, so any positive want beats the starting value.
                        WantRank = 0
                        ' Both search variables are reset on each call, so an earlier search never
                        ' leaks into this one.
                        High = 0
                        ' The strict > keeps the lowest index on a tie. If academics and location
                        ' are both 9, academics is reported. The exact value is stored, not a
                        ' banded estimate. If every want is 0 or less, WantRank stays 0 and the
                        ' Else branch reports conference prestige with 0.
                        For TempVal = 1 To 6
                            ' Example: parent wants 5, 9, 3, 9, 2, 7 give High 9 at slot 2, and
                            ' the 9 at slot 4 is not greater, so slot 2 stays.
                            If RecruitList.Item(RecruitID).GetParentWants(TempVal) > High Then
                                ' The getter is called a second time to copy the winning value.
                                ' Both calls are expected to return the same number.
                                High = RecruitList.Item(RecruitID).GetParentWants(TempVal)
                                WantRank = TempVal
                            End If
                        Next TempVal
                        ' The exact maximum is stored, unlike the one-want topic, which stores a
                        ' band estimate.
                        TempPlay = High

                        ' A WantRank of 0 matches none of the numbered tests and falls to the
                        ' Else, together with rank 6.
                        If WantRank = 1 Then
                            WantName = "academics"
                            RecruitRs.Fields("Academics_PAR").Value = TempPlay
                        ElseIf WantRank = 2 Then
                            WantName = "prestige"
                            RecruitRs.Fields("TeamPrestige_PAR").Value = TempPlay
                        ElseIf WantRank = 3 Then
                            WantName = "discipline"
                            RecruitRs.Fields("Discipline_PAR").Value = TempPlay
                        ElseIf WantRank = 4 Then
                            WantName = "playing time"
                            RecruitRs.Fields("PlayingTime_PAR").Value = TempPlay
                        ElseIf WantRank = 5 Then
                            WantName = "playing close to home"
                            RecruitRs.Fields("Location_PAR").Value = TempPlay

                        Else
                            WantName = "conference prestige"
                            RecruitRs.Fields("ConfPrestige_PAR").Value = TempPlay
                        End If

                        ' This sentence gives no band wording, so the strength of the top want is
                        ' visible only in the stored column.
                        TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is their top concern about any school."
                    Else
                        ' CWant is reused here. It now means "our team is in the parents' top
                        ' five", and only membership counts, not position.
                        CWant = False
                        ' All five slots are checked with no early exit, so a team listed more
                        ' than once gives the same result.
                        For TempVal = 1 To 5
                            ' Each parents-top slot is compared with TeamID, so the slots are read
                            ' as team IDs.
                            If RecruitList.Item(RecruitID).GetParentsTop(TempVal) = TeamID Then
                                CWant = True
                            End If
                        Next TempVal

                        If CWant = True Then
                            ' Only membership is reported. Rank 1 and rank 5 produce the same
                            ' sentence.
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that they would love to send their son to play in our program."
                        Else
                            ' Nothing is written to RecruitSkills on this topic, so only the note
                            ' records the answer.
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that they felt we were not the right school for their son."
                        End If

                    End If

                Else


                    ' Roll 1..14 picks the topic. 1–6 is one want (6 in 14), 7 is the top want (1
                    ' in 14), and 8–10 is the top-ten check (3 in 14). 11 is personality, 12 is
                    ' durability, and 13–14 is work ethic (2 in 14).
                    TempInt2 = Int(Rnd() * 14) + 1
                    ' Want only chooses one of five phrasings. It never changes what is stored.
                    Want = Int(Rnd() * 5) + 1

                    ' Topics 1..6 reveal a player want into the columns without the _PAR suffix.
                    If TempInt2 <= 6 Then

                        ' The order 1..6 is shared by WantName, GetPlayerWants, GetParentWants and
                        ' the column chosen below. Reordering one list without the others makes
                        ' the note and the stored value disagree.
                        If TempInt2 = 1 Then
                            ' The name order here has to match the column order in the If chain
                            ' after the band tests.
                            WantName = "academics"
                        ElseIf TempInt2 = 2 Then
                            WantName = "prestige"
                        ElseIf TempInt2 = 3 Then
                            WantName = "discipline"
                        ElseIf TempInt2 = 4 Then
                            WantName = "playing time"
                        ElseIf TempInt2 = 5 Then
                            WantName = "playing close to home"
                        Else : WantName = "conference prestige"
                        End If

                        ' A want outside 1 to 10 matches no branch. The note stays empty, and 0 is
                        ' written to the column below.
                        If RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) = 1 Then
                            ' Want 1..5 each picks one wording, and every wording carries the same
                            ' meaning for the band.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is of no matter to him whatsoever."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that he doesn't care at all about " & WantName & "."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " did not seem interested at all in talking about " & WantName & "."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " had nothing to say about the importance of " & WantName & " to him."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is the least of his concerns."
                            End If

                            ' Exact, because band 1 holds a single value.
                            TempPlay = 1

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) <= 3 Then
                            ' Any want from 2 to 3 reaches here. Values of 1 were caught above,
                            ' and values of 0 or below also fall in here because <= 3 holds for
                            ' them.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is not a major concern of his."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a very small factor in his decision."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " didn't seem to care much when asked about " & WantName & "."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " seemed pretty uninterested in " & WantName & "."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is not going to be a deciding factor for him."
                            End If

                            ' Same banding as the parent branch: Int(Rnd() * 2) + 2 yields 2 or 3,
                            ' so the saved value only places the true want within its band.
                            TempPlay = Int(Rnd() * 2) + 2

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) <= 7 Then

                            ' Example: a true want of 5 with Want at 3 gives the "gave some
                            ' indication" sentence and stores 4, 5, 6 or 7.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a factor but not a major one to him."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " will play at least a small role in his decision."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " gave some indication that " & WantName & " would be a factor for him."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " was willing to talk about " & WantName & " for a bit. Seems like that is of at least some importance."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that " & WantName & " is something that is somewhat important to him."
                            End If

                            ' Int(Rnd() * 4) + 4 spans 4..7, the full width of this band.
                            TempPlay = Int(Rnd() * 4) + 4

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) <= 9 Then
                            ' Wants of 8 or 9 reach here. The five phrasings all describe a strong
                            ' factor.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a big factor in where he will go to school."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that " & WantName & " is very important to him."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " was very clear that " & WantName & " is a top priority to him."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " continued to mention how important " & WantName & " is to him."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " made it clear that " & WantName & " is a huge factor for him."
                            End If

                            ' Stores 8 or 9 at random, whichever of the two is true.
                            TempPlay = Int(Rnd() * 2) + 8

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) = 10 Then
                            ' Only exactly 10 matches here. A value above 10 matches no branch at
                            ' all.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a top priority in selecting a school."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said there was nothing more important than " & WantName & " to him."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that " & WantName & " is his biggest factor in picking a school."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " was extremely interested and willing to talk about " & WantName & "."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is the number one factor for him."
                            End If
                            ' Stored exactly, like band 1.
                            TempPlay = 10

                        End If

                        ' The column is overwritten, not accumulated. A later reveal of the same
                        ' want replaces the earlier estimate with a new random one from the same
                        ' band.
                        If TempInt2 = 1 Then
                            ' Example: topic 4 with a true want of 9 writes 8 or 9 into
                            ' PlayingTime and reports "playing time" in the note.
                            RecruitRs.Fields("Academics").Value = TempPlay
                        ElseIf TempInt2 = 2 Then
                            RecruitRs.Fields("TeamPrestige").Value = TempPlay
                        ElseIf TempInt2 = 3 Then
                            RecruitRs.Fields("Discipline").Value = TempPlay
                        ElseIf TempInt2 = 4 Then
                            RecruitRs.Fields("PlayingTime").Value = TempPlay
                        ElseIf TempInt2 = 5 Then
                            RecruitRs.Fields("Location").Value = TempPlay
                        Else
                            RecruitRs.Fields("ConfPrestige").Value = TempPlay
                        End If

                    ElseIf TempInt2 = 7 Then

                        ' The player search mirrors the parent search but reads GetPlayerWants and
                        ' writes the columns without the _PAR suffix.
                        WantRank = 0
                        High = 0
                        ' Ties keep the lowest slot, because only a strictly larger want replaces
                        ' High.
                        For TempVal = 1 To 6
                            ' Example: player wants 2, 10, 4, 10, 1, 3 give WantRank 2 and High
                            ' 10, so prestige is reported and TeamPrestige is set to 10.
                            If RecruitList.Item(RecruitID).GetPlayerWants(TempVal) > High Then
                                High = RecruitList.Item(RecruitID).GetPlayerWants(TempVal)
                                WantRank = TempVal
                            End If
                        Next TempVal
                        ' This overwrites any banded estimate already stored for this column with
                        ' the exact value.
                        TempPlay = High

                        ' When every want is 0 or less, rank 0 falls to the Else and writes 0 into
                        ' ConfPrestige.
                        If WantRank = 1 Then
                            WantName = "academics"
                            RecruitRs.Fields("Academics").Value = TempPlay
                        ElseIf WantRank = 2 Then
                            WantName = "prestige"
                            RecruitRs.Fields("TeamPrestige").Value = TempPlay
                        ElseIf WantRank = 3 Then
                            WantName = "discipline"
                            RecruitRs.Fields("Discipline").Value = TempPlay
                        ElseIf WantRank = 4 Then
                            WantName = "playing time"
                            RecruitRs.Fields("PlayingTime").Value = TempPlay
                        ElseIf WantRank = 5 Then
                            WantName = "playing close to home"
                            RecruitRs.Fields("Location").Value = TempPlay

                        Else
                            WantName = "conference prestige"
                            RecruitRs.Fields("ConfPrestige").Value = TempPlay
                        End If

                        ' The sentence names only the topic. Its strength goes to the column, not
                        ' the note.
                        TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is his top concern about any school."
                    ElseIf TempInt2 <= 10 Then
                        ' CWant is reused here. It now means "our team is among the player's top
                        ' ten"; the rank is not revealed.
                        CWant = False
                        ' Ten slots are checked here, twice the span of the parents' list.
                        For TempVal = 1 To 10
                            ' Slots are compared with TeamID, so each slot holds a team ID. Any
                            ' match sets CWant.
                            If RecruitList.Item(RecruitID).GetPlayerTop(TempVal) = TeamID Then
                                CWant = True
                            End If
                        Next TempVal

                        ' Nothing is stored in RecruitSkills on this topic. The answer lives only
                        ' in the note.
                        If CWant = True Then
                            ' The five positive wordings differ only in tone. None of them reveals
                            ' the rank.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that he is considering our program."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that we're in the running for him."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " hinted that we've at least got a shot at him."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said we're in his top ten but didn't say where."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that we're on his short list."
                            End If
                        Else
                            ' The five negative wordings all mean the team is absent from slots
                            ' 1..10.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that he's looking at a few other schools ahead of us."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that we're not in the running right now."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " didn't give us any indication that he's even considering us."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " basically said we're wasting our time calling right now."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " made it clear we are not in his top ten right now."
                            End If

                        End If
                    ElseIf TempInt2 = 11 Then
                        ' The three ranges (≤30, 31–70, >70) are disjoint and cover every value,
                        ' so exactly one sentence is chosen. The same cut-offs are used for
                        ' Durability and WorkEthic.
                        If RecruitList.Item(RecruitID).Personality <= 30 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's had some attitude and discipline problems with him."
                        ' The middle range needs both bounds. Without the lower bound, a low
                        ' Personality would match this test too, and its sentence would replace
                        ' the one from the line above.
                        If RecruitList.Item(RecruitID).Personality > 30 And RecruitList.Item(RecruitID).Personality <= 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's not a leader but doesn't cause problems either."
                        ' Example: Personality 71 passes only this test. Personality 70 passes
                        ' only the middle test.
                        If RecruitList.Item(RecruitID).Personality > 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's a great leader on and off the court."
                    ElseIf TempInt2 = 12 Then
                        ' Durability uses the same three ranges. Only the note records the trait;
                        ' no column is written.
                        If RecruitList.Item(RecruitID).Durability <= 30 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's been known to have some recurring injury problems."
                        ' A Durability of 30 goes to the low sentence and 31 to this one.
                        If RecruitList.Item(RecruitID).Durability > 30 And RecruitList.Item(RecruitID).Durability <= 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he doesn't have many problems with injuries."
                        ' Above 70 gives the best report on durability.
                        If RecruitList.Item(RecruitID).Durability > 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he rarely ever missed even a day of practice."
                    ElseIf TempInt2 <= 14 Then
                        ' Topic rolls 13 and 14 both reach here, which doubles the chance of a
                        ' work-ethic report.
                        If RecruitList.Item(RecruitID).WorkEthic <= 30 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's a talented player but could work harder."
                        ' A WorkEthic from 31 to 70 gives the middle sentence.
                        If RecruitList.Item(RecruitID).WorkEthic > 30 And RecruitList.Item(RecruitID).WorkEthic <= 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's a hard working kid."
                        ' Above 70 gives the strongest sentence on work ethic.
                        If RecruitList.Item(RecruitID).WorkEthic > 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's got a tremendous work ethic."
                    End If

                End If

                ' Update writes the pending AddNew or Edit. It has to come before Close.
                RecruitRs.Update()
                ' The recordset is closed here only on the accepted path. On a refusal the scan
                ' recordset was already closed and no other was opened.
                RecruitRs.Close()
            End If


            ' A note is added on every call for a human coach: refused, accepted, or with empty
            ' text when no branch set it. Each call adds a new row; none is replaced.
            RecruitRs = RecruitDb.OpenRecordset("RecruitNotes")
            ' A fresh note row is inserted each time. RecruitNotes may hold many rows for one
            ' RecruitID.
            RecruitRs.AddNew()

            ' The RecruitID links the note to the recruit, in the same way as the RecruitSkills
            ' row.
            RecruitRs.Fields("RecruitID").Value = RecruitID
            ' The note is stamped with the in-game date, not the system clock.
            RecruitRs.Fields("Date").Value = League.GameDate
            ' TempText may be a refusal, an accepted-contact sentence or "".
            RecruitRs.Fields("Note").Value = TempText

            ' Update writes the new note row. Skipping it would drop the note when the recordset
            ' is closed.
            RecruitRs.Update()
            ' The note recordset is closed before the database, so no open recordset remains on
            ' RecruitDb.
            RecruitRs.Close()
            ' The save file is opened and closed within this call, so each contact reopens it and
            ' sees the writes of earlier calls.
            RecruitDb.Close()

        ElseIf CoachList.Item(TeamList.Item(TeamID).GetCoachID(TeamList.Item(TeamID).GetAssignedCoach(1))).IsHuman = True Then

            ' Same steps as above, against the save of the coach at GetAssignedCoach(1). A change
            ' to one branch has to be made to both.
            CoachFilePath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(TeamID).GetCoachID(TeamList.Item(TeamID).GetAssignedCoach(1))).GetFirstName & " " & CoachList.Item(TeamList.Item(TeamID).GetCoachID(TeamList.Item(TeamID).GetAssignedCoach(1))).GetLastName & ".coa"

            ' The file path comes from the coach in the slot that GetAssignedCoach(1) returns. The
            ' rest of this branch repeats the first branch step by step.
            RecruitDb = DAODBEngine_definst.OpenDatabase(CoachFilePath, True, False, ";pwd=DB_PASSWORD")
            ' The whole table is read again just to learn whether the recruit already has a row in
            ' this coach's file.
            RecruitRs = RecruitDb.OpenRecordset("RecruitSkills")
            CWant = True
            ' Every row is read with no early exit. A match anywhere clears CWant.
            Do While RecruitRs.EOF = False
                ' The comparison is late-bound under Option Strict Off, as in the first branch.
                If RecruitRs.Fields("RecruitID").Value = RecruitID Then
                    CWant = False
                End If
                ' Advancing the cursor is what lets the loop reach EOF and stop.
                RecruitRs.MoveNext()
            Loop
            ' Closed so the same variable can be reopened for either AddNew or Edit.
            RecruitRs.Close()

            ' Cleared so this call's note never carries over text from an earlier call.
            TempText = ""
            ' A refusal writes only the note; nothing in RecruitSkills changes.
            If Accepted = False Then
                TempText = RecruitList.Item(RecruitID).GetFirstName & " says he has very little interest in coming to our school."
            Else


                ' CWant True means the scan found no row for this recruit, so one is inserted with
                ' every column zeroed.
                If CWant = True Then
                    ' Reopened on the whole table, because AddNew needs an updatable recordset.
                    RecruitRs = RecruitDb.OpenRecordset("RecruitSkills")
                    RecruitRs.AddNew()

                    ' The scouting columns are zeroed to complete the new row. This method never
                    ' writes them again.
                    RecruitRs.Fields("TimesScouted").Value = 0
                    RecruitRs.Fields("Scoring").Value = 0
                    RecruitRs.Fields("Passing").Value = 0
                    RecruitRs.Fields("Handling").Value = 0
                    RecruitRs.Fields("Rebounding").Value = 0
                    RecruitRs.Fields("Defense").Value = 0
                    RecruitRs.Fields("Blocking").Value = 0
                    RecruitRs.Fields("Stealing").Value = 0
                    RecruitRs.Fields("InShooting").Value = 0
                    RecruitRs.Fields("OutShooting").Value = 0
                    RecruitRs.Fields("FTShooting").Value = 0
                    RecruitRs.Fields("Athletic").Value = 0
                    ' The player-want columns follow the same 1..6 topic order as the names below.
                    RecruitRs.Fields("Academics").Value = 0
                    RecruitRs.Fields("TeamPrestige").Value = 0
                    RecruitRs.Fields("Discipline").Value = 0
                    RecruitRs.Fields("PlayingTime").Value = 0
                    RecruitRs.Fields("Location").Value = 0
                    RecruitRs.Fields("ConfPrestige").Value = 0
                    ' The parent-reported columns are kept apart from the player's own.
                    RecruitRs.Fields("Academics_PAR").Value = 0
                    RecruitRs.Fields("TeamPrestige_PAR").Value = 0
                    RecruitRs.Fields("Discipline_PAR").Value = 0
                    RecruitRs.Fields("PlayingTime_PAR").Value = 0
                    RecruitRs.Fields("Location_PAR").Value = 0
                    RecruitRs.Fields("ConfPrestige_PAR").Value = 0
                    ' Zero, so the first time the parents speak PARControl becomes 1.
                    RecruitRs.Fields("PARControl").Value = 0
                    RecruitRs.Fields("TimesContacted").Value = 0
                    ' Starts locked, and only the unlock test can set it.
                    RecruitRs.Fields("PARInfoUnlocked").Value = False
                    ' The key that later scans match, so the next contact takes the Edit path.
                    RecruitRs.Fields("RecruitID").Value = RecruitID
                Else
                    ' RecruitID is a Short, so the filter text holds only its digits.
                    RecruitRs = RecruitDb.OpenRecordset("SELECT * FROM RecruitSkills WHERE RecruitID = " & (RecruitID))
                    ' Puts the found row into edit mode. The Update near the end of this block
                    ' writes the changes.
                    RecruitRs.Edit()
                End If

                ' Counted before the unlock check below, so the fifth accepted contact unlocks
                ' parent info.
                RecruitRs.Fields("TimesContacted").Value = RecruitRs.Fields("TimesContacted").Value + 1

                ' 2 → 10%, 3 → 30%, 4 → 60%, higher → 90%. Below 2 the chance is -1, so the
                ' parents never speak.
                If RecruitList.Item(RecruitID).ParentInfluence >= 2 Then
                    ' Example: a ParentInfluence of 5 or more skips the 2, 3 and 4 tests and gets
                    ' 90.
                    If RecruitList.Item(RecruitID).ParentInfluence = 2 Then
                        ParentChance2 = 10
                    ElseIf RecruitList.Item(RecruitID).ParentInfluence = 3 Then
                        ParentChance2 = 30
                    ElseIf RecruitList.Item(RecruitID).ParentInfluence = 4 Then
                        ParentChance2 = 60
                    Else : ParentChance2 = 90
                    End If
                Else : ParentChance2 = -1
                End If
                ' Int(Rnd() * 100) + 1 gives 1..100, so the threshold reads as a percentage.
                TempInt2 = Int(Rnd() * 100) + 1

                ' The unlock is one-way: either a hit on the parent roll or the fifth contact sets
                ' it.
                If TempInt2 <= ParentChance2 Or RecruitRs.Fields("TimesContacted").Value >= 5 Then
                    ' It stays True on every later call, because nothing here sets it back to
                    ' False.
                    RecruitRs.Fields("PARInfoUnlocked").Value = True
                End If

                ' Only the roll decides whether the parents speak. The contact count plays no part
                ' here.
                If TempInt2 <= ParentChance2 Then

                    ' Only exactly one parent gives the singular wording.
                    If RecruitList.Item(RecruitID).NumParents = 1 Then
                        ParentList = "parent"
                    Else : ParentList = "parents"
                    End If

                    ' Counts only the contacts in which the parents spoke.
                    RecruitRs.Fields("PARControl").Value = RecruitRs.Fields("PARControl").Value + 1
                    ' 1–6 one want, 7 the top want, 8–10 the top-five check.
                    TempInt2 = Int(Rnd() * 10) + 1
                    ' Topics 1..6 reveal one parent want.
                    If TempInt2 <= 6 Then

                        ' The last Else catches topic 6, conference prestige.
                        If TempInt2 = 1 Then
                            WantName = "academics"
                        ElseIf TempInt2 = 2 Then
                            WantName = "prestige"
                        ElseIf TempInt2 = 3 Then
                            WantName = "discipline"
                        ElseIf TempInt2 = 4 Then
                            WantName = "playing time"
                        ElseIf TempInt2 = 5 Then
                            WantName = "playing close to home"
                        Else : WantName = "conference prestige"
                        End If

                        ' Bands: 1, 2–3, 4–7, 8–9, 10. A value outside 1..10 leaves the note
                        ' empty.
                        If RecruitList.Item(RecruitID).GetParentWants(TempInt2) = 1 Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is of no matter to them whatsoever."
                            ' Exact, because the band holds a single value.
                            TempPlay = 1

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) <= 3 Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is not a major concern of theirs."
                            ' Saved as 2 or 3 at random for a true 2 or 3.
                            TempPlay = Int(Rnd() * 2) + 2

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) <= 7 Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is a factor but not a major one to them."
                            ' Stores 4..7 for any true want from 4 to 7.
                            TempPlay = Int(Rnd() * 4) + 4

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) <= 9 Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is a big factor in where their son will go to school."
                            ' Stores 8 or 9 for a true 8 or 9.
                            TempPlay = Int(Rnd() * 2) + 8

                        ElseIf RecruitList.Item(RecruitID).GetParentWants(TempInt2) = 10 Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is a top priority in selecting a school for their son."
                            ' Exact, because 10 is its own band.
                            TempPlay = 10

                        End If

                        ' The topic index picks the _PAR column, so the column always matches
                        ' WantName.
                        If TempInt2 = 1 Then
                            RecruitRs.Fields("Academics_PAR").Value = TempPlay
                        ElseIf TempInt2 = 2 Then
                            RecruitRs.Fields("TeamPrestige_PAR").Value = TempPlay
                        ElseIf TempInt2 = 3 Then
                            RecruitRs.Fields("Discipline_PAR").Value = TempPlay
                        ElseIf TempInt2 = 4 Then
                            RecruitRs.Fields("PlayingTime_PAR").Value = TempPlay
                        ElseIf TempInt2 = 5 Then
                            RecruitRs.Fields("Location_PAR").Value = TempPlay
                        Else
                            RecruitRs.Fields("ConfPrestige_PAR").Value = TempPlay
                        End If
                    ElseIf TempInt2 = 7 Then

                        ' Reset on each call so the search starts fresh.
                        WantRank = 0
                        High = 0
                        ' Ties keep the lowest index. If every want is 0 or less, conference
                        ' prestige is reported with 0.
                        For TempVal = 1 To 6
                            ' Only a strictly greater want replaces the current best.
                            If RecruitList.Item(RecruitID).GetParentWants(TempVal) > High Then
                                High = RecruitList.Item(RecruitID).GetParentWants(TempVal)
                                WantRank = TempVal
                            End If
                        Next TempVal
                        ' The exact top value is stored, not a band.
                        TempPlay = High

                        ' A WantRank of 0 falls to the Else, like rank 6.
                        If WantRank = 1 Then
                            WantName = "academics"
                            RecruitRs.Fields("Academics_PAR").Value = TempPlay
                        ElseIf WantRank = 2 Then
                            WantName = "prestige"
                            RecruitRs.Fields("TeamPrestige_PAR").Value = TempPlay
                        ElseIf WantRank = 3 Then
                            WantName = "discipline"
                            RecruitRs.Fields("Discipline_PAR").Value = TempPlay
                        ElseIf WantRank = 4 Then
                            WantName = "playing time"
                            RecruitRs.Fields("PlayingTime_PAR").Value = TempPlay
                        ElseIf WantRank = 5 Then
                            WantName = "playing close to home"
                            RecruitRs.Fields("Location_PAR").Value = TempPlay

                        Else
                            WantName = "conference prestige"
                            RecruitRs.Fields("ConfPrestige_PAR").Value = TempPlay
                        End If

                        ' Names the parents' top topic. Its strength is stored only in the column.
                        TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that " & WantName & " is their top concern about any school."
                    Else
                        ' CWant now means our team is in the parents' top five.
                        CWant = False
                        ' All five parent slots are scanned with no early exit.
                        For TempVal = 1 To 5
                            ' Slot values are compared with TeamID.
                            If RecruitList.Item(RecruitID).GetParentsTop(TempVal) = TeamID Then
                                CWant = True
                            End If
                        Next TempVal

                        ' Membership alone picks the sentence.
                        If CWant = True Then
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that they would love to send their son to play in our program."
                        Else
                            TempText = RecruitList.Item(RecruitID).GetFirstName & "'s " & ParentList & " said that they felt we were not the right school for their son."
                        End If

                    End If

                Else


                    ' 1–6 want, 7 top want, 8–10 top ten, 11 personality, 12 durability, 13–14
                    ' work ethic.
                    TempInt2 = Int(Rnd() * 14) + 1
                    ' Picks one of five wordings where a want or ranking topic uses them.
                    Want = Int(Rnd() * 5) + 1

                    ' Topics 1..6 reveal one of the player's own wants.
                    If TempInt2 <= 6 Then

                        ' Same topic order as the column chain further below.
                        If TempInt2 = 1 Then
                            WantName = "academics"
                        ElseIf TempInt2 = 2 Then
                            WantName = "prestige"
                        ElseIf TempInt2 = 3 Then
                            WantName = "discipline"
                        ElseIf TempInt2 = 4 Then
                            WantName = "playing time"
                        ElseIf TempInt2 = 5 Then
                            WantName = "playing close to home"
                        Else : WantName = "conference prestige"
                        End If

                        ' Each band has five wordings chosen by Want.
                        If RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) = 1 Then
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is of no matter to him whatsoever."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that he doesn't care at all about " & WantName & "."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " did not seem interested at all in talking about " & WantName & "."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " had nothing to say about the importance of " & WantName & " to him."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is the least of his concerns."
                            End If

                            ' Exact for band 1.
                            TempPlay = 1

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) <= 3 Then
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is not a major concern of his."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a very small factor in his decision."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " didn't seem to care much when asked about " & WantName & "."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " seemed pretty uninterested in " & WantName & "."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is not going to be a deciding factor for him."
                            End If

                            ' Saved as 2 or 3 at random for a true 2 or 3.
                            TempPlay = Int(Rnd() * 2) + 2

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) <= 7 Then

                            ' Wants from 4 to 7 use the "somewhat important" wordings.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a factor but not a major one to him."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " will play at least a small role in his decision."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " gave some indication that " & WantName & " would be a factor for him."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " was willing to talk about " & WantName & " for a bit. Seems like that is of at least some importance."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that " & WantName & " is something that is somewhat important to him."
                            End If

                            ' Int(Rnd() * 4) + 4 gives 4..7.
                            TempPlay = Int(Rnd() * 4) + 4

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) <= 9 Then
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a big factor in where he will go to school."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that " & WantName & " is very important to him."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " was very clear that " & WantName & " is a top priority to him."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " continued to mention how important " & WantName & " is to him."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " made it clear that " & WantName & " is a huge factor for him."
                            End If

                            ' 8 or 9 at random.
                            TempPlay = Int(Rnd() * 2) + 8

                        ElseIf RecruitList.Item(RecruitID).GetPlayerWants(TempInt2) = 10 Then
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is a top priority in selecting a school."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said there was nothing more important than " & WantName & " to him."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that " & WantName & " is his biggest factor in picking a school."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " was extremely interested and willing to talk about " & WantName & "."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is the number one factor for him."
                            End If
                            ' Exact for the top band.
                            TempPlay = 10

                        End If

                        ' The column is overwritten, not accumulated.
                        If TempInt2 = 1 Then
                            ' Example: topic 1 with a true 2 writes 2 or 3 into Academics.
                            RecruitRs.Fields("Academics").Value = TempPlay
                        ElseIf TempInt2 = 2 Then
                            RecruitRs.Fields("TeamPrestige").Value = TempPlay
                        ElseIf TempInt2 = 3 Then
                            RecruitRs.Fields("Discipline").Value = TempPlay
                        ElseIf TempInt2 = 4 Then
                            RecruitRs.Fields("PlayingTime").Value = TempPlay
                        ElseIf TempInt2 = 5 Then
                            RecruitRs.Fields("Location").Value = TempPlay
                        Else
                            RecruitRs.Fields("ConfPrestige").Value = TempPlay
                        End If

                    ElseIf TempInt2 = 7 Then

                        ' Search state is cleared before scanning the player wants.
                        WantRank = 0
                        High = 0
                        ' Ties keep the lowest index, and the exact value is stored.
                        For TempVal = 1 To 6
                            ' Example: wants 7, 7, 3, 1, 6, 2 give slot 1, academics, stored as 7.
                            If RecruitList.Item(RecruitID).GetPlayerWants(TempVal) > High Then
                                High = RecruitList.Item(RecruitID).GetPlayerWants(TempVal)
                                WantRank = TempVal
                            End If
                        Next TempVal
                        ' This replaces any earlier banded estimate in the column with the exact
                        ' value.
                        TempPlay = High

                        ' Rank 0, when no want is positive, reports conference prestige.
                        If WantRank = 1 Then
                            WantName = "academics"
                            RecruitRs.Fields("Academics").Value = TempPlay
                        ElseIf WantRank = 2 Then
                            WantName = "prestige"
                            RecruitRs.Fields("TeamPrestige").Value = TempPlay
                        ElseIf WantRank = 3 Then
                            WantName = "discipline"
                            RecruitRs.Fields("Discipline").Value = TempPlay
                        ElseIf WantRank = 4 Then
                            WantName = "playing time"
                            RecruitRs.Fields("PlayingTime").Value = TempPlay
                        ElseIf WantRank = 5 Then
                            WantName = "playing close to home"
                            RecruitRs.Fields("Location").Value = TempPlay

                        Else
                            WantName = "conference prestige"
                            RecruitRs.Fields("ConfPrestige").Value = TempPlay
                        End If

                        ' Names the player's top topic. The strength goes only to the column.
                        TempText = RecruitList.Item(RecruitID).GetFirstName & " said that " & WantName & " is his top concern about any school."
                    ElseIf TempInt2 <= 10 Then
                        ' CWant now means our team is among the player's top ten.
                        CWant = False
                        ' All ten player slots are scanned with no early exit.
                        For TempVal = 1 To 10
                            ' Each slot is compared with this TeamID.
                            If RecruitList.Item(RecruitID).GetPlayerTop(TempVal) = TeamID Then
                                CWant = True
                            End If
                        Next TempVal

                        ' The answer lives only in the note; no column records it.
                        If CWant = True Then
                            If Want = 1 Then
                                ' The positive wordings never state the rank.
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that he is considering our program."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that we're in the running for him."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " hinted that we've at least got a shot at him."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said we're in his top ten but didn't say where."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that we're on his short list."
                            End If
                        Else
                            ' The negative wordings all mean the team is missing from the ten
                            ' slots.
                            If Want = 1 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " said that he's looking at a few other schools ahead of us."
                            ElseIf Want = 2 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " told us that we're not in the running right now."
                            ElseIf Want = 3 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " didn't give us any indication that he's even considering us."
                            ElseIf Want = 4 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " basically said we're wasting our time calling right now."
                            ElseIf Want = 5 Then
                                TempText = RecruitList.Item(RecruitID).GetFirstName & " made it clear we are not in his top ten right now."
                            End If

                        End If
                    ElseIf TempInt2 = 11 Then
                        ' A Personality of 30 or below gives the problem sentence.
                        If RecruitList.Item(RecruitID).Personality <= 30 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's had some attitude and discipline problems with him."
                        ' Both bounds keep this test apart from the low range.
                        If RecruitList.Item(RecruitID).Personality > 30 And RecruitList.Item(RecruitID).Personality <= 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's not a leader but doesn't cause problems either."
                        ' Above 70 gives the leader sentence.
                        If RecruitList.Item(RecruitID).Personality > 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's a great leader on and off the court."
                    ElseIf TempInt2 = 12 Then
                        ' Durability uses the same 30 and 70 cut-offs.
                        If RecruitList.Item(RecruitID).Durability <= 30 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's been known to have some recurring injury problems."
                        ' A Durability from 31 to 70 gives the middle sentence.
                        If RecruitList.Item(RecruitID).Durability > 30 And RecruitList.Item(RecruitID).Durability <= 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he doesn't have many problems with injuries."
                        ' Above 70 gives the best report on durability.
                        If RecruitList.Item(RecruitID).Durability > 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he rarely ever missed even a day of practice."
                    ElseIf TempInt2 <= 14 Then
                        ' Rolls 13 and 14 both lead to work ethic.
                        If RecruitList.Item(RecruitID).WorkEthic <= 30 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's a talented player but could work harder."
                        ' A WorkEthic from 31 to 70 gives the middle sentence.
                        If RecruitList.Item(RecruitID).WorkEthic > 30 And RecruitList.Item(RecruitID).WorkEthic <= 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's a hard working kid."
                        ' Above 70 gives the strongest sentence on work ethic.
                        If RecruitList.Item(RecruitID).WorkEthic > 70 Then TempText = RecruitList.Item(RecruitID).GetFirstName & "'s basketball coach said he's got a tremendous work ethic."
                    End If
                End If

                ' Writes the pending AddNew or Edit before the recordset is closed.
                RecruitRs.Update()
                ' Reached only on the accepted path, after Update.
                RecruitRs.Close()
            End If


            ' A note is added on every call, even with empty text.
            RecruitRs = RecruitDb.OpenRecordset("RecruitNotes")
            ' Inserts a new note row. Earlier notes stay in place.
            RecruitRs.AddNew()

            ' Links the note to the recruit.
            RecruitRs.Fields("RecruitID").Value = RecruitID
            ' Stamped with the in-game date, as in the first branch.
            RecruitRs.Fields("Date").Value = League.GameDate
            ' May be "" when no branch set the text.
            RecruitRs.Fields("Note").Value = TempText

            ' Writes the note row to the file.
            RecruitRs.Update()
            ' Closed before the database itself.
            RecruitRs.Close()
            ' Releases the file, so the next call reopens it and sees these writes.
            RecruitDb.Close()
        End If
    End Sub

End Class
