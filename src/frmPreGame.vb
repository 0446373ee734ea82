''' <summary>
''' Builds the pre-game matchup screen for the teams in the globals HomeTeamTemp and AwayTeamTemp
''' and hands those settings to a game screen when the user tips off. Load shows each team's logo,
''' name and rank, and fills the starting five from slots 1 to 5 of the depth chart. LoadKeys then
''' draws three distinct random key numbers per team, and AddKey turns each number into a text built
''' from team stats, ratings or roster leaders. The designer's controls are moved onto the imgBase
''' and imgKeys picture boxes, with their coordinates converted so they stay in place. The Loading
''' flag stays False until Load finishes, so Resize repositions nothing before then, and FormClosed
''' releases the logo and player images.
''' </summary>
Public Class frmPreGame
    ''' <summary>
    ''' Team indexes copied from the global temp values in Load; each is used as the key into
    ''' TeamList, TeamStatsList and the depth-chart lookups.
    ''' </summary>
    Dim HomeID As Short
    Dim AwayID As Short
    ''' <summary>
    ''' Despite its name, this is True only after Load has finished; Resize checks it so layout runs
    ''' only once every control is parented and sized.
    ''' </summary>
    Dim Loading As Boolean
    ''' <summary>
    ''' Control arrays filled by name in LoadPlayers; the rest of the form reads indexes 1 to 5 for
    ''' players, 1 to 10 for positions and 1 to 3 for keys.
    ''' </summary>
    Dim PicAwayPlayer() As PictureBox
    Dim LabPosition() As Label
    Dim LabAwayNum() As Label
    Dim LabAwayFN() As Label
    Dim LabAwayLN() As Label
    Dim PicHomePlayer() As PictureBox
    Dim LabHomeNum() As Label
    Dim LabHomeFN() As Label
    Dim LabHomeLN() As Label
    Dim LabAwayKey() As Label
    Dim LabHomeKey() As Label

    Private Sub frmPreGame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Loading = False

        ' Each button's designer location is relative to the form, so it is mapped through screen
        ' coordinates into imgBase's client space before imgBase becomes its parent; it then draws
        ' on top of the image at the same spot.
        butTipOff.Location = imgBase.PointToClient(Me.PointToScreen(butTipOff.Location))
        butTipOff.Parent = imgBase
        butCancel.Location = imgBase.PointToClient(Me.PointToScreen(butCancel.Location))
        butCancel.Parent = imgBase

        ' The pre-game screen reads its matchup from shared globals, which butTipOff later passes
        ' to the game engine unchanged.
        HomeID = HomeTeamTemp
        AwayID = AwayTeamTemp

        ' A logo is loaded only when its file exists; otherwise the picture box is cleared.
        ' Image.FromFile keeps the file open until the image is disposed, which FormClosed does.
        If fileExists(League.GetLogoPath & TeamList.Item(AwayID).GetLogoPath) = True Then
            imgAwayLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(AwayID).GetLogoPath)
        Else
            imgAwayLogo.Image = Nothing
        End If
        If fileExists(League.GetLogoPath & TeamList.Item(HomeID).GetLogoPath) = True Then
            imgHomeLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(HomeID).GetLogoPath)
        Else
            imgHomeLogo.Image = Nothing
        End If

        ' School names are shown in lower case and mascots in upper case, giving the two-line team
        ' title its styled look.
        labAwayTeam0.Text = LCase(TeamList.Item(AwayID).GetSchoolName)
        labAwayTeam1.Text = UCase(TeamList.Item(AwayID).GetMascotName)
        labHomeTeam0.Text = LCase(TeamList.Item(HomeID).GetSchoolName)
        labHomeTeam1.Text = UCase(TeamList.Item(HomeID).GetMascotName)

        ' A rank above zero is put before the school name, e.g. rank 7 gives "#7 duke"; zero or
        ' less means unranked and adds nothing.
        If TeamList.Item(AwayID).Rank > 0 Then
            labAwayTeam0.Text = "#" & CStr(TeamList.Item(AwayID).Rank) & " " & labAwayTeam0.Text
        End If
        If TeamList.Item(HomeID).Rank > 0 Then
            labHomeTeam0.Text = "#" & CStr(TeamList.Item(HomeID).Rank) & " " & labHomeTeam0.Text
        End If

        'Load all players
        Call LoadPlayers()
        'Load Keys
        Call LoadKeys()

        ' The form is docked inside the background MDI window before PositionItems runs, so the
        ' Height it reads is the filled size.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        Call PositionItems()

        ' From here on, every resize re-centres the layout.
        Loading = True
    End Sub
    Private Sub frmPreGame_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dim i As Short
        ' The images were opened with Image.FromFile, so disposing them frees their files.
        If imgAwayLogo.Image IsNot Nothing Then imgAwayLogo.Image.Dispose()
        If imgHomeLogo.Image IsNot Nothing Then imgHomeLogo.Image.Dispose()
        ' If the form closes before LoadPlayers fills the arrays, there are no player images to
        ' dispose.
        If PicHomePlayer Is Nothing Or PicAwayPlayer Is Nothing Then Exit Sub
        For i = 1 To 5
            If PicHomePlayer(i).Image IsNot Nothing Then PicHomePlayer(i).Image.Dispose()
            If PicAwayPlayer(i).Image IsNot Nothing Then PicAwayPlayer(i).Image.Dispose()
        Next i
    End Sub
    Private Sub frmPreGame_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize events raised while Load is still docking and reparenting are ignored until
        ' Loading is set.
        If Loading = True Then
            Call PositionItems()
        End If
    End Sub

    Private Sub PositionItems()
        ' Centres imgBase vertically; e.g. a form height of 900 and an image height of 700 give
        ' Top = Int(200 / 2) = 100.
        imgBase.Top = Int((Me.Height - imgBase.Height) / 2)

        ' The keys panel appears only when the background is at least 1440 wide. Its left edge is
        ' 1014 plus half the width left after subtracting 1014 and 400; e.g. width 1600 gives
        ' Int(186 / 2) + 1014 = 1107.
        If frmBackground.Width >= 1440 Then
            imgKeys.Left = Int((frmBackground.Width - 1014 - 400) / 2) + 1014
            imgKeys.Top = imgBase.Top
            imgKeys.Visible = True
        Else
            ' On narrower windows the panel is parked at the origin and hidden.
            imgKeys.Left = 0
            imgKeys.Top = 0
            imgKeys.Visible = False
        End If
    End Sub
    Private Sub butCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butCancel.Click
        ' Plays the interface beep, then closes, which runs FormClosed and its image cleanup.
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    Private Sub butTipOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTipOff.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' PlayType picks the game engine; "2D" and "GC" each copy the same six control, team and
        ' jersey values. Any other value does nothing, and this form stays open in every case.
        If PlayType = "2D" Then
            PlayGame.HomeControl = HomeControlTemp
            PlayGame.HomeID = HomeTeamTemp
            PlayGame.HomeJersey = HomeJerseyTemp
            PlayGame.VisitorControl = AwayControlTemp
            PlayGame.VisitorID = AwayTeamTemp
            PlayGame.VisitorJersey = AwayJerseyTemp
            ' The engine receives its teams and jerseys before InitializeScreen and Initialize
            ' run, and its form is shown only after both calls.
            PlayGame.InitializeScreen()
            PlayGame.Initialize()
            frmGameScreen.MdiParent = frmBackground
            frmGameScreen.Visible = True
        ElseIf PlayType = "GC" Then
            PlayGameCast.HomeControl = HomeControlTemp
            PlayGameCast.HomeID = HomeTeamTemp
            PlayGameCast.HomeJersey = HomeJerseyTemp
            PlayGameCast.VisitorControl = AwayControlTemp
            PlayGameCast.VisitorID = AwayTeamTemp
            PlayGameCast.VisitorJersey = AwayJerseyTemp
            PlayGameCast.InitializeScreen()
            PlayGameCast.Initialize()
            frmGameCast.MdiParent = frmBackground
            frmGameCast.Visible = True
        End If
    End Sub
    Private Sub LoadPlayers()
        ' Each array collects the form's controls whose names start with the given prefix; the
        ' index-based loops below depend on the designer providing the numbered controls they
        ' read.
        PicAwayPlayer = ControlArrayUtils.getControlArray(Me, "imgAwayPlayer", "")
        LabPosition = ControlArrayUtils.getControlArray(Me, "labPos", "")
        LabAwayNum = ControlArrayUtils.getControlArray(Me, "labAwayNum", "")
        LabAwayFN = ControlArrayUtils.getControlArray(Me, "labAwayFN", "")
        LabAwayLN = ControlArrayUtils.getControlArray(Me, "labAwayLN", "")
        PicHomePlayer = ControlArrayUtils.getControlArray(Me, "imgHomePlayer", "")
        LabHomeNum = ControlArrayUtils.getControlArray(Me, "labHomeNum", "")
        LabHomeFN = ControlArrayUtils.getControlArray(Me, "labHomeFN", "")
        LabHomeLN = ControlArrayUtils.getControlArray(Me, "labHomeLN", "")
        LabAwayKey = ControlArrayUtils.getControlArray(Me, "labVisitorKey", "")
        LabHomeKey = ControlArrayUtils.getControlArray(Me, "labHomeKey", "")

        Dim i As Short

        'Create starting lineups
        imgAwayLogo.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayLogo.Location))
        imgAwayLogo.Parent = imgBase
        ' Team titles and logos get the same form-to-imgBase coordinate mapping as the buttons, so
        ' they keep their designer positions over the background image.
        labAwayTeam0.Location = imgBase.PointToClient(Me.PointToScreen(labAwayTeam0.Location))
        labAwayTeam0.Parent = imgBase
        labAwayTeam1.Location = imgBase.PointToClient(Me.PointToScreen(labAwayTeam1.Location))
        labAwayTeam1.Parent = imgBase

        imgHomeLogo.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeLogo.Location))
        imgHomeLogo.Parent = imgBase
        labHomeTeam0.Location = imgBase.PointToClient(Me.PointToScreen(labHomeTeam0.Location))
        labHomeTeam0.Parent = imgBase
        labHomeTeam1.Location = imgBase.PointToClient(Me.PointToScreen(labHomeTeam1.Location))
        labHomeTeam1.Parent = imgBase

        ' Every starter's photo, first name, last name and number for both sides is reparented
        ' onto imgBase in one pass.
        For i = 1 To 5
            PicAwayPlayer(i).Location = imgBase.PointToClient(Me.PointToScreen(PicAwayPlayer(i).Location))
            PicAwayPlayer(i).Parent = imgBase

            LabAwayFN(i).Location = imgBase.PointToClient(Me.PointToScreen(LabAwayFN(i).Location))
            LabAwayFN(i).Parent = imgBase
            LabAwayLN(i).Location = imgBase.PointToClient(Me.PointToScreen(LabAwayLN(i).Location))
            LabAwayLN(i).Parent = imgBase
            LabAwayNum(i).Location = imgBase.PointToClient(Me.PointToScreen(LabAwayNum(i).Location))
            LabAwayNum(i).Parent = imgBase

            PicHomePlayer(i).Location = imgBase.PointToClient(Me.PointToScreen(PicHomePlayer(i).Location))
            PicHomePlayer(i).Parent = imgBase

            LabHomeFN(i).Location = imgBase.PointToClient(Me.PointToScreen(LabHomeFN(i).Location))
            LabHomeFN(i).Parent = imgBase
            LabHomeLN(i).Location = imgBase.PointToClient(Me.PointToScreen(LabHomeLN(i).Location))
            LabHomeLN(i).Parent = imgBase
            LabHomeNum(i).Location = imgBase.PointToClient(Me.PointToScreen(LabHomeNum(i).Location))
            LabHomeNum(i).Parent = imgBase
        Next i
        ' There are ten position labels, twice the five-slot loops above, and all of them are
        ' moved onto imgBase.
        For i = 1 To 10
            LabPosition(i).Location = imgBase.PointToClient(Me.PointToScreen(LabPosition(i).Location))
            LabPosition(i).Parent = imgBase
        Next i

        ' The school headings and key labels are moved onto imgKeys, not imgBase, so PositionItems
        ' can show or hide them with that panel.
        labAwaySchool.Location = imgKeys.PointToClient(Me.PointToScreen(labAwaySchool.Location))
        labAwaySchool.Parent = imgKeys
        For i = 1 To 3
            LabAwayKey(i).Location = imgKeys.PointToClient(Me.PointToScreen(LabAwayKey(i).Location))
            LabAwayKey(i).Parent = imgKeys
        Next i

        labHomeSchool.Location = imgKeys.PointToClient(Me.PointToScreen(labHomeSchool.Location))
        labHomeSchool.Parent = imgKeys
        For i = 1 To 3
            LabHomeKey(i).Location = imgKeys.PointToClient(Me.PointToScreen(LabHomeKey(i).Location))
            LabHomeKey(i).Parent = imgKeys
        Next i

        ' Depth-chart slots 1 to 5 name the starters; each slot gives a PlayerList key, and the
        ' photo path joins the league photo folder with the player's photo name.
        For i = 1 To 5
            PicHomePlayer(i).Image = Image.FromFile(League.GetPhotoPath & PlayerList.Item(TeamList.Item(HomeID).GetDepthChart(i)).GetPhoto)
            LabHomeFN(i).Text = LCase(PlayerList.Item(TeamList.Item(HomeID).GetDepthChart(i)).GetFirstName)
            LabHomeLN(i).Text = UCase(PlayerList.Item(TeamList.Item(HomeID).GetDepthChart(i)).GetLastName)
            LabHomeNum(i).Text = CStr(PlayerList.Item(TeamList.Item(HomeID).GetDepthChart(i)).JerseyNum)
        Next i
        For i = 1 To 5
            PicAwayPlayer(i).Image = Image.FromFile(League.GetPhotoPath & PlayerList.Item(TeamList.Item(AwayID).GetDepthChart(i)).GetPhoto)
            LabAwayFN(i).Text = LCase(PlayerList.Item(TeamList.Item(AwayID).GetDepthChart(i)).GetFirstName)
            LabAwayLN(i).Text = UCase(PlayerList.Item(TeamList.Item(AwayID).GetDepthChart(i)).GetLastName)
            LabAwayNum(i).Text = CStr(PlayerList.Item(TeamList.Item(AwayID).GetDepthChart(i)).JerseyNum)
        Next i
        ' Numbers use the team's second colour and last names its primary colour, both stored as
        ' OLE colour integers and converted by ColorTranslator.FromOle.
        For i = 1 To 5
            LabAwayNum(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(AwayID).SecondColor)
            LabHomeNum(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(HomeID).SecondColor)
            LabAwayLN(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(AwayID).PrimeColor)
            LabHomeLN(i).ForeColor = ColorTranslator.FromOle(TeamList.Item(HomeID).PrimeColor)
            ' The last name is placed 3 pixels before the end of the first-name label, e.g. Left
            ' 100 and Width 60 put it at 157. This runs after the texts are set, so it uses the
            ' label's current width.
            LabAwayLN(i).Left = LabAwayFN(i).Left + LabAwayFN(i).Width - 3
            LabHomeLN(i).Left = LabHomeFN(i).Left + LabHomeFN(i).Width - 3
        Next i

    End Sub
    Private Sub LoadKeys()
        ' Arrays declared with TotalKeys run from 0 to 3; only indexes 1 to 3 are used.
        Const TotalKeys As Short = 3
        Dim Doubles As Boolean
        Dim RandKey As Short
        Dim j As Short
        Dim i As Short

        Dim AllKeys(TotalKeys) As Short
        Dim AllKeysHome(TotalKeys) As Short

        labHomeSchool.Text = TeamList.Item(HomeID).GetSchoolName
        labAwaySchool.Text = TeamList.Item(AwayID).GetSchoolName

        ' Slots start at 0, and the draws below are always 1 or more, so an empty slot never
        ' counts as a duplicate.
        For i = 1 To 3
            LabAwayKey(i).Text = ""
            LabHomeKey(i).Text = ""
            AllKeys(i) = 0
            AllKeysHome(i) = 0
        Next i

        ' For each of the three slots, a number from 1 to 20 is drawn with Int(Rnd() * 20) + 1 and
        ' redrawn while it already appears in that team's array. Each team's three keys are
        ' therefore distinct, but home and away are drawn independently and can share a key
        ' number.
        For i = 1 To 3
            Doubles = False
            Do While Doubles = False
                RandKey = Int(Rnd() * 20) + 1
                Doubles = True
                For j = 1 To 3
                    If AllKeys(j) = RandKey Then
                        Doubles = False
                    End If
                Next j
            Loop
            AllKeys(i) = RandKey

            Doubles = False
            Do While Doubles = False
                RandKey = Int(Rnd() * 20) + 1
                Doubles = True
                For j = 1 To 3
                    If AllKeysHome(j) = RandKey Then
                        Doubles = False
                    End If
                Next j
            Loop
            AllKeysHome(i) = RandKey
        Next i
        ' AddKey's second argument picks the perspective: 1 for the away side, 0 for the home
        ' side.
        For i = 1 To 3
            LabAwayKey(i).Text = AddKey(AllKeys(i), 1)
            LabHomeKey(i).Text = AddKey(AllKeysHome(i), 0)
        Next i
    End Sub
    ''' <summary>
    ''' Returns the text for one key number from the point of view of the team chosen by
    ''' intHomeAway. Numbers 1 to 20 produce text; every other number leaves the empty string. tempL
    ''' and m track the running best value and player for the leader searches, starting from 0 on
    ''' every call.
    ''' </summary>
    Private Function AddKey(ByVal KeyNum As Integer, ByVal intHomeAway As Integer) As String
        Dim teamID, oppID As Integer
        Dim strKey As String
        Dim tempL As Double
        Dim m As Integer
        Dim i As Integer
        Dim C As clsPlayer
        Dim s As clsStat

        tempL = 0
        m = 0
        ' A value of 0 makes the home team "us"; any other value makes the away team "us", and the
        ' other team is the opponent.
        If intHomeAway = 0 Then
            teamID = HomeTeamTemp
            oppID = AwayTeamTemp
        Else
            teamID = AwayTeamTemp
            oppID = HomeTeamTemp
        End If

        strKey = ""
        ' Key 1 compares season turnover totals. If we commit more, we are told to beat our own
        ' per-game average; if they commit more, we are told to exploit theirs. E.g. 300 turnovers
        ' in 25 games shows "12.0".
        If KeyNum = 1 Then
            If TeamStatsList.Item(teamID).TeamTurnovers > TeamStatsList.Item(oppID).TeamTurnovers Then
                strKey = "Committ fewer than the " & Format((TeamStatsList.Item(teamID).TeamTurnovers / TeamStatsList.Item(teamID).TeamG), "0.0") & " turnovers per game averaged"
            ElseIf TeamStatsList.Item(oppID).TeamTurnovers > TeamStatsList.Item(teamID).TeamTurnovers Then
                strKey = "Capatalize on the " & Format((TeamStatsList.Item(oppID).TeamTurnovers / TeamStatsList.Item(oppID).TeamG), "0.0") & " turnovers per game averaged by " & TeamList.Item(oppID).GetSchoolName
            Else
                strKey = "Take care of the ball - whoever has the fewest turnovers will win this one"
            End If
        ElseIf KeyNum = 2 Then  'Have a Defense controller
            ' Points allowed per game are trusted only after more than two games. Below 65 praises
            ' the defence and above 80 calls for improvement; e.g. 1500 allowed in 25 games is
            ' 60.0.
            If TeamStatsList.Item(teamID).TeamG > 2 Then
                If TeamStatsList.Item(teamID).OpponentPoints / TeamStatsList.Item(teamID).TeamG < 65 Then
                    strKey = "D-FENSE - " & TeamList.Item(teamID).GetSchoolName & " only gives up " & Format((TeamStatsList.Item(teamID).OpponentPoints / TeamStatsList.Item(teamID).TeamG), "0.0") & " points per game"
                ElseIf TeamStatsList.Item(teamID).OpponentPoints / TeamStatsList.Item(teamID).TeamG > 80 Then
                    strKey = "Must improve defensively - " & TeamList.Item(teamID).GetSchoolName & " is giving up " & Format((TeamStatsList.Item(teamID).OpponentPoints / TeamStatsList.Item(teamID).TeamG), "0.0") & " points per game"
                Else
                    strKey = "Work hard on the defensive end - " & TeamList.Item(teamID).GetSchoolName & " can't be just an average defensive team tonight"
                End If
            Else
                strKey = "Work hard on the defensive end - " & TeamList.Item(teamID).GetSchoolName & " can't be just an average defensive team tonight"
            End If
        ElseIf KeyNum = 3 Then
            ' Scoring has the same two-game guard, with thresholds of 60 and 75 points per game;
            ' anything in between, or too few games, gives the neutral shot-selection text.
            If TeamStatsList.Item(teamID).TeamG > 2 Then
                If TeamStatsList.Item(teamID).TeamPoints / TeamStatsList.Item(teamID).TeamG < 60 Then
                    strKey = "Find a way to score - " & Format(TeamStatsList.Item(teamID).TeamPoints / TeamStatsList.Item(teamID).TeamG, "0.0") & " points per game isn't going to get the job done"
                ElseIf TeamStatsList.Item(teamID).TeamPoints / TeamStatsList.Item(teamID).TeamG > 75 Then
                    strKey = "Score those points - " & TeamList.Item(teamID).GetSchoolName & " is putting up " & Format((TeamStatsList.Item(teamID).TeamPoints / TeamStatsList.Item(teamID).TeamG), "0.0") & " points per game"
                Else
                    strKey = "Shot selection is key - an average scoring offense needs to find good shots"
                End If
            Else
                strKey = "Shot selection is key - an average scoring offense needs to find good shots"
            End If
        ElseIf KeyNum = 4 Then  'Have a Pressing controller
            ' A PressOpt of 3 or less gives the full-court press text; anything higher gives the
            ' half-court pressure text.
            If TeamList.Item(teamID).PressOpt <= 3 Then
                strKey = "Force turnovers and easy buckets off the press"
            Else
                strKey = "Step up the pressure in the half court on defense"
            End If
        ElseIf KeyNum = 5 Then  'Have a Transistion controller
            ' A TransOff rating of 50 or more favours pushing the pace; lower values favour
            ' half-court sets.
            If TeamList.Item(teamID).TransOff >= 50 Then
                strKey = "Push the ball up the floor for open looks"
            Else
                strKey = "Set good screens and create open shots in the half court"
            End If
        ElseIf KeyNum = 6 Then
            ' Compares the turnovers each team forces, through OpponentTurnovers, and quotes the
            ' per-game rate of whichever side forces more.
            If TeamStatsList.Item(teamID).OpponentTurnovers > TeamStatsList.Item(oppID).OpponentTurnovers Then
                strKey = "Look to force at least the " & Format((TeamStatsList.Item(teamID).OpponentTurnovers / TeamStatsList.Item(teamID).TeamG), "0.0") & " turnovers per game averaged"
            ElseIf TeamStatsList.Item(oppID).OpponentTurnovers > TeamStatsList.Item(teamID).OpponentTurnovers Then
                strKey = "Be careful with the ball - " & TeamList.Item(oppID).GetSchoolName & " averages " & Format((TeamStatsList.Item(oppID).OpponentTurnovers / TeamStatsList.Item(oppID).TeamG), "0.0") & " turnovers per game"
            Else
                strKey = "Keep up the pressure and win the turnover battle"

            End If
        ElseIf KeyNum = 7 Then
            ' Keys 7 and 8 repeat the thresholds of keys 2 and 3 (65/80 allowed, 60/75 scored),
            ' but read the opponent's stats.
            If TeamStatsList.Item(oppID).TeamG > 2 Then
                If TeamStatsList.Item(oppID).OpponentPoints / TeamStatsList.Item(oppID).TeamG < 65 Then
                    strKey = "Play tough D - " & TeamList.Item(oppID).GetSchoolName & " only gives up " & Format((TeamStatsList.Item(oppID).OpponentPoints / TeamStatsList.Item(oppID).TeamG), "0.0") & " points per game"
                ElseIf TeamStatsList.Item(oppID).OpponentPoints / TeamStatsList.Item(oppID).TeamG > 80 Then
                    strKey = TeamList.Item(oppID).GetSchoolName & " is giving up " & Format((TeamStatsList.Item(oppID).OpponentPoints / TeamStatsList.Item(oppID).TeamG), "0.0") & " points per game - take advantage and score, score, score"
                Else
                    strKey = "Every possession counts tonight - good shot selection will be key"
                End If
            Else
                strKey = "Every possession counts tonight - good shot selection will be key"
            End If
        ElseIf KeyNum = 8 Then
            If TeamStatsList.Item(oppID).TeamG > 2 Then
                If TeamStatsList.Item(oppID).TeamPoints / TeamStatsList.Item(oppID).TeamG < 60 Then
                    strKey = "Exploit their weak O - " & TeamList.Item(oppID).GetSchoolName & " is only scoring " & Format((TeamStatsList.Item(oppID).TeamPoints / TeamStatsList.Item(oppID).TeamG), "0.0") & " points per game"
                ElseIf TeamStatsList.Item(oppID).TeamPoints / TeamStatsList.Item(oppID).TeamG > 75 Then
                    strKey = "Slow 'em down - " & TeamList.Item(oppID).GetSchoolName & "'s high powered offense scores " & Format((TeamStatsList.Item(oppID).TeamPoints / TeamStatsList.Item(oppID).TeamG), "0.0") & " points per game"
                Else
                    strKey = "Run the offense - easy buckets with good execution equals a W"
                End If
            Else
                strKey = "Run the offense - easy buckets with good execution equals a W"
            End If
        ElseIf KeyNum = 9 Then
            If TeamList.Item(oppID).TransOff >= 50 Then
                strKey = "Be careful - they like to run the floor for quick shots"
            Else
                strKey = "Be disciplined on defense and force them out of their half court offensive sets"
            End If
        ElseIf KeyNum = 10 Then
            If TeamList.Item(oppID).PressOpt <= 3 Then
                strKey = "Break their presses for easy baskets"
            Else
                strKey = "Attack the basket - force them out of their defensive gameplan"
            End If
        ElseIf KeyNum = 11 Then
            strKey = "Get to the free throw line"
        ElseIf KeyNum = 12 Then
            ' Key 12 depends only on which side we are: home gets the crowd-energy text, away the
            ' quiet-the-crowd text.
            If intHomeAway = 0 Then
                strKey = "Feed off the crowd energy - get the momentum early"
            Else
                strKey = "Get off to a good start and get the crowd out of the game"
            End If
        ElseIf KeyNum = 13 Then
            ' Searches our roster for the highest GetScoring(1) among players with InjuryID of 20
            ' or less who are not redshirted. The strict > keeps the first player on a tie. If
            ' nobody scores above 0, m stays 0 and the text names PlayerList.Item(0).
            For i = 1 To TeamList.Item(teamID).NumPlayers
                C = PlayerList.Item(TeamList.Item(teamID).GetCurrentPlayers(i))
                If C.InjuryID <= 20 And C.Redshirt = False Then
                    If C.GetScoring(1) > tempL Then
                        m = C.PlayerID
                        tempL = C.GetScoring(1)
                    End If
                End If
                C = Nothing
            Next i
            strKey = "Get " & PlayerList.Item(m).GetFirstName & " " & PlayerList.Item(m).GetLastName & " going early - he needs a big game tonight"
        ElseIf KeyNum = 14 Then
            ' After more than two opponent games, their leader is picked by season PPG from
            ' CurrentStatsList, with no injury or redshirt filter. Earlier in the season the
            ' scoring-rating search of key 13 is used on their roster.
            If TeamStatsList.Item(oppID).TeamG > 2 Then
                For i = 1 To TeamList.Item(oppID).NumPlayers
                    s = CurrentStatsList.Item(TeamList.Item(oppID).GetCurrentPlayers(i))
                    If s.PPG > tempL Then
                        m = s.PlayerID
                        tempL = s.PPG
                    End If
                    s = Nothing
                Next i
            Else
                For i = 1 To TeamList.Item(oppID).NumPlayers
                    C = PlayerList.Item(TeamList.Item(oppID).GetCurrentPlayers(i))
                    If C.InjuryID <= 20 And C.Redshirt = False Then
                        If C.GetScoring(1) > tempL Then
                            m = C.PlayerID
                            tempL = C.GetScoring(1)
                        End If
                    End If
                    C = Nothing
                Next i
            End If
            strKey = "Figure out how to slow down " & PlayerList.Item(m).GetFirstName & " " & PlayerList.Item(m).GetLastName & " - he's their offensive star"

        ElseIf KeyNum = 15 Then
            ' Same eligibility search as key 13, ranking our players by GetPassing(1).
            For i = 1 To TeamList.Item(teamID).NumPlayers
                C = PlayerList.Item(TeamList.Item(teamID).GetCurrentPlayers(i))
                If C.InjuryID <= 20 And C.Redshirt = False Then
                    If C.GetPassing(1) > tempL Then
                        m = C.PlayerID
                        tempL = C.GetPassing(1)
                    End If
                End If
                C = Nothing
            Next i
            strKey = PlayerList.Item(m).GetFirstName & " " & PlayerList.Item(m).GetLastName & " needs to create for everyone around him tonight"
        ElseIf KeyNum = 16 Then
            ' Like key 14, this uses season APG after two games and the passing rating before
            ' that.
            If TeamStatsList.Item(oppID).TeamG > 2 Then
                For i = 1 To TeamList.Item(oppID).NumPlayers
                    s = CurrentStatsList.Item(TeamList.Item(oppID).GetCurrentPlayers(i))
                    If s.APG > tempL Then
                        m = s.PlayerID
                        tempL = s.APG
                    End If
                    s = Nothing
                Next i
            Else
                For i = 1 To TeamList.Item(oppID).NumPlayers
                    C = PlayerList.Item(TeamList.Item(oppID).GetCurrentPlayers(i))
                    If C.InjuryID <= 20 And C.Redshirt = False Then
                        If C.GetPassing(1) > tempL Then
                            m = C.PlayerID
                            tempL = C.GetPassing(1)
                        End If
                    End If
                    C = Nothing
                Next i
            End If
            strKey = "Keep tabs on " & PlayerList.Item(m).GetFirstName & " " & PlayerList.Item(m).GetLastName & " - he's their playmaker on the floor"
        ElseIf KeyNum = 17 Then
            ' Rebounding strength is the sum of offensive and defensive ratings; e.g. 40 + 55
            ' gives 95, and the highest sum among eligible players wins.
            For i = 1 To TeamList.Item(teamID).NumPlayers
                C = PlayerList.Item(TeamList.Item(teamID).GetCurrentPlayers(i))
                If C.InjuryID <= 20 And C.Redshirt = False Then
                    If (C.GetOReb(1) + C.GetDReb(1)) > tempL Then
                        m = C.PlayerID
                        tempL = C.GetOReb(1) + C.GetDReb(1)
                    End If
                End If
                C = Nothing
            Next i
            strKey = PlayerList.Item(m).GetFirstName & " " & PlayerList.Item(m).GetLastName & " needs to have a big game on the glass"
        ElseIf KeyNum = 18 Then
            ' Season RPG after two opponent games, or the combined rebound ratings before that.
            If TeamStatsList.Item(oppID).TeamG > 2 Then
                For i = 1 To TeamList.Item(oppID).NumPlayers
                    s = CurrentStatsList.Item(TeamList.Item(oppID).GetCurrentPlayers(i))
                    If s.RPG > tempL Then
                        m = s.PlayerID
                        tempL = s.RPG
                    End If
                    s = Nothing
                Next i
            Else
                For i = 1 To TeamList.Item(oppID).NumPlayers
                    C = PlayerList.Item(TeamList.Item(oppID).GetCurrentPlayers(i))
                    If C.InjuryID <= 20 And C.Redshirt = False Then
                        If (C.GetOReb(1) + C.GetDReb(1)) > tempL Then
                            m = C.PlayerID
                            tempL = C.GetOReb(1) + C.GetDReb(1)
                        End If
                    End If
                    C = Nothing
                Next i
            End If
            strKey = "Find " & PlayerList.Item(m).GetFirstName & " " & PlayerList.Item(m).GetLastName & " on shots - he's their top rebounder"
        ElseIf KeyNum = 19 Then 'Ignore the hype
            ' The hype text appears only when both teams have a rank above zero; otherwise the
            ' full-game effort text is used.
            If TeamList.Item(teamID).Rank > 0 And TeamList.Item(oppID).Rank > 0 Then
                strKey = "Forget the hype of the matchup and play solid basketball"
            Else
                strKey = "Play hard for the full 40 - any letdown could be costly"
            End If
        ElseIf KeyNum = 20 Then
            ' The three-point branch is skipped when the opponent has no attempts, which also
            ' keeps the made-to-attempted ratio from dividing by zero.
            If TeamStatsList.Item(oppID).TeamFG3PA > 0 Then
                If TeamStatsList.Item(oppID).TeamFG3PM / TeamStatsList.Item(oppID).TeamFG3PA > 7 Then
                    strKey = "Defend the perimiter - " & TeamList.Item(oppID).GetSchoolName & " likes to shoot the trey"
                Else
                    strKey = "Take away the inside shots and force them to shoot long jumpers"
                End If
            Else
                strKey = "Close out on perimiter shooters - don't give free looks"
            End If
        ElseIf KeyNum = 21 Then
            ' LoadKeys draws only 1 to 20, so keys 21 to 50 are never reached from it and would
            ' return an empty string.
            strKey = ""
        ElseIf KeyNum = 22 Then
            strKey = ""
        ElseIf KeyNum = 23 Then
            strKey = ""
        ElseIf KeyNum = 24 Then
            strKey = ""
        ElseIf KeyNum = 25 Then
            strKey = ""
        ElseIf KeyNum = 26 Then
            strKey = ""
        ElseIf KeyNum = 27 Then
            strKey = ""
        ElseIf KeyNum = 28 Then
            strKey = ""
        ElseIf KeyNum = 29 Then
            strKey = ""
        ElseIf KeyNum = 30 Then
            strKey = ""
        ElseIf KeyNum = 31 Then
            strKey = ""
        ElseIf KeyNum = 32 Then
            strKey = ""
        ElseIf KeyNum = 33 Then
            strKey = ""
        ElseIf KeyNum = 34 Then
            strKey = ""
        ElseIf KeyNum = 35 Then
            strKey = ""
        ElseIf KeyNum = 36 Then
            strKey = ""
        ElseIf KeyNum = 37 Then
            strKey = ""
        ElseIf KeyNum = 38 Then
            strKey = ""
        ElseIf KeyNum = 39 Then
            strKey = ""
        ElseIf KeyNum = 40 Then
            strKey = ""
        ElseIf KeyNum = 41 Then
            strKey = ""
        ElseIf KeyNum = 42 Then
            strKey = ""
        ElseIf KeyNum = 43 Then
            strKey = ""
        ElseIf KeyNum = 44 Then
            strKey = ""
        ElseIf KeyNum = 45 Then
            strKey = ""
        ElseIf KeyNum = 46 Then
            strKey = ""
        ElseIf KeyNum = 47 Then
            strKey = ""
        ElseIf KeyNum = 48 Then
            strKey = ""
        ElseIf KeyNum = 49 Then
            strKey = ""
        ElseIf KeyNum = 50 Then
            strKey = ""
        End If
        ' Returns the chosen text, or the empty string for any key number without one.
        AddKey = strKey
    End Function

End Class
