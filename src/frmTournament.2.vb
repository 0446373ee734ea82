Partial Public Class frmTournament
    Inherits LoadOnceForm

    ''' <summary>
    ''' Fills the bracket for the tournament chosen in cmbTournaments. It picks the region, then the
    ''' layout code and logo, then walks ScheduleList(1) to ScheduleList(142) and writes each
    ''' matching game into the next free slot of that layout's label arrays. Only one layout branch
    ''' runs. When bracketType matches none of them, nothing is filled or shown.
    ''' </summary>
    Private Sub gip()
        ' Each call starts both slot counters from zero, so every run of gip refills the chosen
        ' layout from its first slot. The counters i and j only address schedule entries: i picks
        ' one of ScheduleList(1) to ScheduleList(142), and j walks that list's items from 1 to
        ' Count. A list whose Count is 0 adds no games, because its inner loop body never runs.
        Dim i, j, gameIndex, teamIndex As Integer
        ' With no selection, SelectedValue is Nothing and CInt turns it into 0, which takes the
        ' tournamentId <= 2 path below.
        Dim tournamentId As Integer = CInt(cmbTournaments.SelectedValue)
        ' Game slot n always pairs with team labels 2n-1 (home) and 2n (visitor), so the two
        ' counters advance together, by 1 and by 2.
        teamIndex = 0
        ' These two counters are the only link between a found game and its labels. The first
        ' match of this call lands in result slot 1 and team labels 1 and 2, whatever an earlier
        ' call put there.
        gameIndex = 0

        ' Only tournaments 91, 92 and 10 are split by region. Every other id forces CC0A1 to 0,
        ' and the region tests in the 16a, 8a and 4a branches compare against that value.
        If tournamentId = 91 Or tournamentId = 92 Or tournamentId = 10 Then
            ' The frame is shown before CC0A1 is settled. The boxes and captions inside it are
            ' then reset on every call for these three ids, so moving between 91, 92 and 10
            ' relabels the same five boxes rather than using separate controls.
            fraRegions.Visible = True
            ' CC0A1 is chosen here only when it is 0, so a region picked earlier is kept on later
            ' calls and while moving among 91, 92 and 10.
            If CC0A1 = 0 Then
                ' And binds tighter than Or, so each id is tested against its own date: 91 from
                ' 332, 92 from 331, 10 from 336. On or after that date the view opens on region 5,
                ' the finals. Before it, the view opens on region 1.
                If tournamentId = 91 And League.GameDate >= 332 Or tournamentId = 92 And League.GameDate >= 331 Or tournamentId = 10 And League.GameDate >= 336 Then
                    ' Example: tournament 91 with League.GameDate at 332 opens on region 5, and at
                    ' 331 it opens on region 1. Tournament 92 at 331 already opens on 5, and
                    ' tournament 10 needs 336 or later.
                    CC0A1 = 5
                Else
                    ' Any of the three ids whose date test fails ends here, so its first view is
                    ' region 1, the box that reads East for 91 and 92.
                    CC0A1 = 1
                End If
            End If
            ' ghs stays False for the whole reset-and-check below and returns to True only after
            ' it, so any new box changes belong between these two assignments.
            ghs = False
            ' All five boxes are cleared before one is checked, so at most one box is checked
            ' after this block, whichever box was checked on the previous call.
            chkRegion1.CheckState = CheckState.Unchecked
            chkRegion2.CheckState = CheckState.Unchecked
            chkRegion3.CheckState = CheckState.Unchecked
            chkRegion4.CheckState = CheckState.Unchecked
            chkRegion5.CheckState = CheckState.Unchecked
            ' A CC0A1 outside 1 to 5 leaves all five boxes unchecked.
            If CC0A1 = 1 Then
                chkRegion1.CheckState = CheckState.Checked
            ElseIf CC0A1 = 2 Then
                chkRegion2.CheckState = CheckState.Checked
            ElseIf CC0A1 = 3 Then
                chkRegion3.CheckState = CheckState.Checked
            ElseIf CC0A1 = 4 Then
                chkRegion4.CheckState = CheckState.Checked
            ElseIf CC0A1 = 5 Then
                chkRegion5.CheckState = CheckState.Checked
            End If
            ' Every box change above happens while ghs is False. Setting it back here, before the
            ' captions are written, leaves it True for the caption changes and for the rest of the
            ' method.
            ghs = True
            ' Box 5 is always labelled "Finals", matching CC0A1 = 5 selecting the 4a layout below.
            ' For 92 only two regions are named, and boxes 3 and 4 get empty labels.
            If tournamentId = 91 Then
                ' Captions are rewritten on every call for 91, 92 and 10, so moving from one of
                ' these ids to another replaces all five, including the two empty ones used by 92.
                labRegion1.Text = "East"
                labRegion2.Text = "Midwest"
                labRegion3.Text = "South"
                labRegion4.Text = "West"
                labRegion5.Text = "Finals"
            ElseIf tournamentId = 92 Then
                labRegion1.Text = "East"
                labRegion2.Text = "West"
                labRegion3.Text = ""
                labRegion4.Text = ""
                labRegion5.Text = "Finals"
            Else
                ' Tournament 10 takes its four region names from League.GetRegions(1) to (4).
                labRegion1.Text = League.GetRegions(1)
                labRegion2.Text = League.GetRegions(2)
                labRegion3.Text = League.GetRegions(3)
                labRegion4.Text = League.GetRegions(4)
                labRegion5.Text = "Finals"
            End If
        Else
            ' Outside 91, 92 and 10, the region frame is hidden and every region test below
            ' compares against 0.
            CC0A1 = 0
            ' Hiding the frame leaves the check boxes as they were, out of sight. CC0A1 is reset
            ' to 0, so coming back later to 91, 92 or 10 picks the starting region again from the
            ' date test instead of keeping the last one viewed.
            fraRegions.Visible = False
        End If

        ' bracketType selects which frame and label arrays are filled below. logoFile starts empty
        ' and is set in every branch that follows.
        Dim bracketType As String
        Dim logoFile As String = ""
        ' Ids up to 2 use the 16-team layout and ids 3 to 8 the 8-team layout, each with its own
        ' logo under League.GetLogoPath & "assn/".
        If tournamentId <= 2 Then
            ' Example: with no selection the id is 0, which takes this branch and, not being 1,
            ' gets the preseason logo. Id 2 gets that logo too, and only id 1 gets the coaches
            ' classic file.
            bracketType = "16a"
            If tournamentId = 1 Then
                logoFile = League.GetLogoPath & "assn/coachesclassic.gif"
            Else
                logoFile = League.GetLogoPath & "assn/preseason.gif"
            End If
        ElseIf tournamentId <= 8 Then
            ' Ids 3 to 7 each test for their own logo. The final Else serves id 8, the only id
            ' left in this range.
            bracketType = "8a"
            If tournamentId = 3 Then
                logoFile = League.GetLogoPath & "assn/hawaiianshootout.gif"
            ElseIf tournamentId = 4 Then
                logoFile = League.GetLogoPath & "assn/wsmidwestinvitational.gif"
            ElseIf tournamentId = 5 Then
                logoFile = League.GetLogoPath & "assn/alaskanclassic.gif"
            ElseIf tournamentId = 6 Then
                logoFile = League.GetLogoPath & "assn/sunshineshootout.gif"
            ElseIf tournamentId = 7 Then
                logoFile = League.GetLogoPath & "assn/lasvegaswinterjam.gif"
            Else
                logoFile = League.GetLogoPath & "assn/jagholidayinvitational.gif"
            End If
        ElseIf tournamentId = 91 Or tournamentId = 92 Then
            ' For 91 and 92 the layout follows the region: a CC0A1 of 1 to 4 uses the 8-team
            ' frame, and 5 uses the 4-team finals frame. Example: tournament 91 with region 1
            ' checked fills the 8a labels with region-1 games only.
            If CC0A1 <> 5 Then
                bracketType = "8a"
            Else
                bracketType = "4a"
            End If
            ' The logo depends only on the id, not on the region, so all five region views of one
            ' of these tournaments share the same picture.
            If tournamentId = 91 Then
                logoFile = League.GetLogoPath & "assn/second.gif"
            ElseIf tournamentId = 92 Then
                logoFile = League.GetLogoPath & "assn/third.gif"
            End If
        ElseIf tournamentId = 10 Then
            ' Tournament 10 uses the 16-team frame for each of its four regions, and the same
            ' 4-team finals frame as 91 and 92 when CC0A1 is 5. The 16a loop filters by region, so
            ' each region view shows only that region's games.
            If CC0A1 <> 5 Then
                bracketType = "16a"
            Else
                bracketType = "4a"
            End If
            logoFile = League.GetLogoPath & "assn/main.gif"
        Else
            ' Every remaining id, which is 9 and those from 11 up other than 91 and 92, is read as
            ' a conference entry at position id minus 10; id 13 reads ConferenceList.Item(3). The
            ' string GetTournType returns picks the layout, so it must equal one of the codes
            ' tested below, after the 11b and 12b mapping. CC0A1 is 0 on this path.
            bracketType = ConferenceList.Item(tournamentId - 10).GetTournType
            ' Two different GetLogoPath calls meet here. The League one gives the folder prefix,
            ' and the conference one gives the file name appended after "assn/". Both the layout
            ' and the logo are read from the same id minus 10 position.
            logoFile = League.GetLogoPath & "assn/" & ConferenceList.Item(tournamentId - 10).GetLogoPath
        End If

        ' "11b" and "12b" are drawn with the "11a" and "12a" layouts. "10b", "9b" and "8b" keep
        ' their own frames below.
        If bracketType = "11b" Then
            bracketType = "11a"
        End If
        If bracketType = "12b" Then
            bracketType = "12a"
        End If

        ' Every branch below has the same shape: set the logo, or clear it when fileExists is
        ' False; fill slots in the order games are found; then show the frame. Image.FromFile
        ' keeps the file open for as long as the image exists and throws when the file is not a
        ' readable image.
        If bracketType = "16a" Then
            ' The previous picture is disposed before a new one is loaded. Image.FromFile holds
            ' its file open, so disposing releases that file. Setting Image to Nothing at once
            ' keeps the PictureBox from drawing an image that is already disposed. Each layout
            ' below begins with this same step for its own PictureBox.
            If img16aLogo.Image IsNot Nothing Then img16aLogo.Image.Dispose() : img16aLogo.Image = Nothing
            ' Checking fileExists first means a missing logo leaves the box empty rather than
            ' reaching Image.FromFile, which throws FileNotFoundException for a path that does not
            ' exist. A throw from FromFile happens before any slot is filled or the frame is
            ' shown.
            If fileExists(logoFile) Then
                img16aLogo.Image = Image.FromFile(logoFile)
            Else
                img16aLogo.Image = Nothing
            End If

            ' Slots follow scan order: list 1 to 142, then position within each list. Changing
            ' that order moves teams to other places in the bracket. Labels past the last matched
            ' slot are not cleared here, so they keep whatever text they held before.
            For i = 1 To 142
                ' Count is read afresh for each list i, so an empty or short list just ends its
                ' inner loop early. Matching games may sit in any of the 142 lists, and slot order
                ' comes only from where they sit, not from GameNo or GameDate.
                For j = 1 To ScheduleList(i).Count
                    ' Besides tournament and region, games in ScheduleList(122) are skipped for
                    ' this layout. For ids 1 and 2, CC0A1 is 0, so only their games stored with
                    ' region 0 match.
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId And ScheduleList(i).Item(j).Region = CC0A1 And i <> 122 Then
                        ' Example: the third matching game sets gameIndex to 3, writes the home
                        ' team to ghv(5) and the visitor to ghv(6), and puts the score in ghw(3).
                        teamIndex = teamIndex + 2
                        ' Both counters go up before any label is written, so index 0 of the label
                        ' arrays is never written here, and the home label at teamIndex - 1 is
                        ' always an odd index.
                        gameIndex = gameIndex + 1
                        ' ghp and ghq keep the game number and date for each slot, at the same
                        ' gameIndex as the result label.
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ' ghp and ghq are written for every matching game, including those whose
                        ' teams are not set yet, so a blanked slot still has its game number and
                        ' date. Entries past the last slot of this call keep values from an
                        ' earlier call.
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        ' Home = 0 marks a slot whose teams are not set yet, so both team labels
                        ' and the result are blanked.
                        If ScheduleList(i).Item(j).Home > 0 Then
                            ' Example: a home team with HomeSeed 4 shows as "(4) " followed by the
                            ' school name that TeamList.Item(Home) returns. The Home value itself
                            ' is the TeamList index.
                            ghv(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            ' When a home team is set but Visitor is 0, the visitor label gets a
                            ' single space.
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                ' Text is set here but ForeColor is not. The color each team label
                                ' ends with is decided only by the score test that follows.
                                ghv(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                ghv(teamIndex).Text = " "
                            End If
                            ' A HomeScore above 0 counts as a played game. Otherwise the result is
                            ' empty and both names stay white.
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                ' The result reads home abbreviation, two spaces, home score, " -
                                ' ", visitor abbreviation, two spaces, visitor score. For example,
                                ' scores of 72 and 65 give "<home>  72 - <visitor>  65".
                                ghw(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                ' Only a strictly higher home score turns the home team white.
                                ' Equal scores leave the home team gray and the visitor white.
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    ' Example: a 72 to 65 home win makes the home label white and
                                    ' the visitor gray. Each path of this test sets both colors,
                                    ' so colors left in this slot by an earlier view are always
                                    ' replaced once a result exists.
                                    ghv(teamIndex - 1).ForeColor = Color.White
                                    ghv(teamIndex).ForeColor = Color.Gray
                                Else
                                    ghv(teamIndex - 1).ForeColor = Color.Gray
                                    ghv(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                ' An unplayed game still resets both colors to white, so a slot
                                ' that showed a result on an earlier call does not keep its gray
                                ' mark.
                                ghw(gameIndex).Text = ""
                                ghv(teamIndex - 1).ForeColor = Color.White
                                ghv(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            ' With Home at 0 the slot's text is cleared but its ForeColor is left
                            ' as it was. Visitor is not looked at, so a visitor set without a home
                            ' team does not appear. The slot still uses up its gameIndex and
                            ' teamIndex, which keeps later games in their places.
                            ghv(teamIndex - 1).Text = ""
                            ghv(teamIndex).Text = ""
                            ghw(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            ' The frame is shown even when no game matched. This branch makes only fra16aTeam
            ' visible and hides no other frame.
            fra16aTeam.Visible = True
        ElseIf bracketType = "13a" Then
            ' The 13a layout writes team names into ghx and results into ghy. Unlike 16a it
            ' matches on tournament only: ScheduleList(122) is not skipped and Region is ignored,
            ' so every game of the tournament fills a slot. Only a conference tournament can reach
            ' it, since no fixed id sets 13a.
            If img13aLogo.Image IsNot Nothing Then img13aLogo.Image.Dispose() : img13aLogo.Image = Nothing
            If fileExists(logoFile) Then
                img13aLogo.Image = Image.FromFile(logoFile)
            Else
                img13aLogo.Image = Nothing
            End If

            ' This layout, like every layout below except 8a and 4a, matches on tournament only,
            ' with no region test.
            For i = 1 To 142
                ' As in 16a, a tournament with no games in any list leaves every slot untouched,
                ' and the frame below is still shown.
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            ghx(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                ghx(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                ghx(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                ghy(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    ghx(teamIndex - 1).ForeColor = Color.White
                                    ghx(teamIndex).ForeColor = Color.Gray
                                Else
                                    ghx(teamIndex - 1).ForeColor = Color.Gray
                                    ghx(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                ghy(gameIndex).Text = ""
                                ghx(teamIndex - 1).ForeColor = Color.White
                                ghx(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            ghx(teamIndex - 1).Text = ""
                            ghx(teamIndex).Text = ""
                            ghy(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra13aTeam.Visible = True
        ElseIf bracketType = "12a" Then
            ' The 12a layout, reached by both "12a" and "12b", writes names into BD0AA and results
            ' into CD0A1. Only conference tournaments arrive here, and its loop is the 13a scan
            ' with these arrays in place of ghx and ghy.
            If img12alogo.Image IsNot Nothing Then img12alogo.Image.Dispose() : img12alogo.Image = Nothing
            If fileExists(logoFile) Then
                img12alogo.Image = Image.FromFile(logoFile)
            Else
                img12alogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            BD0AA(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                BD0AA(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                BD0AA(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                CD0A1(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    BD0AA(teamIndex - 1).ForeColor = Color.White
                                    BD0AA(teamIndex).ForeColor = Color.Gray
                                Else
                                    BD0AA(teamIndex - 1).ForeColor = Color.Gray
                                    BD0AA(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                CD0A1(gameIndex).Text = ""
                                BD0AA(teamIndex - 1).ForeColor = Color.White
                                BD0AA(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            BD0AA(teamIndex - 1).Text = ""
                            BD0AA(teamIndex).Text = ""
                            CD0A1(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra12aTeam.Visible = True
        ElseIf bracketType = "11a" Then
            ' The 11a layout, reached by "11a" and "11b", uses ghz for names and gia for results.
            ' Apart from those arrays, its loop is the same tournament-only scan as 13a.
            If img11alogo.Image IsNot Nothing Then img11alogo.Image.Dispose() : img11alogo.Image = Nothing
            If fileExists(logoFile) Then
                img11alogo.Image = Image.FromFile(logoFile)
            Else
                img11alogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            ghz(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                ghz(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                ghz(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gia(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    ghz(teamIndex - 1).ForeColor = Color.White
                                    ghz(teamIndex).ForeColor = Color.Gray
                                Else
                                    ghz(teamIndex - 1).ForeColor = Color.Gray
                                    ghz(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gia(gameIndex).Text = ""
                                ghz(teamIndex - 1).ForeColor = Color.White
                                ghz(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            ghz(teamIndex - 1).Text = ""
                            ghz(teamIndex).Text = ""
                            gia(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra11aTeam.Visible = True
        ElseIf bracketType = "10a" Then
            ' The 10a layout uses gib and gic. The "10b" code has its own branch with different
            ' arrays, so the two ten-team layouts are drawn on separate frames.
            If img10alogo.Image IsNot Nothing Then img10alogo.Image.Dispose() : img10alogo.Image = Nothing
            If fileExists(logoFile) Then
                img10alogo.Image = Image.FromFile(logoFile)
            Else
                img10alogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            gib(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                gib(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                gib(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gic(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    gib(teamIndex - 1).ForeColor = Color.White
                                    gib(teamIndex).ForeColor = Color.Gray
                                Else
                                    gib(teamIndex - 1).ForeColor = Color.Gray
                                    gib(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gic(gameIndex).Text = ""
                                gib(teamIndex - 1).ForeColor = Color.White
                                gib(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            gib(teamIndex - 1).Text = ""
                            gib(teamIndex).Text = ""
                            gic(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra10aTeam.Visible = True
        ElseIf bracketType = "10b" Then
            ' The 10b layout fills gid with names and gie with results, then shows fra10bTeam. The
            ' scan and slot rules are those of 13a.
            If img10blogo.Image IsNot Nothing Then img10blogo.Image.Dispose() : img10blogo.Image = Nothing
            If fileExists(logoFile) Then
                img10blogo.Image = Image.FromFile(logoFile)
            Else
                img10blogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            gid(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                gid(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                gid(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gie(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    gid(teamIndex - 1).ForeColor = Color.White
                                    gid(teamIndex).ForeColor = Color.Gray
                                Else
                                    gid(teamIndex - 1).ForeColor = Color.Gray
                                    gid(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gie(gameIndex).Text = ""
                                gid(teamIndex - 1).ForeColor = Color.White
                                gid(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            gid(teamIndex - 1).Text = ""
                            gid(teamIndex).Text = ""
                            gie(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra10bTeam.Visible = True
        ElseIf bracketType = "9a" Then
            ' The 9a layout fills gif and gig. Because gameIndex grows once per matching game, the
            ' number of games the tournament has across all 142 lists sets how many slots of this
            ' frame get written.
            If img9alogo.Image IsNot Nothing Then img9alogo.Image.Dispose() : img9alogo.Image = Nothing
            If fileExists(logoFile) Then
                img9alogo.Image = Image.FromFile(logoFile)
            Else
                img9alogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            gif(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                gif(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                gif(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gig(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    gif(teamIndex - 1).ForeColor = Color.White
                                    gif(teamIndex).ForeColor = Color.Gray
                                Else
                                    gif(teamIndex - 1).ForeColor = Color.Gray
                                    gif(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gig(gameIndex).Text = ""
                                gif(teamIndex - 1).ForeColor = Color.White
                                gif(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            gif(teamIndex - 1).Text = ""
                            gif(teamIndex).Text = ""
                            gig(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra9aTeam.Visible = True
        ElseIf bracketType = "9b" Then
            ' The 9b layout uses gih and gii, kept apart from 9a, in the same tournament-only
            ' scan.
            If img9blogo.Image IsNot Nothing Then img9blogo.Image.Dispose() : img9blogo.Image = Nothing
            If fileExists(logoFile) Then
                img9blogo.Image = Image.FromFile(logoFile)
            Else
                img9blogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            gih(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                gih(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                gih(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gii(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    gih(teamIndex - 1).ForeColor = Color.White
                                    gih(teamIndex).ForeColor = Color.Gray
                                Else
                                    gih(teamIndex - 1).ForeColor = Color.Gray
                                    gih(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gii(gameIndex).Text = ""
                                gih(teamIndex - 1).ForeColor = Color.White
                                gih(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            gih(teamIndex - 1).Text = ""
                            gih(teamIndex).Text = ""
                            gii(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra9bTeam.Visible = True
        ElseIf bracketType = "8a" Then
            ' The 8a layout writes names into BE0AA and results into CE0A1. It serves ids 3 to 8,
            ' regions 1 to 4 of 91 and 92, and conference tournaments whose type is 8a.
            If img8alogo.Image IsNot Nothing Then img8alogo.Image.Dispose() : img8alogo.Image = Nothing
            If fileExists(logoFile) Then
                img8alogo.Image = Image.FromFile(logoFile)
            Else
                img8alogo.Image = Nothing
            End If

            ' For 92, slot 7 (team labels 13 and 14, result 7) is blanked first. Otherwise text
            ' from an earlier view would stay there when no game from this region reaches that
            ' slot.
            If tournamentId = 92 Then
                ' Only text is blanked here, and the two team labels keep their ForeColor until a
                ' game fills slot 7. When the chosen region has a seventh matching game, the loop
                ' overwrites these values. The blanking shows only when the region has six or
                ' fewer.
                BE0AA(13).Text = ""
                BE0AA(14).Text = ""
                CE0A1(7).Text = ""
            End If

            ' The scan order is the same as in every layout, so for 91 and 92 a game's slot
            ' depends only on its position among that region's games across lists 1 to 142.
            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    ' 8a serves ids 3 to 8 with CC0A1 at 0, and regions 1 to 4 of 91 and 92, so
                    ' the region test applies to all of them.
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId And ScheduleList(i).Item(j).Region = CC0A1 Then
                        ' Unlike 16a, this test does not skip ScheduleList(122), so a game stored
                        ' there counts for 8a if its tournament and region match.
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            BE0AA(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                BE0AA(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                BE0AA(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                CE0A1(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    BE0AA(teamIndex - 1).ForeColor = Color.White
                                    BE0AA(teamIndex).ForeColor = Color.Gray
                                Else
                                    BE0AA(teamIndex - 1).ForeColor = Color.Gray
                                    BE0AA(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                CE0A1(gameIndex).Text = ""
                                BE0AA(teamIndex - 1).ForeColor = Color.White
                                BE0AA(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            BE0AA(teamIndex - 1).Text = ""
                            BE0AA(teamIndex).Text = ""
                            CE0A1(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra8aTeam.Visible = True
        ElseIf bracketType = "8b" Then
            ' The 8b layout uses gij and gik and matches on tournament alone, so unlike 8a it has
            ' no region filter and does not blank slot 7 first.
            If img8blogo.Image IsNot Nothing Then img8blogo.Image.Dispose() : img8blogo.Image = Nothing
            If fileExists(logoFile) Then
                img8blogo.Image = Image.FromFile(logoFile)
            Else
                img8blogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            gij(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                gij(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                gij(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gik(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    gij(teamIndex - 1).ForeColor = Color.White
                                    gij(teamIndex).ForeColor = Color.Gray
                                Else
                                    gij(teamIndex - 1).ForeColor = Color.Gray
                                    gij(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gik(gameIndex).Text = ""
                                gij(teamIndex - 1).ForeColor = Color.White
                                gij(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            gij(teamIndex - 1).Text = ""
                            gij(teamIndex).Text = ""
                            gik(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra8bTeam.Visible = True
        ElseIf bracketType = "6a" Then
            ' The 6a layout uses gil for names and gim for results. It is the one layout in this
            ' method that gives a missing visitor an empty label instead of a single space.
            If img6alogo.Image IsNot Nothing Then img6alogo.Image.Dispose() : img6alogo.Image = Nothing
            If fileExists(logoFile) Then
                img6alogo.Image = Image.FromFile(logoFile)
            Else
                img6alogo.Image = Nothing
            End If

            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            gil(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                gil(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                ' In this layout a missing visitor gets an empty label, not a
                                ' space.
                                gil(teamIndex).Text = ""
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gim(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    gil(teamIndex - 1).ForeColor = Color.White
                                    gil(teamIndex).ForeColor = Color.Gray
                                Else
                                    gil(teamIndex - 1).ForeColor = Color.Gray
                                    gil(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gim(gameIndex).Text = ""
                                gil(teamIndex - 1).ForeColor = Color.White
                                gil(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            gil(teamIndex - 1).Text = ""
                            gil(teamIndex).Text = ""
                            gim(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            fra6aTeam.Visible = True
        ElseIf bracketType = "4a" Then
            ' The 4a layout uses gin and gio. For 91, 92 and 10 it is the finals view, and the
            ' same frame also serves any conference whose type is 4a.
            If img4alogo.Image IsNot Nothing Then img4alogo.Image.Dispose() : img4alogo.Image = Nothing
            If fileExists(logoFile) Then
                img4alogo.Image = Image.FromFile(logoFile)
            Else
                img4alogo.Image = Nothing
            End If

            ' Example: with CC0A1 at 5, the first region-5 game of 91 found in the scan goes to
            ' gin(1), gin(2) and gio(1), and the next one to gin(3), gin(4) and gio(2).
            For i = 1 To 142
                For j = 1 To ScheduleList(i).Count
                    ' For 91, 92 and 10 this layout is reached only with CC0A1 at 5, so only their
                    ' region-5 games fill it. A conference tournament using 4a arrives with CC0A1
                    ' at 0.
                    If ScheduleList(i).Item(j).TournamentNumber = tournamentId And ScheduleList(i).Item(j).Region = CC0A1 Then
                        teamIndex = teamIndex + 2
                        gameIndex = gameIndex + 1
                        ghp(gameIndex) = ScheduleList(i).Item(j).GameNo
                        ghq(gameIndex) = ScheduleList(i).Item(j).GameDate
                        If ScheduleList(i).Item(j).Home > 0 Then
                            gin(teamIndex - 1).Text = "(" & CStr(ScheduleList(i).Item(j).HomeSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                            If ScheduleList(i).Item(j).Visitor > 0 Then
                                gin(teamIndex).Text = "(" & CStr(ScheduleList(i).Item(j).VisitorSeed) & ") " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName
                            Else
                                gin(teamIndex).Text = " "
                            End If
                            If ScheduleList(i).Item(j).HomeScore > 0 Then
                                gio(gameIndex).Text = TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).HomeScore) & " - " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & "  " & CStr(ScheduleList(i).Item(j).VisitorScore)
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    gin(teamIndex - 1).ForeColor = Color.White
                                    gin(teamIndex).ForeColor = Color.Gray
                                Else
                                    gin(teamIndex - 1).ForeColor = Color.Gray
                                    gin(teamIndex).ForeColor = Color.White
                                End If
                            Else
                                gio(gameIndex).Text = ""
                                gin(teamIndex - 1).ForeColor = Color.White
                                gin(teamIndex).ForeColor = Color.White
                            End If
                        Else
                            gin(teamIndex - 1).Text = ""
                            gin(teamIndex).Text = ""
                            gio(gameIndex).Text = ""
                        End If
                    End If
                Next
            Next
            ' gip shows only this frame and hides none, so a frame made visible by an earlier call
            ' stays visible unless something outside this method hides it.
            fra4aTeam.Visible = True
        End If
    End Sub

End Class
