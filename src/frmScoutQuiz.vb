''' <summary>
''' Runs a six-question multiple-choice scouting quiz about an opposing team and turns the number of
''' right answers into a home or away bonus. LoadQuiz resets the quiz state and that side's bonus,
''' wires the five answer check boxes, shows the opponent, and asks the first question.
''' LoadNextQuestion draws an unasked question number, fills the question label and the five boxes,
''' and stores the correct box in iAnswer. The shared CheckedChanged handler keeps at most one box
''' checked and records it in iAnswerChosen; butAnwser_Click scores that pick and either asks again
''' or reveals the close button. butClose_Click maps the score to a bonus from -3 to +3 and closes,
''' and LoadQuiz must run first because it builds the box array every other method indexes.
''' </summary>
Public Class frmScoutQuiz

    ''' <summary>
    ''' False until the Load handler has finished attaching the form to its parent;
    ''' chkAnswer_CheckedChanged ignores every box event while it is False.
    ''' </summary>
    Private bActivated As Boolean
    ''' <summary>
    ''' Count of questions shown so far in this quiz, raised by LoadNextQuestion before each
    ''' question is built; it is the denominator of labScore and the value butAnwser_Click tests to
    ''' decide when the quiz ends.
    ''' </summary>
    Private iQuestions As Short
    ''' <summary>
    ''' Index of the player's own team in TeamList, read only by the matchup questions 41 and 42,
    ''' which compare our starters with theirs slot by slot.
    ''' </summary>
    Private iMyTeam As Short
    ''' <summary>
    ''' Index of the scouted team, used as the key into TeamList and TeamStatsList by every question
    ''' and by the logo and name shown at the top.
    ''' </summary>
    Private iOpPTeam As Short
    ''' <summary>
    ''' Number from 1 to 50 of the question on screen; it selects the branch in LoadNextQuestion and
    ''' indexes stQuestionAsked.
    ''' </summary>
    Private iCurrentQuestion As Short
    ''' <summary>
    ''' Running count of right answers, from 0 up to the six questions asked; butClose_Click turns
    ''' it into the bonus.
    ''' </summary>
    Private iCorrect As Short
    ''' <summary>
    ''' Box from 1 to 5 that holds the right answer. It is first drawn at random so player-name
    ''' questions place the correct name in an unpredictable box; fixed-choice questions overwrite
    ''' it with the box their value falls into, and when none of their tests match, the random draw
    ''' stays.
    ''' </summary>
    Private iAnswer As Short
    ''' <summary>
    ''' Box the user last checked, or 0 when no box has been checked for this question; 0 never
    ''' equals iAnswer, which is always 1 to 5, so an unanswered question scores as wrong.
    ''' </summary>
    Private iAnswerChosen As Short
    ''' <summary>
    ''' Indexed by question number 1 to 50, with element 0 left unused; marks questions already
    ''' asked in this quiz so none is drawn twice.
    ''' </summary>
    Private stQuestionAsked(50) As Boolean
    ''' <summary>
    ''' Re-entry guard for chkAnswer_CheckedChanged.
    ''' LoadNextQuestion holds it too while it clears the boxes, so the box picked for the last
    ''' question is not checked again.
    ''' </summary>
    Private bCheckChanged As Boolean
    ''' <summary>
    ''' Copy of the side flag passed to LoadQuiz: 0 sends the result to HomeBonus, 1 to AwayBonus,
    ''' and any other value leaves both bonuses untouched both at the start and at the close.
    ''' </summary>
    Private iHA As Short
    ''' <summary>
    ''' Answer boxes used at indexes 1 to 5, built in LoadQuiz by ControlArrayUtils.getControlArray;
    ''' every method here indexes them from 1, so nothing may touch them before LoadQuiz runs.
    ''' </summary>
    Dim chkAnswer() As CheckBox

    ''' <summary>
    ''' Attaches the form to frmBackground as an MDI child and keeps it hidden; it only becomes
    ''' visible at the end of LoadQuiz, once a question is ready.
    ''' </summary>
    Private Sub frmScoutQuiz_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        'Set to the game background
        sActiveForm = ""
        ' Held False while the parent and visibility change, so any check-box event raised during
        ' that setup is ignored by the handler.
        bActivated = False
        MdiParent = frmBackground
        Visible = False
        ' From this point box clicks are processed by chkAnswer_CheckedChanged.
        bActivated = True
    End Sub

    ''' <summary>
    ''' Entry point for a quiz. iHA selects which side's bonus is reset now and set at the close,
    ''' iTeam is the player's team and iOpp the scouted team, both as indexes into TeamList. It must
    ''' run before any box or button event and ends by showing the form with its first question.
    ''' </summary>
    Public Sub LoadQuiz(ByVal iHA As System.Int16, ByVal iTeam As System.Int16, ByVal iOpp As System.Int16)
        Dim X As Short
        'Reset the home OR away bonus
        If iHA = 0 Then
            ' The bonus for the chosen side starts at 0, so it stays neutral unless butClose_Click
            ' later sets it from the score.
            HomeBonus = 0
        ElseIf iHA = 1 Then
            AwayBonus = 0
        End If
        'Set status variables
        iCorrect = 0
        ' Clears every question flag so a new quiz may draw questions asked in an earlier one;
        ' index 0 is skipped because question numbers start at 1.
        For X = 1 To 50
            stQuestionAsked(X) = False
        Next
        ' Starts the guard open; LoadNextQuestion closes it again while it rewrites the boxes and
        ' reopens it when done.
        bCheckChanged = False
        'Set up the answers
        chkAnswer = ControlArrayUtils.getControlArray(Me, "chkAnswer", "")
        ' All five boxes route CheckedChanged to one shared handler, which tells them apart by the
        ' sender's Name.
        For X = 1 To 5
            AddHandler chkAnswer(X).CheckedChanged, AddressOf chkAnswer_CheckedChanged
        Next
        'Set the logos
        If fileExists(League.GetLogoPath & TeamList.Item(iOpp).GetLogoPath) Then
            ' Both logo boxes show the opponent's logo, read from the league logo folder joined
            ' with the team's own logo path; when that file is missing both are set to Nothing
            ' instead of calling Image.FromFile on a path that does not exist.
            imgLogo1.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(iOpp).GetLogoPath)
            imgLogo2.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(iOpp).GetLogoPath)
        Else
            imgLogo1.Image = Nothing
            imgLogo2.Image = Nothing
        End If
        ' Opponent heading joins school and mascot names with a single space.
        labOpponent.Text = TeamList.Item(iOpp).GetSchoolName & " " & TeamList.Item(iOpp).GetMascotName
        ' Score starts at 0 of 0 and is rewritten after each answer as right answers over
        ' questions asked.
        labScore.Text = "0/0"
        'Set the current question number
        iQuestions = 0
        'Set the home or away bonus
        Me.iHA = iHA
        'Set myteam and the opposing team
        iOpPTeam = iOpp
        ' Both team indexes must be stored before LoadNextQuestion runs, since every question
        ' reads iOpPTeam and the matchup questions read iMyTeam.
        iMyTeam = iTeam
        'Load the next question
        LoadNextQuestion()
        'Show the form
        Visible = True
    End Sub

    ''' <summary>
    ''' Builds one question: increments the counter, draws an unused question number, writes the
    ''' question text and five choices, and leaves the correct box in iAnswer. Player-name questions
    ''' put the true answer in the randomly drawn box and fill the others with distinct random
    ''' roster members; fixed-scale questions write five fixed labels and work out which box the
    ''' opponent's value falls into. The bCheckChanged guard is held from before any box changes
    ''' until the last line.
    ''' </summary>
    Private Sub LoadNextQuestion()
        Dim X, Z As Short
        Dim blnDone As Boolean
        ' sStuff holds the ten offense names for question 44 and sStuff2 the five defense names
        ' for questions 45 and 46; both are filled and read from index 1, leaving index 0 unused.
        Dim sStuff(10), sStuff2(10) As String
        ' When drawing wrong answers, iPlayer1 is a roster slot and iPlayer2 the PlayerList index
        ' found in that slot; the matchup questions reuse the pair for their starter and ours.
        Dim iPlayer1, iPlayer2 As Integer
        ' Scratch values for the leader searches. iPoints and iPlayer are reused across branches
        ' for unrelated things such as a running best, a rank, a rating sum or an offense number,
        ' so their meaning depends on the branch.
        Dim iPoints, iPlayer, iDRebs, iAssists, iBlocks, iSteals, iFG3PM, iFTA As Integer
        'Increase question counter
        iQuestions = iQuestions + 1
        'Set answer for this question
        iAnswer = Int(Rnd() * 5) + 1
        ' Reset before the new boxes appear so a pick made for the previous question cannot be
        ' scored against this one.
        iAnswerChosen = 0
        ' Guard closed before any box is touched; it stays closed until the final line of this
        ' method.
        bCheckChanged = True
        'Set null text
        For X = 1 To 5
            ' Blank labels are needed because the duplicate checks below compare each candidate
            ' with the text of all five boxes, and text left from the previous question could
            ' reject a valid choice.
            chkAnswer(X).Text = ""
        Next
        'Determine what the next question will be
        blnDone = False
        ' Redraws until it lands on an unasked number. With fewer than three games in the
        ' opponent's team stats only numbers 31 to 50 are drawn; those questions read ratings,
        ' depth charts and team settings rather than season totals, and six questions never use up
        ' the twenty numbers in that range.
        Do While blnDone = False
            If TeamStatsList.Item(iOpPTeam).TeamG < 3 Then
                ' Rnd() is below 1, so Int(Rnd() * 20) is 0 to 19 and the result 31 to 50; the
                ' other branch gives 1 to 50 the same way.
                iCurrentQuestion = Int(Rnd() * 20) + 31
            Else
                iCurrentQuestion = Int(Rnd() * 50) + 1
            End If
            If stQuestionAsked(iCurrentQuestion) = False Then
                blnDone = True
            End If
        Loop
        ' Marked before the branch runs, so the number is excluded from later draws in this quiz
        ' whether it is answered right or wrong.
        stQuestionAsked(iCurrentQuestion) = True
        If iCurrentQuestion = 1 Then
            'Who leads the team in points
            labQuestion.Text = "Who leads the team in points scored?"
            ' Starting the best at 0 with a strict greater-than means only a positive total can
            ' win, and when totals tie the player earlier in the roster keeps the answer.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                ' Walks roster slots 1 to NumPlayers; GetCurrentPlayers maps a slot to the index
                ' used in both PlayerList and CurrentStatsList.
                For X = 1 To .NumPlayers
                    If CurrentStatsList.Item(.GetCurrentPlayers(X)).Points > iPoints Then
                        iPoints = CurrentStatsList.Item(.GetCurrentPlayers(X)).Points
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            ' Correct name goes into the randomly drawn box. Its label format, position then first
            ' and last name, must match the one built for wrong answers, because duplicates are
            ' found by comparing these strings.
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            ' Every box is unchecked while the guard is closed, so these changes record no pick.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        ' Draws a random roster slot; with 12 players Int(Rnd() * 12) + 1 gives 1
                        ' to 12.
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        ' Rejects the candidate if its label already sits in any box, the correct
                        ' one included, so all five choices differ; the loop can only finish when
                        ' the roster has at least five players with distinct labels.
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    ' Only a candidate that passed the check is written, so boxes filled later
                    ' test their own candidates against it.
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 2 Then
            'Who leads the team in rebounds
            labQuestion.Text = "Who leads the team in total rebounds?"
            iDRebs = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Total rebounds are offensive plus defensive from the current stats; the
                    ' scan, placement and wrong-answer drawing match the points question.
                    If CurrentStatsList.Item(.GetCurrentPlayers(X)).ORebs + CurrentStatsList.Item(.GetCurrentPlayers(X)).DRebs > iDRebs Then
                        iDRebs = CurrentStatsList.Item(.GetCurrentPlayers(X)).ORebs + CurrentStatsList.Item(.GetCurrentPlayers(X)).DRebs
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            ' Leader's label is placed before the wrong answers are drawn, so the duplicate check
            ' already sees it in box iAnswer.
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    ' After the loop the five boxes hold the leader in box iAnswer and four other
                    ' roster members drawn at random.
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 3 Then
            'Who leads the team in assists
            labQuestion.Text = "Who leads the team in total assists?"
            iAssists = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' With assists of 4, 9 and 9 in roster order, the second player is the answer,
                    ' because the third does not exceed the running best of 9.
                    If CurrentStatsList.Item(.GetCurrentPlayers(X)).Assists > iAssists Then
                        iAssists = CurrentStatsList.Item(.GetCurrentPlayers(X)).Assists
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            ' Same placement as the other leader questions: correct name in the random box,
            ' distinct random teammates elsewhere.
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 4 Then
            'Who leads the team in blocks
            labQuestion.Text = "Who leads the team in total blocks?"
            iBlocks = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Blocks leader, found with the same strict scan over the roster, so roster
                    ' order only matters when two totals tie.
                    If CurrentStatsList.Item(.GetCurrentPlayers(X)).Blocks > iBlocks Then
                        iBlocks = CurrentStatsList.Item(.GetCurrentPlayers(X)).Blocks
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 5 Then
            'Who leads the team in steals
            labQuestion.Text = "Who leads the team in total steals?"
            iSteals = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Steals leader from the current season stats of each roster player.
                    If CurrentStatsList.Item(.GetCurrentPlayers(X)).Steals > iSteals Then
                        iSteals = CurrentStatsList.Item(.GetCurrentPlayers(X)).Steals
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 6 Then
            'Who leads the team in three pointers made
            labQuestion.Text = "Who leads the team in three pointers made?"
            iFG3PM = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Leader in three-pointers made; the count comes from CurrentStatsList, not
                    ' from a rating.
                    If CurrentStatsList.Item(.GetCurrentPlayers(X)).FG3PM > iFG3PM Then
                        iFG3PM = CurrentStatsList.Item(.GetCurrentPlayers(X)).FG3PM
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 7 Then
            'Who leads the team in free throw attempts
            labQuestion.Text = "Who leads the team in free throws attempted?"
            iFTA = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Leader in free throws attempted, again the first roster player to reach the
                    ' highest total.
                    If CurrentStatsList.Item(.GetCurrentPlayers(X)).FTA > iFTA Then
                        iFTA = CurrentStatsList.Item(.GetCurrentPlayers(X)).FTA
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            ' Placement and distractor drawing are identical to questions 1 to 6.
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 8 Then
            'Free throw percentage leader
            labQuestion.Text = "Which starter shoots the best percentage from the free throw line?"
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                ' Only the five depth-chart starters are compared. The answer is the slot X itself
                ' rather than a player, since the boxes below are filled from GetDepthChart in the
                ' same order; the random iAnswer is replaced whenever a starter beats the running
                ' best, and stays if none does.
                For X = 1 To 5
                    If CurrentStatsList.Item(.GetDepthChart(X)).FTPct > iPoints Then
                        iPoints = CurrentStatsList.Item(.GetDepthChart(X)).FTPct
                        iPlayer = .GetCurrentPlayers(X)
                        ' Ties keep the earlier slot because a later starter must be strictly
                        ' higher to move the answer.
                        iAnswer = X
                    End If
                Next
            End With
            ' Boxes list the starters in depth-chart order, each labelled with position, first and
            ' last name, so box X is starter X and iAnswer needs no further mapping.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                iPlayer = TeamList.Item(iOpPTeam).GetDepthChart(X)
                chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            Next
        ElseIf iCurrentQuestion = 9 Then
            'Three pointer percentage leader
            labQuestion.Text = "Which starter shoots the best percentage from the three point line?"
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To 5
                    ' Three-point percentage of each starter, scanned in slot order with the same
                    ' answer-is-slot rule.
                    If CurrentStatsList.Item(.GetDepthChart(X)).FG3PPct > iPoints Then
                        iPoints = CurrentStatsList.Item(.GetDepthChart(X)).FG3PPct
                        iPlayer = .GetCurrentPlayers(X)
                        iAnswer = X
                    End If
                Next
            End With
            ' Starter labels are written after the search, so no duplicate checks are needed: each
            ' starter appears once.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                iPlayer = TeamList.Item(iOpPTeam).GetDepthChart(X)
                chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            Next
        ElseIf iCurrentQuestion = 10 Then
            'Field goal percentage leader
            labQuestion.Text = "Which starter has the best field goal percentage?"
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To 5
                    ' Field goal percentage of each starter; the first starter with the highest
                    ' value gives the answer slot.
                    If CurrentStatsList.Item(.GetDepthChart(X)).FGPct > iPoints Then
                        iPoints = CurrentStatsList.Item(.GetDepthChart(X)).FGPct
                        iPlayer = .GetCurrentPlayers(X)
                        iAnswer = X
                    End If
                Next
            End With
            ' Boxes show the five starters in slot order, matching the slot stored in iAnswer.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                iPlayer = TeamList.Item(iOpPTeam).GetDepthChart(X)
                chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            Next
        ElseIf iCurrentQuestion = 11 Then
            'Who has the worst ft percentage
            labQuestion.Text = "Which starter shoots the worst percentage from the free throw line?"
            ' Worst-value search starts at 1000 and uses a strict less-than, so the first starter
            ' below that becomes the candidate and ties keep the earlier slot.
            iPoints = 1000
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To 5
                    If CurrentStatsList.Item(.GetDepthChart(X)).FTPct < iPoints Then
                        iPoints = CurrentStatsList.Item(.GetDepthChart(X)).FTPct
                        iPlayer = .GetCurrentPlayers(X)
                        iAnswer = X
                    End If
                Next
            End With
            ' Same starter listing as the best-percentage questions.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                iPlayer = TeamList.Item(iOpPTeam).GetDepthChart(X)
                chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            Next
        ElseIf iCurrentQuestion = 12 Then
            'Who has the worst fg percentage
            labQuestion.Text = "Which starter shoots the worst field goal percentage?"
            ' Lowest field goal percentage among the starters, found with the same descending scan
            ' from 1000.
            iPoints = 1000
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To 5
                    If CurrentStatsList.Item(.GetDepthChart(X)).FGPct < iPoints Then
                        iPoints = CurrentStatsList.Item(.GetDepthChart(X)).FGPct
                        iPlayer = .GetCurrentPlayers(X)
                        iAnswer = X
                    End If
                Next
            End With
            ' Box X again shows starter X so the stored slot is also the answer box.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                iPlayer = TeamList.Item(iOpPTeam).GetDepthChart(X)
                chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            Next
        ElseIf iCurrentQuestion = 13 Then
            'Question regarding team field goal percentage
            labQuestion.Text = "What is team field goal percentage for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Team percentage is made over attempted times 100; 1,000 made of 2,300 attempted
            ' gives about 43.5, which lands in box 3.
            Dim FGPct As Double = (TeamStatsList.Item(iOpPTeam).TeamFGM / TeamStatsList.Item(iOpPTeam).TeamFGA) * 100
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            ' Fixed labels are written in ascending order, so box number rises with the
            ' percentage.
            chkAnswer(1).Text = "< 38.0%"
            chkAnswer(2).Text = "38.0%-43.0%"
            chkAnswer(3).Text = "43.1%-49.0%"
            chkAnswer(4).Text = "49.1%-55.0%"
            chkAnswer(5).Text = "> 55.0%"
            ' Bands are tested in order, so each test only needs its upper bound; a value of
            ' exactly 38 fails the first test and counts as box 2.
            If FGPct < 38 Then
                iAnswer = 1
            ElseIf FGPct <= 43 Then
                iAnswer = 2
            ElseIf FGPct <= 49 Then
                iAnswer = 3
            ElseIf FGPct <= 55 Then
                iAnswer = 4
            ElseIf FGPct > 55 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 14 Then
            'Question regarding team field goal % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of field goal percentage?"
            ' Rank starts at 1 and gains one for every other team with a strictly higher
            ' percentage, so tied teams share a rank; teams with no attempts are left out of the
            ' count.
            iPoints = 1
            Dim FGPct As Double = (TeamStatsList.Item(iOpPTeam).TeamFGM / TeamStatsList.Item(iOpPTeam).TeamFGA) * 100
            ' Walks every team index in TeamList and reads TeamStatsList with the same index.
            For X = 1 To TeamList.Count
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamFGA > 0 Then
                    If (TeamStatsList.Item(X).TeamFGM / TeamStatsList.Item(X).TeamFGA) * 100 > FGPct Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            ' If 60 teams shoot better the rank is 61 and box 2 is correct; a rank above 352
            ' matches none of the tests and the random iAnswer stays.
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 15 Then
            'Question regarding team free throw percentage
            labQuestion.Text = "What is team free throw percentage for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Team free throw percentage from made over attempted; 720 of 1,000 gives 72, box 3.
            Dim FTPct As Double = (TeamStatsList.Item(iOpPTeam).TeamFTM / TeamStatsList.Item(iOpPTeam).TeamFTA) * 100
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 50%"
            chkAnswer(2).Text = "50.0%-65.0%"
            chkAnswer(3).Text = "65.1%-75.0%"
            chkAnswer(4).Text = "75.1%-85.0%"
            chkAnswer(5).Text = "> 85.0%"
            ' Exactly 50 is not below 50 and counts as box 2; exactly 85 is box 4, and only values
            ' over 85 reach box 5.
            If FTPct < 50 Then
                iAnswer = 1
            ElseIf FTPct <= 65 Then
                iAnswer = 2
            ElseIf FTPct <= 75 Then
                iAnswer = 3
            ElseIf FTPct <= 85 Then
                iAnswer = 4
            ElseIf FTPct > 85 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 16 Then
            'Question regarding team free throw % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of free throw percentage?"
            iPoints = 1
            ' Scouted team's free throw percentage, computed the same way as question 15, is the
            ' value every other team is compared with.
            Dim FTPct As Double = (TeamStatsList.Item(iOpPTeam).TeamFTM / TeamStatsList.Item(iOpPTeam).TeamFTA) * 100
            For X = 1 To TeamList.Count
                ' Other teams are compared only when they have free throw attempts, so no team
                ' with a zero denominator enters the count.
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamFTA > 0 Then
                    If (TeamStatsList.Item(X).TeamFTM / TeamStatsList.Item(X).TeamFTA) * 100 > FTPct Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            ' Rank is mapped to the same five rank bands as question 14.
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 17 Then
            'Question regarding team three point %
            labQuestion.Text = "What is team three point percentage for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Three-point percentage from made over attempted; 250 of 700 gives about 35.7, box 3.
            Dim FG3PPct As Double = (TeamStatsList.Item(iOpPTeam).TeamFG3PM / TeamStatsList.Item(iOpPTeam).TeamFG3PA) * 100
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 30.0%"
            chkAnswer(2).Text = "30.0%-35.0%"
            chkAnswer(3).Text = "35.1%-40.0%"
            chkAnswer(4).Text = "40.1%-45.0%"
            chkAnswer(5).Text = "> 45.0%"
            ' Thirty exactly counts as box 2 and forty-five exactly as box 4, following the order
            ' of the tests.
            If FG3PPct < 30 Then
                iAnswer = 1
            ElseIf FG3PPct <= 35 Then
                iAnswer = 2
            ElseIf FG3PPct <= 40 Then
                iAnswer = 3
            ElseIf FG3PPct <= 45 Then
                iAnswer = 4
            ElseIf FG3PPct > 45 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 18 Then
            'Question regarding team three point % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of three point percentage?"
            iPoints = 1
            ' Scouted team's three-point percentage is the reference for the rank count below.
            Dim FG3PPct As Double = (TeamStatsList.Item(iOpPTeam).TeamFG3PM / TeamStatsList.Item(iOpPTeam).TeamFG3PA) * 100
            For X = 1 To TeamList.Count
                ' Teams without three-point attempts are skipped; every other team with a strictly
                ' higher percentage moves the rank down one place.
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamFG3PA > 0 Then
                    If (TeamStatsList.Item(X).TeamFG3PM / TeamStatsList.Item(X).TeamFG3PA) * 100 > FG3PPct Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            ' Ranks 1 to 50 give box 1, 51 to 100 box 2, and so on through 352.
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 19 Then
            'Question regarding team points per game
            labQuestion.Text = "What is the team points per game average for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Average is total points over games; 2,100 points in 30 games is 70.0, box 3.
            ' Questions up to 30 are only drawn when TeamG is at least 3, so this divisor is at
            ' least 3.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamPoints / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 60.0"
            chkAnswer(2).Text = "60.0-67.0"
            chkAnswer(3).Text = "67.1-74.0"
            chkAnswer(4).Text = "74.1-80.0"
            chkAnswer(5).Text = "> 80.0"
            ' Bands run from under 60 in box 1 to over 80 in box 5.
            If PPGAvg < 60 Then
                iAnswer = 1
            ElseIf PPGAvg <= 67 Then
                iAnswer = 2
            ElseIf PPGAvg <= 74 Then
                iAnswer = 3
            ElseIf PPGAvg <= 80 Then
                iAnswer = 4
            ElseIf PPGAvg > 80 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 20 Then
            'Question regarding team ppg % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of points per game?"
            iPoints = 1
            ' Points per game for the scouted team is the reference value for the rank.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamPoints / TeamStatsList.Item(iOpPTeam).TeamG
            ' Teams with no games are skipped; a higher average ranks better.
            For X = 1 To TeamList.Count
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamG > 0 Then
                    If TeamStatsList.Item(X).TeamPoints / TeamStatsList.Item(X).TeamG > PPGAvg Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            ' Same rank bands as the other ranking questions.
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 21 Then
            'Question regarding team assists per game
            labQuestion.Text = "What is the team assists per game average for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Assists per game; 400 assists in 30 games is about 13.3, box 3. The variable keeps
            ' the name of the points average but holds assists here.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamAssists / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 10.0"
            chkAnswer(2).Text = "10.0-12.0"
            chkAnswer(3).Text = "12.1-14.0"
            chkAnswer(4).Text = "14.1-16.0"
            chkAnswer(5).Text = "> 16.0"
            ' Under 10 is box 1 and over 16 box 5, with two-assist bands between.
            If PPGAvg < 10 Then
                iAnswer = 1
            ElseIf PPGAvg <= 12 Then
                iAnswer = 2
            ElseIf PPGAvg <= 14 Then
                iAnswer = 3
            ElseIf PPGAvg <= 16 Then
                iAnswer = 4
            ElseIf PPGAvg > 16 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 22 Then
            'Question regarding team assists per game % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of assists per game?"
            iPoints = 1
            ' Scouted team's assists per game, the value other teams are compared against.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamAssists / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To TeamList.Count
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamG > 0 Then
                    ' Each other team with at least one game and a strictly higher assists average
                    ' adds one to the rank.
                    If TeamStatsList.Item(X).TeamAssists / TeamStatsList.Item(X).TeamG > PPGAvg Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 23 Then
            'Question regarding team rebounds per game
            labQuestion.Text = "What is the team rebounds per game average for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Rebounds per game combine offensive and defensive team rebounds; 1,050 over 30 games
            ' is 35, box 3.
            Dim PPGAvg As Double = (TeamStatsList.Item(iOpPTeam).TeamOffRebounds + TeamStatsList.Item(iOpPTeam).TeamDefRebounds) / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 30.0"
            chkAnswer(2).Text = "30.0-33.0"
            chkAnswer(3).Text = "33.1-36.0"
            chkAnswer(4).Text = "36.1-40.0"
            chkAnswer(5).Text = "> 40.0"
            ' Under 30 is box 1, over 40 box 5.
            If PPGAvg < 30 Then
                iAnswer = 1
            ElseIf PPGAvg <= 33 Then
                iAnswer = 2
            ElseIf PPGAvg <= 36 Then
                iAnswer = 3
            ElseIf PPGAvg <= 40 Then
                iAnswer = 4
            ElseIf PPGAvg > 40 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 24 Then
            'Question regarding team rebounds per game % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of rebounds per game?"
            iPoints = 1
            ' Combined rebounds per game of the scouted team, computed as in question 23.
            Dim PPGAvg As Double = (TeamStatsList.Item(iOpPTeam).TeamOffRebounds + TeamStatsList.Item(iOpPTeam).TeamDefRebounds) / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To TeamList.Count
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamG > 0 Then
                    ' Other teams are summed the same way, offensive plus defensive, before
                    ' dividing by their games.
                    If (TeamStatsList.Item(X).TeamOffRebounds + TeamStatsList.Item(X).TeamDefRebounds) / TeamStatsList.Item(X).TeamG > PPGAvg Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 25 Then
            'Question regarding team steals per game
            labQuestion.Text = "What is the team steals per game average for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Steals per game; 180 steals in 30 games is 6.0, box 3.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamSteals / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 3.0"
            chkAnswer(2).Text = "3.0-5.0"
            chkAnswer(3).Text = "5.1-7.0"
            chkAnswer(4).Text = "7.1-9.0"
            chkAnswer(5).Text = "> 9.0"
            ' Bands are 2 steals wide between the fixed ends of 3 and 9.
            If PPGAvg < 3 Then
                iAnswer = 1
            ElseIf PPGAvg <= 5 Then
                iAnswer = 2
            ElseIf PPGAvg <= 7 Then
                iAnswer = 3
            ElseIf PPGAvg <= 9 Then
                iAnswer = 4
            ElseIf PPGAvg > 9 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 26 Then
            'Question regarding team steals per game % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of steals per game?"
            iPoints = 1
            ' Scouted team's steals per game is the reference for the rank.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamSteals / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To TeamList.Count
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamG > 0 Then
                    ' A strictly higher steals average moves the scouted team down one rank.
                    If TeamStatsList.Item(X).TeamSteals / TeamStatsList.Item(X).TeamG > PPGAvg Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 27 Then
            'Question regarding team blocks per game
            labQuestion.Text = "What is the team blocks per game average for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Blocks per game; 135 blocks in 30 games is 4.5, box 3.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamBlocks / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 3.0"
            chkAnswer(2).Text = "3.0-4.0"
            chkAnswer(3).Text = "4.1-5.0"
            chkAnswer(4).Text = "5.1-6.0"
            chkAnswer(5).Text = "> 6.0"
            ' Blocks bands are one per game wide, narrower than the steals bands.
            If PPGAvg < 3 Then
                iAnswer = 1
            ElseIf PPGAvg <= 4 Then
                iAnswer = 2
            ElseIf PPGAvg <= 5 Then
                iAnswer = 3
            ElseIf PPGAvg <= 6 Then
                iAnswer = 4
            ElseIf PPGAvg > 6 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 28 Then
            'Question regarding team blocks per game % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of blocks per game?"
            iPoints = 1
            ' Scouted team's blocks per game is the reference value.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).TeamBlocks / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To TeamList.Count
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamG > 0 Then
                    ' Teams with more blocks per game rank ahead; ties do not move the rank.
                    If TeamStatsList.Item(X).TeamBlocks / TeamStatsList.Item(X).TeamG > PPGAvg Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 29 Then
            'Question regarding team opponent points per game
            labQuestion.Text = "What is team points per game allowed average for " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Points allowed per game from the opponents' total; 2,400 over 30 games is exactly
            ' 80.0, which is box 4 rather than box 5.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).OpponentPoints / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "< 60.0"
            chkAnswer(2).Text = "60.0-67.0"
            chkAnswer(3).Text = "67.1-74.0"
            chkAnswer(4).Text = "74.1-80.0"
            chkAnswer(5).Text = "> 80.0"
            ' Uses the same bands as points scored in question 19.
            If PPGAvg < 60 Then
                iAnswer = 1
            ElseIf PPGAvg <= 67 Then
                iAnswer = 2
            ElseIf PPGAvg <= 74 Then
                iAnswer = 3
            ElseIf PPGAvg <= 80 Then
                iAnswer = 4
            ElseIf PPGAvg > 80 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 30 Then
            'Question regarding team opponent ppg % ranking
            labQuestion.Text = "Where does " & TeamList.Item(iOpPTeam).GetSchoolName & " rank in terms of points allowed per game?"
            iPoints = 1
            ' Points allowed per game of the scouted team, the reference for the reversed rank
            ' below.
            Dim PPGAvg As Double = TeamStatsList.Item(iOpPTeam).OpponentPoints / TeamStatsList.Item(iOpPTeam).TeamG
            For X = 1 To TeamList.Count
                If X <> iOpPTeam And TeamStatsList.Item(X).TeamG > 0 Then
                    ' Comparison is reversed here: a team ranks better for allowing fewer points,
                    ' so each other team with a lower average pushes the scouted team down one
                    ' rank.
                    If TeamStatsList.Item(X).OpponentPoints / TeamStatsList.Item(X).TeamG < PPGAvg Then
                        iPoints = iPoints + 1
                    End If
                End If
            Next
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "1-50"
            chkAnswer(2).Text = "51-100"
            chkAnswer(3).Text = "101-185"
            chkAnswer(4).Text = "186-270"
            chkAnswer(5).Text = "271-352"
            If iPoints <= 50 Then
                iAnswer = 1
            ElseIf iPoints <= 100 Then
                iAnswer = 2
            ElseIf iPoints <= 185 Then
                iAnswer = 3
            ElseIf iPoints <= 270 Then
                iAnswer = 4
            ElseIf iPoints <= 352 Then
                iAnswer = 5
            End If
        ElseIf iCurrentQuestion = 31 Then
            'Which player is their best free throw shooter
            labQuestion.Text = "Who is their most skilled free throw shooter?"
            ' From here on the player questions read PlayerList ratings instead of
            ' CurrentStatsList, so they do not depend on games played.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Scans the roster for the highest GetFT(1) value, keeping the first player to
                    ' reach it.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetFT(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetFT(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            ' Correct name goes in the random box and teammates fill the rest exactly as in the
            ' stat-leader questions.
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 32 Then
            'Which player has the best credits
            labQuestion.Text = "Who is their best overall player?"
            ' Best overall is the highest GetScoutedCredits(1) on the roster.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Strict greater-than keeps the earlier roster player when two players share
                    ' the top value.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetScoutedCredits(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetScoutedCredits(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 33 Then
            'Which player is their best scorer
            labQuestion.Text = "Who is their most skilled scorer?"
            ' Highest GetScoring(1) on the roster is the answer.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' A player replaces the running best only with a strictly higher value.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetScoring(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetScoring(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 34 Then
            'Which player is their best ball handler
            labQuestion.Text = "Who is their most skilled ball handler?"
            ' Highest GetHandling(1) on the roster is the answer.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Roster order decides ties, as in the other rating scans.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetHandling(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetHandling(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 35 Then
            'Which player is their second best overall player
            labQuestion.Text = "Who is their second best overall player?"
            ' Two passes over the roster: the first finds the top rating, the second the best
            ' player below it.
            iPoints = 0
            iPlayer = 0
            ' Holds the second-highest rating found so far in the second pass.
            Dim iScdHighestPts As Short = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' First pass only records the top value; no player is chosen yet.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetScoutedCredits(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetScoutedCredits(1)
                    End If
                Next
                ' Keeps the highest rating strictly below the top one, so every player tied for
                ' first is skipped; with ratings 80, 80 and 75 the answer is the 75 player.
                For X = 1 To .NumPlayers
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetScoutedCredits(1) > iScdHighestPts And PlayerList.Item(.GetCurrentPlayers(X)).GetScoutedCredits(1) < iPoints Then
                        iScdHighestPts = PlayerList.Item(.GetCurrentPlayers(X)).GetScoutedCredits(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            ' Second-best player is placed and distractors drawn just as in the single-leader
            ' questions, so a player tied for first can appear as a wrong answer.
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 36 Then
            'Which player is their best defender
            labQuestion.Text = "Who is their best defender?"
            ' Highest GetDefender(1) on the roster is the answer.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' First player to reach the top defender value is kept.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetDefender(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetDefender(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 37 Then
            'Which player is their best rebounder
            labQuestion.Text = "Who is their most skilled rebounder?"
            ' Rebounding skill is the sum of the defensive and offensive rebound ratings.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' A player with ratings 60 and 55 scores 115 and beats one with 70 and 40, who
                    ' scores 110.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetDReb(1) + PlayerList.Item(.GetCurrentPlayers(X)).GetOReb(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetDReb(1) + PlayerList.Item(.GetCurrentPlayers(X)).GetOReb(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 38 Then
            'Which player is their best shot blocker
            labQuestion.Text = "Who is their most skilled shot blocker?"
            ' Highest GetBlock(1) on the roster is the answer.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Strict scan, earlier roster player wins ties.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetBlock(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetBlock(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 39 Then
            'Which player is their best ball stealer
            labQuestion.Text = "Who is their most skilled player at stealing the ball?"
            ' Highest GetSteal(1) on the roster is the answer.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To .NumPlayers
                    ' Same scan and placement as the other single-rating questions.
                    If PlayerList.Item(.GetCurrentPlayers(X)).GetSteal(1) > iPoints Then
                        iPoints = PlayerList.Item(.GetCurrentPlayers(X)).GetSteal(1)
                        iPlayer = .GetCurrentPlayers(X)
                    End If
                Next
            End With
            chkAnswer(iAnswer).Text = ConvertPosition(PlayerList.Item(iPlayer).Position) & " " & PlayerList.Item(iPlayer).GetFirstName & " " & PlayerList.Item(iPlayer).GetLastName
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        iPlayer1 = Int(Rnd() * TeamList.Item(iOpPTeam).NumPlayers) + 1
                        iPlayer2 = TeamList.Item(iOpPTeam).GetCurrentPlayers(iPlayer1)
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    chkAnswer(X).Text = ConvertPosition(PlayerList.Item(iPlayer2).Position) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName
                End If
            Next
        ElseIf iCurrentQuestion = 40 Then
            'What is their overall athleticism level
            labQuestion.Text = "How would you rate the average athleticism of their starting lineup?"
            ' iPlayer is reused here as a rating sum, not a player index.
            iPoints = 0
            iPlayer = 0
            With TeamList.Item(iOpPTeam)
                For X = 1 To 5
                    ' Sums the athletic rating of the five depth-chart starters.
                    iPlayer = iPlayer + PlayerList.Item(.GetDepthChart(X)).GetAthletic(1)
                Next
            End With
            ' Int floors the mean, so a sum of 424 gives 84.8 and then 84, which is Good rather
            ' than Excellent.
            iPlayer = Int(iPlayer / 5)
            ' Scale runs from best in box 1 to worst in box 5, the reverse of the stat bands, and
            ' anything below 40 is Poor.
            If iPlayer >= 85 Then
                iAnswer = 1
            ElseIf iPlayer >= 70 Then
                iAnswer = 2
            ElseIf iPlayer >= 55 Then
                iAnswer = 3
            ElseIf iPlayer >= 40 Then
                iAnswer = 4
            Else
                iAnswer = 5
            End If
            ' Boxes are unchecked after iAnswer is set; no random placement is used for this
            ' scale.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            ' Labels follow the same order as the thresholds above.
            chkAnswer(1).Text = "Excellent"
            chkAnswer(2).Text = "Good"
            chkAnswer(3).Text = "Average"
            chkAnswer(4).Text = "Below Average"
            chkAnswer(5).Text = "Poor"
        ElseIf iCurrentQuestion = 41 Then
            'Best positional matchup
            labQuestion.Text = "At which starting position do we have the most favorable matchup?"
            ' Difference in this branch is our starter's scouted rating minus theirs at the same
            ' depth-chart slot.
            iPoints = 0
            ' Starting at -1000 lets the first slot's difference become the running best as long
            ' as it is larger than that.
            iPlayer = -1000
            With TeamList.Item(iOpPTeam)
                For X = 1 To 5
                    ' Largest difference wins and ties keep the earlier slot; differences 5, -3,
                    ' 12, 12 and 0 give box 3.
                    If PlayerList.Item(TeamList.Item(iMyTeam).GetDepthChart(X)).GetScoutedCredits(1) - PlayerList.Item(.GetDepthChart(X)).GetScoutedCredits(1) > iPlayer Then
                        iPlayer = PlayerList.Item(TeamList.Item(iMyTeam).GetDepthChart(X)).GetScoutedCredits(1) - PlayerList.Item(.GetDepthChart(X)).GetScoutedCredits(1)
                        iAnswer = X
                    End If
                Next
            End With
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                iPlayer1 = TeamList.Item(iOpPTeam).GetDepthChart(X)
                iPlayer2 = TeamList.Item(iMyTeam).GetDepthChart(X)
                ' Each box shows the slot's position from ConvertPosition(X), our starter, "vs."
                ' and theirs, so box X is slot X and matches iAnswer directly.
                chkAnswer(X).Text = ConvertPosition(X) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName & " vs. " & PlayerList.Item(iPlayer1).GetFirstName & " " & PlayerList.Item(iPlayer1).GetLastName
            Next
        ElseIf iCurrentQuestion = 42 Then
            'Worst positional matchup
            labQuestion.Text = "At which starting position do we have the least favorable matchup?"
            iPoints = 0
            ' Starting at 10000, the smallest difference wins; with differences 5, -3, 12, 12 and
            ' 0 box 2 is the answer.
            iPlayer = 10000
            With TeamList.Item(iOpPTeam)
                For X = 1 To 5
                    ' Same difference as question 41 with the comparison reversed.
                    If PlayerList.Item(TeamList.Item(iMyTeam).GetDepthChart(X)).GetScoutedCredits(1) - PlayerList.Item(.GetDepthChart(X)).GetScoutedCredits(1) < iPlayer Then
                        iPlayer = PlayerList.Item(TeamList.Item(iMyTeam).GetDepthChart(X)).GetScoutedCredits(1) - PlayerList.Item(.GetDepthChart(X)).GetScoutedCredits(1)
                        iAnswer = X
                    End If
                Next
            End With
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                iPlayer1 = TeamList.Item(iOpPTeam).GetDepthChart(X)
                iPlayer2 = TeamList.Item(iMyTeam).GetDepthChart(X)
                ' Boxes are labelled exactly as in question 41, one matchup per starting slot.
                chkAnswer(X).Text = ConvertPosition(X) & " " & PlayerList.Item(iPlayer2).GetFirstName & " " & PlayerList.Item(iPlayer2).GetLastName & " vs. " & PlayerList.Item(iPlayer1).GetFirstName & " " & PlayerList.Item(iPlayer1).GetLastName
            Next
        ElseIf iCurrentQuestion = 43 Then
            'Question about the skills of their 6th man
            iPlayer1 = TeamList.Item(iOpPTeam).GetDepthChart(6)
            ' Player's name is put in the question itself because all five boxes are category
            ' labels.
            labQuestion.Text = "Their sixth man is " & PlayerList.Item(iPlayer1).GetFirstName & " " & PlayerList.Item(iPlayer1).GetLastName & ". What's his strongest attribute?"
            iPoints = 0
            iPlayer = 0
            With PlayerList.Item(TeamList.Item(iOpPTeam).GetDepthChart(6))
                ' Five categories are checked in order, each needing a strictly higher rating than
                ' the best so far, so an earlier category wins ties; if every rating is 0 none
                ' passes and the random iAnswer stays.
                If .GetScoring(1) > iPoints Then
                    iAnswer = 1
                    iPoints = .GetScoring(1)
                End If
                If .GetDefender(1) > iPoints Then
                    iAnswer = 2
                    iPoints = .GetDefender(1)
                End If
                ' Rebounding counts the larger of the defensive and offensive ratings. With
                ' scoring 70, defense 70, DReb 65 and OReb 72, the 72 beats 70, so rebounding
                ' becomes the answer at 72.
                If .GetDReb(1) > iPoints Or .GetOReb(1) > iPoints Then
                    iAnswer = 3
                    If .GetDReb(1) > .GetOReb(1) Then
                        iPoints = .GetDReb(1)
                    Else
                        iPoints = .GetOReb(1)
                    End If
                End If
                If .GetPassing(1) > iPoints Then
                    iAnswer = 4
                    iPoints = .GetPassing(1)
                End If
                ' Stealing/blocking likewise counts the larger of two ratings; continuing the
                ' example with steal 50 and block 72, 72 does not exceed 72, so rebounding stays
                ' correct.
                If .GetSteal(1) > iPoints Or .GetBlock(1) > iPoints Then
                    iAnswer = 5
                    If .GetSteal(1) > .GetBlock(1) Then
                        iPoints = .GetSteal(1)
                    Else
                        iPoints = .GetBlock(1)
                    End If
                End If
            End With
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            ' Labels are written in the same order as the category tests, so iAnswer 1 to 5 names
            ' the right one.
            chkAnswer(1).Text = "Scoring"
            chkAnswer(2).Text = "Defense"
            chkAnswer(3).Text = "Rebounding"
            chkAnswer(4).Text = "Passing"
            chkAnswer(5).Text = "Stealing/Shot Blocking"
        ElseIf iCurrentQuestion = 44 Then
            'Question about the overall offense
            labQuestion.Text = "What is the primary offense used by " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            ' iAnswer keeps its random value here; only the offense number is searched for.
            iPoints = 0
            With TeamList.Item(iOpPTeam)
                ' Scans the ten offense weights and keeps in iPlayer the first set with the
                ' largest weight, which then indexes sStuff.
                For X = 1 To 10
                    If .GetOffenseSets(X) > iPoints Then
                        iPoints = .GetOffenseSets(X)
                        iPlayer = X
                    End If
                Next
            End With
            ' Names 1 to 10 line up with offense set numbers 1 to 10 returned by GetOffenseSets.
            sStuff(1) = "motion"
            sStuff(2) = "flex"
            sStuff(3) = "high post"
            sStuff(4) = "shuffle"
            sStuff(5) = "princeton"
            sStuff(6) = "triangle"
            sStuff(7) = "5 out"
            sStuff(8) = "1-3-1 zone attack"
            sStuff(9) = "2-3 zone attack"
            sStuff(10) = "1-2-2 zone attack"
            ' Correct offense goes in the random box; the other boxes get distinct random names
            ' from the ten.
            chkAnswer(iAnswer).Text = sStuff(iPlayer)
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                If X <> iAnswer Then
                    blnDone = False
                    Do While blnDone = False
                        blnDone = True
                        ' Draws an offense number 1 to 10; a name already in any box, including
                        ' the correct one, is rejected and redrawn.
                        iPlayer = Int(Rnd() * 10) + 1
                        For Z = 1 To 5
                            If chkAnswer(Z).Text = sStuff(iPlayer) Then
                                blnDone = False
                            End If
                        Next
                    Loop
                    ' Written only after it passed the duplicate check, so later boxes test
                    ' against it.
                    chkAnswer(X).Text = sStuff(iPlayer)
                End If
            Next
        ElseIf iCurrentQuestion = 45 Then
            'Question about the overall defense half court
            labQuestion.Text = "What is the primary half court defense used by " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            With TeamList.Item(iOpPTeam)
                ' Only defense sets 1 to 5 are half-court choices; the slot with the largest
                ' weight is the answer box directly because sStuff2 fills boxes in slot order.
                For X = 1 To 5
                    If .GetDefenseSets(X) > iPoints Then
                        iPoints = .GetDefenseSets(X)
                        iAnswer = X
                    End If
                Next
            End With
            ' Half-court names in the same order as defense sets 1 to 5.
            sStuff2(1) = "man-to-man"
            sStuff2(2) = "2-3 zone"
            sStuff2(3) = "1-3-1 zone"
            sStuff2(4) = "1-2-2 zone"
            sStuff2(5) = "3-2 zone"
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                ' All five defenses are listed in fixed order, so no random placement or duplicate
                ' checks are needed.
                chkAnswer(X).Text = sStuff2(X)
            Next
        ElseIf iCurrentQuestion = 46 Then
            'Question about the overall defense full court
            labQuestion.Text = "What is the primary full court defense used by " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            iPoints = 0
            ' Box 1 is the answer when no full-court weight is above 0.
            iAnswer = 1
            With TeamList.Item(iOpPTeam)
                ' Full-court defenses are sets 6 to 10 of the same GetDefenseSets list.
                For X = 6 To 10
                    If .GetDefenseSets(X) > iPoints Then
                        iPoints = .GetDefenseSets(X)
                        ' Sets 6 to 10 map to boxes 1 to 5; if set 8 has the largest weight, box 3
                        ' is correct.
                        iAnswer = X - 5
                    End If
                Next
            End With
            sStuff2(1) = "full court man-to-man"
            sStuff2(2) = "1-2-1-1 full court press"
            sStuff2(3) = "1-2-2 full court press"
            sStuff2(4) = "2-2-1 full court press"
            sStuff2(5) = "2-2-1 half court press"
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
                chkAnswer(X).Text = sStuff2(X)
            Next
        ElseIf iCurrentQuestion = 47 Then
            'Question about their offensive pace
            labQuestion.Text = "What style offensive pace is used by " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            ' Pace values map in pairs: up to 2 Very Slow, up to 4 Slow, up to 6 Normal, up to 8
            ' Fast, up to 10 Very Fast; a pace of 5 gives Normal, and a value above 10 matches no
            ' test.
            If TeamList.Item(iOpPTeam).OffPace <= 2 Then
                iAnswer = 1
            ElseIf TeamList.Item(iOpPTeam).OffPace <= 4 Then
                iAnswer = 2
            ElseIf TeamList.Item(iOpPTeam).OffPace <= 6 Then
                iAnswer = 3
            ElseIf TeamList.Item(iOpPTeam).OffPace <= 8 Then
                iAnswer = 4
            ElseIf TeamList.Item(iOpPTeam).OffPace <= 10 Then
                iAnswer = 5
            End If
            ' Boxes are unchecked and labelled in the same slow-to-fast order as the tests.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "Very Slow"
            chkAnswer(2).Text = "Slow"
            chkAnswer(3).Text = "Normal"
            chkAnswer(4).Text = "Fast"
            chkAnswer(5).Text = "Very Fast"
        ElseIf iCurrentQuestion = 48 Then
            'Question about their transition usage
            labQuestion.Text = "How much of a transition offense is run by " & TeamList.Item(iOpPTeam).GetSchoolName & "?"
            ' TransOff up to 10 is box 1, up to 25 box 2, up to 40 box 3, up to 60 box 4 and
            ' anything higher box 5; 30 gives "A decent amount".
            If TeamList.Item(iOpPTeam).TransOff <= 10 Then
                iAnswer = 1
            ElseIf TeamList.Item(iOpPTeam).TransOff <= 25 Then
                iAnswer = 2
            ElseIf TeamList.Item(iOpPTeam).TransOff <= 40 Then
                iAnswer = 3
            ElseIf TeamList.Item(iOpPTeam).TransOff <= 60 Then
                iAnswer = 4
            Else
                iAnswer = 5
            End If
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "Little to None"
            chkAnswer(2).Text = "Some"
            chkAnswer(3).Text = "A decent amount"
            chkAnswer(4).Text = "A high amount"
            chkAnswer(5).Text = "It is their primary style of play"
        ElseIf iCurrentQuestion = 49 Then
            'Question about their offensive focus
            labQuestion.Text = "Where does the offensive focus of " & TeamList.Item(iOpPTeam).GetSchoolName & " lie at?"
            ' OffFocus 1 to 5 maps straight to the box of the same number, from heavily inside to
            ' heavily outside; any other value keeps the random draw.
            If TeamList.Item(iOpPTeam).OffFocus = 1 Then
                iAnswer = 1
            ElseIf TeamList.Item(iOpPTeam).OffFocus = 2 Then
                iAnswer = 2
            ElseIf TeamList.Item(iOpPTeam).OffFocus = 3 Then
                iAnswer = 3
            ElseIf TeamList.Item(iOpPTeam).OffFocus = 4 Then
                iAnswer = 4
            ElseIf TeamList.Item(iOpPTeam).OffFocus = 5 Then
                iAnswer = 5
            End If
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "Heavily Inside"
            chkAnswer(2).Text = "Focused Inside"
            chkAnswer(3).Text = "Balanced"
            chkAnswer(4).Text = "Focused Outside"
            chkAnswer(5).Text = "Heavily Outside"
        ElseIf iCurrentQuestion = 50 Then
            'Question about their tendencies to press
            labQuestion.Text = "How often will " & TeamList.Item(iOpPTeam).GetSchoolName & " press us?"
            ' PressOpt up to 3 is box 1, up to 5 box 2, up to 7 box 3, up to 9 box 4 and exactly
            ' 10 box 5; a value of 6 reads "About half the game".
            If TeamList.Item(iOpPTeam).PressOpt <= 3 Then
                iAnswer = 1
            ElseIf TeamList.Item(iOpPTeam).PressOpt <= 5 Then
                iAnswer = 2
            ElseIf TeamList.Item(iOpPTeam).PressOpt <= 7 Then
                iAnswer = 3
            ElseIf TeamList.Item(iOpPTeam).PressOpt <= 9 Then
                iAnswer = 4
            ElseIf TeamList.Item(iOpPTeam).PressOpt = 10 Then
                iAnswer = 5
            End If
            ' Press frequency labels run from least to most, matching the order of the tests.
            For X = 1 To 5
                chkAnswer(X).CheckState = CheckState.Unchecked
            Next
            chkAnswer(1).Text = "Not unless they absolutely have to"
            chkAnswer(2).Text = "Sparingly"
            chkAnswer(3).Text = "About half the game"
            chkAnswer(4).Text = "Most of the time"
            chkAnswer(5).Text = "Almost the entire game"
        End If
        ' Guard released only after every box is relabelled and unchecked, so the next
        ' CheckedChanged comes from the user's own pick.
        bCheckChanged = False
    End Sub

    ''' <summary>
    ''' Makes the boxes behave like radio buttons: whichever box raised the event is checked, the
    ''' rest unchecked, and its index stored as the pick. Clicking the box that is already checked
    ''' unchecks it, but the handler checks it again, so a pick can be changed but not cleared.
    ''' </summary>
    Private Sub chkAnswer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim X As Short
        'Change the checks for the controls
        If bActivated = True Then
            ' An open guard means this is a user click rather than a change made by this handler
            ' or by LoadNextQuestion.
            If bCheckChanged = False Then
                ' Closed first because setting CheckState below raises CheckedChanged on the other
                ' boxes, and those nested calls must return at once.
                bCheckChanged = True
                For X = 1 To 5
                    ' Matches the sender by its Name through late binding, so each box must have
                    ' its own Name.
                    If chkAnswer(X).Name = sender.name Then
                        chkAnswer(X).CheckState = CheckState.Checked
                        iAnswerChosen = X
                    Else
                        chkAnswer(X).CheckState = CheckState.Unchecked
                    End If
                Next
                ' Reopened once all five states are set, ready for the next click.
                bCheckChanged = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scores the current pick, updates the score label, and asks another question until six have
    ''' been asked.
    ''' </summary>
    Private Sub butAnwser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butAnwser.Click
        'Play the button sound for the click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        'Check answer
        If iAnswerChosen = iAnswer Then
            ' A pick counts only when its box equals iAnswer; with no pick iAnswerChosen is 0 and
            ' the answer is wrong.
            iCorrect = iCorrect + 1
        End If
        ' Shown as right over asked, for example 3/4 after four answers.
        labScore.Text = iCorrect & "/" & iQuestions
        'Reload question screen if less than 5 questions have been asked
        If iQuestions <= 5 Then
            ' LoadQuiz shows question 1, and answering questions 1 to 5 loads the next, so the
            ' quiz asks six questions; answering the sixth leaves iQuestions at 6 and ends the
            ' quiz.
            LoadNextQuestion()
        Else
            ' Swapping the buttons stops further answers and leaves closing as the only step,
            ' which is where the bonus is applied.
            butAnwser.Visible = False
            butClose.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets the bonus to the number of right answers minus 3, so scores 0 to 6 give -3 to +3; four
    ''' right gives +1. iHA picks HomeBonus or AwayBonus, the same side LoadQuiz reset to 0.
    ''' </summary>
    Private Sub butClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butClose.Click
        'Play the button sound for the click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        'Set the bonus
        If iHA = 0 Then
            ' Chain covers every count from 0 to 6, the full range six questions can produce.
            If iCorrect = 0 Then
                HomeBonus = -3
            ElseIf iCorrect = 1 Then
                HomeBonus = -2
            ElseIf iCorrect = 2 Then
                HomeBonus = -1
            ElseIf iCorrect = 3 Then
                ' Three right is neutral, the same value LoadQuiz set at the start.
                HomeBonus = 0
            ElseIf iCorrect = 4 Then
                HomeBonus = 1
            ElseIf iCorrect = 5 Then
                HomeBonus = 2
            ElseIf iCorrect = 6 Then
                HomeBonus = 3
            End If
        ElseIf iHA = 1 Then
            ' Away side uses the same mapping as the home side above.
            If iCorrect = 0 Then
                AwayBonus = -3
            ElseIf iCorrect = 1 Then
                AwayBonus = -2
            ElseIf iCorrect = 2 Then
                AwayBonus = -1
            ElseIf iCorrect = 3 Then
                AwayBonus = 0
            ElseIf iCorrect = 4 Then
                AwayBonus = 1
            ElseIf iCorrect = 5 Then
                AwayBonus = 2
            ElseIf iCorrect = 6 Then
                AwayBonus = 3
            End If
        End If
        'Set quiz hold
        QuizHold = 0
        'Close this window
        Close()
    End Sub
End Class
