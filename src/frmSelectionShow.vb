''' <summary>
''' Runs a step-by-step presentation of tournament pairings, with a two-line commentary for each
''' game. Load hides the top bar's frames, moves the overlay controls onto the header and base
''' pictures, and copies the play-in games (schedule list 122) and first-round games (schedule lists
''' 124 and 125) into the form's arrays. After that, each Next click or timer tick calls DoNext,
''' which advances mlTournComment one step: four play-in games, then 32 first-round games, then a
''' closing message. Close restores the top bar. mlActive keeps Resize from laying out the form
''' before load has finished.
''' </summary>
Public Class frmSelectionShow

    '###############################################################################
    '#   Variable Declarations
    '###############################################################################

    Dim mlTourn(0 To 8) As Int16
    ''' <summary>
    ''' Rows 1 to 32 hold one first-round game each, in the order load found them: column 1 is the
    ''' home team's index into TeamList and column 2 its seed. Row 0 and column 0 are never filled.
    ''' Mirrors mlTournAssn row for row.
    ''' </summary>
    Dim mlTournSeed(32, 2) As Int16
    ''' <summary>
    ''' Same layout as mlTournSeed but for the visitor. DoNext treats a visitor team index of 0 as
    ''' an open slot to be filled by a play-in winner.
    ''' </summary>
    Dim mlTournAssn(32, 2) As Int16
    ''' <summary>
    ''' Region index for each first-round row, passed to League.GetRegions when that game is shown.
    ''' </summary>
    Dim mlTournReg(32) As Int16
    ''' <summary>
    ''' Step counter for DoNext, which adds one before reading it. Load starts it at -4, so the
    ''' steps run -3 to 0 for the play-in games, 1 to 32 for the first-round rows, and 33 for the
    ''' wrap-up. Any value above 33 matches no branch and shows nothing new.
    ''' </summary>
    Dim mlTournComment As Int16
    ''' <summary>
    ''' Stays False until load ends. Resize events raised while load is still setting MdiParent and
    ''' Dock therefore skip ResizeForm, and load calls it once itself at the end.
    ''' </summary>
    Dim mlActive As Boolean

    ''' <summary>
    ''' Load hides the top bar, moves the overlays, fills the arrays with the controls disabled,
    ''' then docks into the background form and lays out once. DoNext depends on the arrays being
    ''' filled here before butNext or chkAutoRun is enabled.
    ''' </summary>
    Private Sub frmSelectionShow_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i, j, k As Int16
        Dim mlSched As New CSchedule
        sActiveForm = ""
        mlActive = False

        'Remove the header stuff
        frmTopBar.fraMain.Visible = False
        frmTopBar.fraMenu.Visible = False
        frmTopBar.fraTopBarMenu.Visible = False
        frmTopBar.fraUser.Visible = False

        ' Converts the form-relative location to screen coordinates and then to imgHeader's client
        ' coordinates before changing Parent. The control then stays at the same spot on screen
        ' but is drawn over the picture. Swapping these two lines would read the old location as
        ' relative to the picture and shift the control.
        imgAssnLogo.Location = imgHeader.PointToClient(PointToScreen(imgAssnLogo.Location))
        imgAssnLogo.Parent = imgHeader

        labRegion.Location = imgHeader.PointToClient(PointToScreen(labRegion.Location))
        labRegion.Parent = imgHeader

        ' The same location conversion is applied to the comment labels, logos, names and records
        ' that sit over imgBase.
        labComment0.Location = imgBase.PointToClient(PointToScreen(labComment0.Location))
        labComment0.Parent = imgBase

        labComment1.Location = imgBase.PointToClient(PointToScreen(labComment1.Location))
        labComment1.Parent = imgBase

        imgHomeLogo.Location = imgBase.PointToClient(PointToScreen(imgHomeLogo.Location))
        imgHomeLogo.Parent = imgBase

        labHome.Location = imgBase.PointToClient(PointToScreen(labHome.Location))
        labHome.Parent = imgBase

        labHomeRecord.Location = imgBase.PointToClient(PointToScreen(labHomeRecord.Location))
        labHomeRecord.Parent = imgBase

        imgVisitorLogo.Location = imgBase.PointToClient(PointToScreen(imgVisitorLogo.Location))
        imgVisitorLogo.Parent = imgBase

        labVisitor.Location = imgBase.PointToClient(PointToScreen(labVisitor.Location))
        labVisitor.Parent = imgBase

        labVisitorRecord.Location = imgBase.PointToClient(PointToScreen(labVisitorRecord.Location))
        labVisitorRecord.Parent = imgBase

        'Assign the images
        If fileExists(League.GetLogoPath + "assn/" + League.GetLeagueLogoPath) = True Then
            imgAssnLogo.Image = Image.FromFile(League.GetLogoPath + "assn/" + League.GetLeagueLogoPath)
        Else
            ' Without a logo file the box is left empty, so Image.FromFile is never called on a
            ' missing path.
            imgAssnLogo.Image = Nothing
        End If

        'Assign the region
        labRegion.Text = League.GetLeagueName

        'Empty the schedule info
        labVisitorRecord.Text = ""
        ' The records stay blank until the first DoNext fills them.
        labHomeRecord.Text = ""

        'Disable commands
        chkAutoRun.Enabled = False
        ' Disabled while the schedules are read so no click or tick can run DoNext on half-filled
        ' arrays. butClose stays disabled until the wrap-up step.
        butNext.Enabled = False
        butClose.Enabled = False

        'Initialize Schedule File
        mlSched.InitializePostSeasonSchedules()

        ' Starts one below the first play-in step, so the first DoNext lands on -3.
        mlTournComment = -4

        'Find the right bracket
        i = 0
        ' Each matching game in schedule list 122 takes two consecutive mlTourn slots: home in the
        ' odd slot, visitor in the even one. For example, a first game with home 12 and visitor 40
        ' gives mlTourn(1)=12 and mlTourn(2)=40. Four games fill slots 1 to 8. A fifth would index
        ' past the array's upper bound of 8 and raise an exception.
        For j = 1 To ScheduleList(122).Count
            'Check the round number and grab data
            If (ScheduleList(122).Item(j).TournamentNumber = 10) Then
                i = i + 1
                mlTourn(i) = ScheduleList(122).Item(j).Home              'set home team number
                i = i + 1
                mlTourn(i) = ScheduleList(122).Item(j).Visitor           'set away team number
            End If
        Next

        ' The row counter runs across both lists without resetting, so all matches from list 124
        ' come before those from list 125. Each row number is the DoNext step that shows that
        ' game. More than 32 matches would exceed the arrays' bounds.
        i = 0
        For j = 124 To 125
            'Find the right bracket
            For k = 1 To ScheduleList(j).Count
                'Check the round number and grab data
                If (ScheduleList(j).Item(k).TournamentNumber = 10) Then
                    i = i + 1
                    mlTournReg(i) = ScheduleList(j).Item(k).Region
                    ' The seed arrays hold home data and the Assn arrays hold visitor data. The
                    ' same row i ties team and seed together.
                    mlTournSeed(i, 1) = ScheduleList(j).Item(k).Home               'set home team number
                    mlTournAssn(i, 1) = ScheduleList(j).Item(k).Visitor            'set away team number
                    mlTournSeed(i, 2) = ScheduleList(j).Item(k).HomeSeed           'set home team seed
                    mlTournAssn(i, 2) = ScheduleList(j).Item(k).VisitorSeed        'set away team seed
                End If
            Next
        Next

        'Activate the screen objects
        chkAutoRun.Enabled = True
        butNext.Enabled = True

        ' Becomes a child of the background form and fills it. The sizes ResizeForm reads are
        ' therefore the docked ones.
        MdiParent = frmBackground
        Dock = DockStyle.Fill

        ' Lays out once while mlActive is still False, then lets later Resize events do the same.
        ResizeForm()
        mlActive = True

    End Sub


    ''' <summary>
    ''' Stretches the header to the form's width and pins the association logo 170 pixels from its
    ''' right end, with the region label ending 10 pixels left of the logo. Then centers imgBase in
    ''' the area below the header. Example: Height 800, header 100 and base 400 give Top =
    ''' (800-400-100)/2+100 = 250. The division yields a Double that is rounded back to whole pixels
    ''' on assignment.
    ''' </summary>
    Private Sub ResizeForm()

        imgHeader.Width = Width
        imgAssnLogo.Left = imgHeader.Width - 170
        labRegion.Left = imgAssnLogo.Left - labRegion.Width - 10

        imgBase.Top = ((Me.Height - imgBase.Height - imgHeader.Height) / 2) + imgHeader.Height
        imgBase.Left = ((Me.Width - imgBase.Width) / 2)

        ' The three widget forms are hidden on every layout pass, not only the first.
        frmWidget.Visible = False
        frmWidget2.Visible = False
        frmWidget3.Visible = False


    End Sub

    ''' <summary>
    ''' Takes both current images before detaching them from the boxes, so neither box is left
    ''' holding a disposed image. Disposing also releases the files that Image.FromFile keeps open,
    ''' before DoNext loads the next pair.
    ''' </summary>
    Private Sub ClearLogos()
        Dim oldImages() As Image = {imgVisitorLogo.Image, imgHomeLogo.Image}
        imgVisitorLogo.Image = Nothing
        imgHomeLogo.Image = Nothing
        For Each img As Image In oldImages
            If img IsNot Nothing Then img.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' Advances the presentation one step and fills the logos, names, records and both comment
    ''' labels for that step. Called by both butNext and Timer1, so auto-run and manual clicks share
    ''' the same counter.
    ''' </summary>
    Private Sub DoNext()

        Dim i, k As Int16
        Dim t As Int16

        ' Incremented before the checks, so the value tested is the step being shown now.
        mlTournComment += 1
        ' Steps -3 to 0 show the four play-in games read into mlTourn.
        If mlTournComment <= 0 Then
            ClearLogos()
            ' Each step picks one home and visitor slot pair: -3 picks 1 and 2, -2 picks 3 and 4,
            ' -1 picks 5 and 6, 0 picks 7 and 8. k is always the odd (home) slot and i the even
            ' (visitor) slot.
            If mlTournComment = -3 Then
                k = 1
                i = 2
            ElseIf mlTournComment = -2 Then
                k = 3
                i = 4
            ElseIf mlTournComment = -1 Then
                k = 5
                i = 6
            ElseIf mlTournComment = 0 Then
                k = 7
                i = 8
            End If

            'Play In Games
            labRegion.Text = "Dayton"
            ' Recomputes the left edge from the label's current width after the text changes,
            ' using the same rule as ResizeForm.
            labRegion.Left = imgAssnLogo.Left - labRegion.Width - 10

            ' The visitor side comes from slot i. The file check keeps Image.FromFile from failing
            ' on a team with no logo.
            If fileExists(League.GetLogoPath + TeamList.Item(mlTourn(i)).GetLogoPath) = True Then
                imgVisitorLogo.Image = Image.FromFile(League.GetLogoPath + TeamList.Item(mlTourn(i)).GetLogoPath)
            Else
                imgVisitorLogo.Image = Nothing
            End If

            labVisitor.Text = TeamList.Item(mlTourn(i)).GetTeamAbbrev
            ' The record is shown as wins-losses in parentheses, for example "(20-11)".
            labVisitorRecord.Text = "(" & TeamList.Item(mlTourn(i)).Wins & "-" & TeamList.Item(mlTourn(i)).Losses & ")"

            If fileExists(League.GetLogoPath + TeamList.Item(mlTourn(k)).GetLogoPath) = True Then
                imgHomeLogo.Image = Image.FromFile(League.GetLogoPath + TeamList.Item(mlTourn(k)).GetLogoPath)
            Else
                imgHomeLogo.Image = Nothing
            End If

            labHome.Text = TeamList.Item(mlTourn(k)).GetTeamAbbrev
            labHomeRecord.Text = "(" & TeamList.Item(mlTourn(k)).Wins & "-" & TeamList.Item(mlTourn(k)).Losses & ")"

            If mlTournComment = -3 Then
                labComment0.Text = "The tournament kicks off with one of four play-in games which will put " & TeamList.Item(mlTourn(k)).GetSchoolName & " against " & TeamList.Item(mlTourn(i)).GetSchoolName & " for the chance to move into the field of 64."
                ' Rnd returns a value in [0, 1), so 5*Rnd lies in [0, 5), Int gives 0 to 4, and
                ' adding 1 gives 1 to 5, one per line below. For example, Rnd = 0.63 gives 3.15,
                ' which becomes 3 and then 4.
                t = Int(5 * Rnd()) + 1

                If t = 1 Then
                    labComment1.Text = "I think you mean the chance to get destroyed in the first round on national television."
                ElseIf t = 2 Then
                    labComment1.Text = "This one should be interesting. The teams are pretty evenly matched and it should be a close one."
                ElseIf t = 3 Then
                    labComment1.Text = "The play-in game is good national exposure for these two schools. However, no matter who wins neither one of them is going to beat a top seed."
                ElseIf t = 4 Then
                    labComment1.Text = "So is this the matchup of the worst of the best or the best of the worst? Oh well, at least it should be a close game."
                Else
                    labComment1.Text = "The loser goes home before entering the field of 64...the winner goes home after round 1. Either way, they're both going to be losers at the end of the day."
                End If
            ElseIf mlTournComment = -2 Then
                labComment0.Text = "From there we move to the second play-in game which will put " & TeamList.Item(mlTourn(k)).GetSchoolName & " against " & TeamList.Item(mlTourn(i)).GetSchoolName & " also for the chance to earn a 16 seed."
                t = Int(5 * Rnd()) + 1
                If t = 1 Then
                    labComment1.Text = "I think you mean the chance to get destroyed in the first round on national television."
                ElseIf t = 2 Then
                    labComment1.Text = "This one should be interesting. The teams are pretty evenly matched and it should be a close one."
                ElseIf t = 3 Then
                    labComment1.Text = "The play-in game is good national exposure for these two schools. However, no matter who wins neither one of them is going to beat a top seed."
                ElseIf t = 4 Then
                    labComment1.Text = "So is this the matchup of the worst of the best or the best of the worst? Oh well, at least it should be a close game."
                Else
                    labComment1.Text = "The loser goes home before entering the field of 64...the winner goes home after round 1. Either way, they're both going to be losers at the end of the day."
                End If
            ElseIf mlTournComment = -1 Then
                ' The last two play-in steps use a different set of five lines from the first two.
                labComment0.Text = "The other two play-in games feature the four weakest at-large teams. First up will be " & TeamList.Item(mlTourn(k)).GetSchoolName & " against " & TeamList.Item(mlTourn(i)).GetSchoolName & " with the winner advancing into a 12 seed."
                t = Int(5 * Rnd()) + 1
                If t = 1 Then
                    labComment1.Text = "I'm going to keep a close eye on the winner of this one. We know the 12 seeds are always dangerous in the tournament."
                ElseIf t = 2 Then
                    labComment1.Text = "This one should be interesting. The teams are pretty evenly matched and it should be a close one."
                ElseIf t = 3 Then
                    labComment1.Text = "You have to wonder if the winner will be able to pull a first round upset after having to play a game just to get into the field of 64."
                ElseIf t = 4 Then
                    labComment1.Text = "I'm excited for this one. We've got two teams who probably would have been left out in the previous format so we'll see who wants it more and can earn their way in."
                Else
                    labComment1.Text = "I know this much...at least we're going to see a competitive game here because neither team wants to see their season end in the play-in game."
                End If
            ElseIf mlTournComment = 0 Then
                labComment0.Text = "The final play-in game will pit " & TeamList.Item(mlTourn(k)).GetSchoolName & " against " & TeamList.Item(mlTourn(i)).GetSchoolName & " with the winner advancing into a 12 seed."
                t = Int(5 * Rnd()) + 1
                If t = 1 Then
                    labComment1.Text = "I'm going to keep a close eye on the winner of this one. We know the 12 seeds are always dangerous in the tournament."
                ElseIf t = 2 Then
                    labComment1.Text = "This one should be interesting. The teams are pretty evenly matched and it should be a close one."
                ElseIf t = 3 Then
                    labComment1.Text = "You have to wonder if the winner will be able to pull a first round upset after having to play a game just to get into the field of 64."
                ElseIf t = 4 Then
                    labComment1.Text = "I'm excited for this one. We've got two teams who probably would have been left out in the previous format so we'll see who wants it more and can earn their way in."
                Else
                    labComment1.Text = "I know this much...at least we're going to see a competitive game here because neither team wants to see their season end in the play-in game."
                End If

            End If
        ElseIf mlTournComment <= 32 Then
            ' Steps 1 to 32 use the counter directly as the row in mlTournSeed, mlTournAssn and
            ' mlTournReg.
            ClearLogos()
            ' The region name changes per game and is re-aligned to the logo as on the play-in
            ' steps.
            labRegion.Text = League.GetRegions(mlTournReg(mlTournComment))
            labRegion.Left = imgAssnLogo.Left - labRegion.Width - 10

            ' A visitor index of 0 shows a placeholder name with no logo or record, and skips
            ' TeamList.
            If mlTournAssn(mlTournComment, 1) = 0 Then
                imgVisitorLogo.Image = Nothing
                labVisitor.Text = "Play-in Winner"
                labVisitorRecord.Text = ""
            Else
                If fileExists(League.GetLogoPath + TeamList.Item(mlTournAssn(mlTournComment, 1)).GetLogoPath) = True Then
                    imgVisitorLogo.Image = Image.FromFile(League.GetLogoPath + TeamList.Item(mlTournAssn(mlTournComment, 1)).GetLogoPath)
                Else
                    imgVisitorLogo.Image = Nothing
                End If

                ' The seed goes in front of the abbreviation, for example "(13) ABC".
                labVisitor.Text = "(" & mlTournAssn(mlTournComment, 2) & ") " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetTeamAbbrev
                labVisitorRecord.Text = "(" & TeamList.Item(mlTournAssn(mlTournComment, 1)).Wins & "-" & TeamList.Item(mlTournAssn(mlTournComment, 1)).Losses & ")"
            End If

            If fileExists(League.GetLogoPath + TeamList.Item(mlTournSeed(mlTournComment, 1)).GetLogoPath) = True Then
                imgHomeLogo.Image = Image.FromFile(League.GetLogoPath + TeamList.Item(mlTournSeed(mlTournComment, 1)).GetLogoPath)
            Else
                imgHomeLogo.Image = Nothing
            End If

            labHome.Text = "(" & mlTournSeed(mlTournComment, 2) & ") " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetTeamAbbrev
            labHomeRecord.Text = "(" & TeamList.Item(mlTournSeed(mlTournComment, 1)).Wins & "-" & TeamList.Item(mlTournSeed(mlTournComment, 1)).Losses & ")"

            ' The first roll only picks the wording of labComment0. A play-in slot ignores it and
            ' uses the one line that names only the home school.
            t = Int(5 * Rnd()) + 1
            If mlTournAssn(mlTournComment, 1) = 0 Then
                labComment0.Text = TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " will be watching on Tuesday to find out who their opponent will be as they take on the winner of a play-in game."
            ElseIf t = 1 Then
                labComment0.Text = "The " & mlTournSeed(mlTournComment, 2) & "-" & mlTournAssn(mlTournComment, 2) & " matchup will be " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " going up against " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & "."
            ElseIf t = 2 Then
                labComment0.Text = "It will be " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " taking on " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " in a " & mlTournSeed(mlTournComment, 2) & "-" & mlTournAssn(mlTournComment, 2) & " round one matchup."
            ElseIf t = 3 Then
                labComment0.Text = TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " and " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " will do battle in a matchup of " & mlTournSeed(mlTournComment, 2) & "-" & mlTournAssn(mlTournComment, 2) & " seeds."
            ElseIf t = 4 Then
                labComment0.Text = "In a " & mlTournSeed(mlTournComment, 2) & "-" & mlTournAssn(mlTournComment, 2) & " matchup we'll see " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " take on " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & "."
            Else
                labComment0.Text = "The " & mlTournSeed(mlTournComment, 2) & " seed " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " will be up against the " & mlTournAssn(mlTournComment, 2) & " seed " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " in a first round matchup."
            End If

            ' A second, independent roll picks labComment1. For a play-in slot it is forced to 1,
            ' so those games always get the first line of their seed band.
            t = Int(5 * Rnd()) + 1
            If mlTournAssn(mlTournComment, 1) = 0 Then
                t = 1
            End If

            ' The home seed picks the band: 1 to 2, 3 to 4, 5 to 6, or 7 and above. For example, a
            ' 5 seed fails the first two tests and uses the third band. The roll then picks one of
            ' that band's five lines.
            If mlTournSeed(mlTournComment, 2) <= 2 Then
                If t = 1 Then
                    labComment1.Text = "This one should be exciting...that is if you like watching " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " humiliating someone on national television."
                ElseIf t = 2 Then
                    labComment1.Text = "On paper this one looks like a blowout and I'm confident it will look like one on TV too!"
                ElseIf t = 3 Then
                    labComment1.Text = "It was nice " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " could make it into the tournament. Too bad it will be a very short stay for them."
                ElseIf t = 4 Then
                    labComment1.Text = "Look, it might not look like much of a matchup on paper but you never know - Cinderella has to show up sometime and this could be the game."
                Else
                    labComment1.Text = "Say what you want but I think that " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " is going to put a hurting on those guys - big time!"
                End If
            ElseIf mlTournSeed(mlTournComment, 2) <= 4 Then
                If t = 1 Then
                    labComment1.Text = "There's no gimmies in the tournament. " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " may be an underdog here but sometimes underdogs have sharp bites."
                ElseIf t = 2 Then
                    labComment1.Text = "I gotta say that when I look at these teams my pick is " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & ". I think they'll be able to win this one without much trouble."
                ElseIf t = 3 Then
                    labComment1.Text = "Not a great matchup but still a decent one. I think " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " will keep it close and make a game out of it at least."
                ElseIf t = 4 Then
                    labComment1.Text = "Everyone's always looking for the big upset in round one. Well...this isn't it. " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " is a lock in this game."
                Else
                    labComment1.Text = "This one might look like a one-sided affair but when it comes to the tournament anything can happen and you KNOW there's going to be a big seed going home early."
                End If
            ElseIf mlTournSeed(mlTournComment, 2) <= 6 Then
                If t = 1 Then
                    labComment1.Text = "Did someone say upset? Every year we see a " & mlTournSeed(mlTournComment, 2) & " seed or two get upset in round one. This could be that upset."
                ElseIf t = 2 Then
                    labComment1.Text = "This is a dangerous matchup for " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & ". They're the higher seed but that doesn't mean anything once the ball goes up."
                ElseIf t = 3 Then
                    labComment1.Text = "Wow, this is a nice matchup. I'm looking forward to this one because you never know when an upset will happen and I think " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " is able to be knocked off."
                ElseIf t = 4 Then
                    labComment1.Text = "This one is intriguing. " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " and " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " will keep it close I think. We could have a fantastic finish here!"
                Else
                    labComment1.Text = "I know some people are going to see this game and think upset but I think " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " is going to be too well prepared to slip up in this one."
                End If
            Else
                If t = 1 Then
                    labComment1.Text = "An interesting matchup for sure. " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & "? " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & "? Flip a coin and pick a winner."
                ElseIf t = 2 Then
                    labComment1.Text = "When you're looking at seeds in this range its really a toss up. These teams are pretty equal and I think either one can pull it out."
                ElseIf t = 3 Then
                    labComment1.Text = "Mark this down..." & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & " will pull the upset here. Its not a huge upset but an upset nonetheless."
                ElseIf t = 4 Then
                    labComment1.Text = "I don't think you're going to find two more evenly matched teams than " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " and " & TeamList.Item(mlTournAssn(mlTournComment, 1)).GetSchoolName & ". Should be a good one."
                Else
                    labComment1.Text = "I don't know if I would call " & TeamList.Item(mlTournSeed(mlTournComment, 1)).GetSchoolName & " a true favorite here but I still think they're going to be able to take care of business in this one."
                End If
            End If
        ElseIf mlTournComment = 33 Then

            ' Step 33 is the last step with content. It stops auto-run, disables Next and enables
            ' Close, so the counter cannot reach higher values through the UI.
            labComment0.Text = "That wraps things up here, folks."
            labComment1.Text = "It's going to be another exciting tournament this year, that's for sure! Please click the close button to exit this screen."

            butNext.Enabled = False
            butClose.Enabled = True
            chkAutoRun.Enabled = False
            Timer1.Enabled = False

        End If


    End Sub

    ''' <summary>
    ''' Plays the click sound, then advances one step, exactly as a timer tick does.
    ''' </summary>
    Private Sub butNext_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butNext.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        DoNext()

    End Sub

    ''' <summary>
    ''' Restores the four top-bar frames hidden in load and leaves butAction disabled before
    ''' closing.
    ''' </summary>
    Private Sub butClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butClose.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Reset the header stuff
        frmTopBar.fraMain.Visible = True
        frmTopBar.fraMenu.Visible = True
        frmTopBar.fraTopBarMenu.Visible = True
        frmTopBar.fraUser.Visible = True
        frmTopBar.butAction.Enabled = False

        Close()

    End Sub

    Private Sub chkAutoRun_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAutoRun.CheckedChanged
        ' Auto-run simply runs Timer1, and each of its ticks calls DoNext. The wrap-up step turns
        ' the timer off again.
        If chkAutoRun.Checked = True Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If
    End Sub


    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        DoNext()
    End Sub

    ''' <summary>
    ''' Does nothing until load sets mlActive, which avoids laying out before the form is docked.
    ''' </summary>
    Private Sub frmSelectionShow_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        If mlActive = True Then
            ResizeForm()
        End If

    End Sub

End Class
