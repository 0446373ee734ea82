''' <summary>
''' Shows the scoreboard and stats screen as an MDI child of frmBackground, either at half time or
''' at the end of a game. Load moves every button, label and logo onto the imgBase picture without
''' changing where it appears on screen, then centres that picture. DisplayHalf and DisplayEnd
''' prepare the hidden form for its mode by choosing which buttons are visible. The stats buttons
''' show at most one of four overlay panels, and hiding all four leaves the scoreboard on imgBase
''' visible. butReturn.Visible, set by the two Display methods, later decides whether Exit asks
''' before calling KillGame on frmGameCast or frmGameScreen, depending on PlayType.
''' </summary>
Public Class frmPostGame

    ''' <summary>
    ''' Stays False until Load finishes, so Resize events raised earlier (for example by setting
    ''' Dock to Fill) skip DisplayInCenter; Load calls it itself once the form is docked.
    ''' </summary>
    Private b_Loaded As Boolean

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub frmPostGame_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Initialize variables
        b_Loaded = False

        ' Make buttons "children" of background image
        butReturn.Location = imgBase.PointToClient(Me.PointToScreen(butReturn.Location))
        ' Location is converted before Parent changes because it is still in form client
        ' coordinates. Going through screen coordinates gives the same spot relative to imgBase.
        ' For example, with imgBase at (50,30) a button at (120,200) becomes (70,170). As children
        ' of imgBase, the buttons draw over the picture and move with it when DisplayInCenter
        ' repositions it.
        butReturn.Parent = imgBase
        butExit.Location = imgBase.PointToClient(Me.PointToScreen(butExit.Location))
        butExit.Parent = imgBase
        butScore.Location = imgBase.PointToClient(Me.PointToScreen(butScore.Location))
        butScore.Parent = imgBase
        butTeamStats.Location = imgBase.PointToClient(Me.PointToScreen(butTeamStats.Location))
        butTeamStats.Parent = imgBase
        butPlayerStats.Location = imgBase.PointToClient(Me.PointToScreen(butPlayerStats.Location))
        butPlayerStats.Parent = imgBase
        butPOTG.Location = imgBase.PointToClient(Me.PointToScreen(butPOTG.Location))
        butPOTG.Parent = imgBase
        butPOTH.Location = imgBase.PointToClient(Me.PointToScreen(butPOTH.Location))
        butPOTH.Parent = imgBase

        ' Make labels "children" of background image
        labArena.Location = imgBase.PointToClient(Me.PointToScreen(labArena.Location))
        ' The score labels get the same conversion and reparenting, so they keep their designer
        ' positions over the picture.
        labArena.Parent = imgBase
        labAway.Location = imgBase.PointToClient(Me.PointToScreen(labAway.Location))
        labAway.Parent = imgBase
        labA1.Location = imgBase.PointToClient(Me.PointToScreen(labA1.Location))
        labA1.Parent = imgBase
        labA2.Location = imgBase.PointToClient(Me.PointToScreen(labA2.Location))
        labA2.Parent = imgBase
        labAOT.Location = imgBase.PointToClient(Me.PointToScreen(labAOT.Location))
        labAOT.Parent = imgBase
        labAF.Location = imgBase.PointToClient(Me.PointToScreen(labAF.Location))
        labAF.Parent = imgBase
        labHome.Location = imgBase.PointToClient(Me.PointToScreen(labHome.Location))
        labHome.Parent = imgBase
        labH1.Location = imgBase.PointToClient(Me.PointToScreen(labH1.Location))
        labH1.Parent = imgBase
        labH2.Location = imgBase.PointToClient(Me.PointToScreen(labH2.Location))
        labH2.Parent = imgBase
        labHOT.Location = imgBase.PointToClient(Me.PointToScreen(labHOT.Location))
        labHOT.Parent = imgBase
        labHF.Location = imgBase.PointToClient(Me.PointToScreen(labHF.Location))
        labHF.Parent = imgBase
        labLC.Location = imgBase.PointToClient(Me.PointToScreen(labLC.Location))
        labLC.Parent = imgBase
        labTie.Location = imgBase.PointToClient(Me.PointToScreen(labTie.Location))
        labTie.Parent = imgBase

        ' Make labels/pictures "children" of background image
        imgAwayLogo0.Location = imgBase.PointToClient(Me.PointToScreen(imgAwayLogo0.Location))
        ' The team logos, names, mascots and totals for both sides are reparented the same way.
        imgAwayLogo0.Parent = imgBase
        labAwayTeam0.Location = imgBase.PointToClient(Me.PointToScreen(labAwayTeam0.Location))
        labAwayTeam0.Parent = imgBase
        labAwayMascot.Location = imgBase.PointToClient(Me.PointToScreen(labAwayMascot.Location))
        labAwayMascot.Parent = imgBase
        labAwayScore.Location = imgBase.PointToClient(Me.PointToScreen(labAwayScore.Location))
        labAwayScore.Parent = imgBase
        imgHomeLogo0.Location = imgBase.PointToClient(Me.PointToScreen(imgHomeLogo0.Location))
        imgHomeLogo0.Parent = imgBase
        labHomeTeam0.Location = imgBase.PointToClient(Me.PointToScreen(labHomeTeam0.Location))
        labHomeTeam0.Parent = imgBase
        labHomeMascot.Location = imgBase.PointToClient(Me.PointToScreen(labHomeMascot.Location))
        labHomeMascot.Parent = imgBase
        labHomeScore.Location = imgBase.PointToClient(Me.PointToScreen(labHomeScore.Location))
        labHomeScore.Parent = imgBase

        ' Parent Form to background image
        Me.MdiParent = frmBackground

        ' Fill screen
        Me.Dock = DockStyle.Fill
        ' This runs after Dock is set, so the centring uses the filled size. A Resize raised by
        ' docking was ignored because b_Loaded is still False here.
        DisplayInCenter()

        ' Set flag
        b_Loaded = True

    End Sub

    Private Sub frmPostGame_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' This re-centres on every later resize, after Load has reparented the controls.
        If b_Loaded = True Then
            DisplayInCenter()
        End If
    End Sub

    ''' <summary>
    ''' This centres imgBase using half the size difference, rounded down by Int. For example, a
    ''' form 1024 wide with an 800-wide image gives Left = 112. If the form is smaller than the
    ''' image, the offsets go negative. The four panels are not children of imgBase, so they are
    ''' placed separately: 111 pixels below its top, at its left edge.
    ''' </summary>
    Private Sub DisplayInCenter()
        ' Set Form Position
        imgBase.Top = Int((Me.Height - imgBase.Height) / 2)
        imgBase.Left = Int((Me.Width - imgBase.Width) / 2)
        fraPlayerStats.Top = imgBase.Top + 111
        fraPOTG.Top = imgBase.Top + 111
        fraPOTH.Top = imgBase.Top + 111
        fraTeamStats.Top = imgBase.Top + 111
        fraPlayerStats.Left = imgBase.Left
        fraPOTG.Left = imgBase.Left
        fraPOTH.Left = imgBase.Left
        fraTeamStats.Left = imgBase.Left
    End Sub

    ''' <summary>
    ''' This prepares the form for the end of the game while it is hidden. Return and the POTH panel
    ''' button are hidden, and POTG is offered. Hiding butReturn is what later makes Exit end the
    ''' game without asking. The game bar is hidden while this screen is up.
    ''' </summary>
    Public Sub DisplayEnd()

        'Show the game over scoreboard
        Me.Visible = False
        ' An MDI child before it is shown (both engines show it right after this and DisplayHalf):
        ' under Mono, becoming one in its Load left its first window over the day schedule.
        Me.MdiParent = frmBackground
        frmTopBar.fraGameBar.Visible = False
        butReturn.Visible = False
        butPOTH.Visible = False
        butPOTG.Visible = True

    End Sub

    ''' <summary>
    ''' This is the half-time counterpart of DisplayEnd. It shows Return and POTH and hides POTG.
    ''' The visible Return button makes Exit ask for confirmation before aborting.
    ''' </summary>
    Public Sub DisplayHalf()

        'Show the half scoreboard
        Me.Visible = False
        Me.MdiParent = frmBackground
        frmTopBar.fraGameBar.Visible = False
        butReturn.Visible = True
        butPOTH.Visible = True
        butPOTG.Visible = False

    End Sub

    ''' <summary>
    ''' The score view has no panel of its own. Hiding all four panels uncovers the scoreboard
    ''' labels drawn on imgBase.
    ''' </summary>
    Private Sub butScore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butScore.Click

        ' [ EXECUTE CLICK ]
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Display the game score
        fraTeamStats.Visible = False
        fraPlayerStats.Visible = False
        fraPOTH.Visible = False
        fraPOTG.Visible = False

    End Sub

    ''' <summary>
    ''' Each panel button sets its own panel visible and the other three hidden, so at most one
    ''' panel covers the image at a time.
    ''' </summary>
    Private Sub butTeamStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTeamStats.Click

        ' [ EXECUTE CLICK ]
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Display the teams stats
        fraTeamStats.Visible = True
        fraPlayerStats.Visible = False
        fraPOTH.Visible = False
        fraPOTG.Visible = False

    End Sub

    Private Sub butPlayerStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPlayerStats.Click

        ' [ EXECUTE CLICK ]
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Display the players stats
        fraTeamStats.Visible = False
        fraPlayerStats.Visible = True
        fraPOTH.Visible = False
        fraPOTG.Visible = False

    End Sub

    ''' <summary>
    ''' This panel is reachable only after DisplayEnd, because DisplayHalf hides its button.
    ''' </summary>
    Private Sub butPOTG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPOTG.Click

        ' [ EXECUTE CLICK ]
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Display Player of the Game
        fraTeamStats.Visible = False
        fraPlayerStats.Visible = False
        fraPOTH.Visible = False
        fraPOTG.Visible = True

    End Sub

    ''' <summary>
    ''' This panel is reachable only after DisplayHalf, because DisplayEnd hides its button.
    ''' </summary>
    Private Sub butPOTH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butPOTH.Click

        ' [ EXECUTE CLICK ]
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Display Top Players
        fraTeamStats.Visible = False
        fraPlayerStats.Visible = False
        fraPOTH.Visible = True
        fraPOTG.Visible = False

    End Sub

    ''' <summary>
    ''' This restores the game bar that DisplayHalf hid and closes the form so play can continue.
    ''' </summary>
    Private Sub butReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butReturn.Click

        ' [ EXECUTE CLICK ]
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        'Return to the game
        frmTopBar.fraGameBar.Visible = True
        Me.Close()

    End Sub

    Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click

        ' [ EXECUTE CLICK ]
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' butReturn.Visible is the mode flag: True after DisplayHalf (game still running) and
        ' False after DisplayEnd.
        Select Case butReturn.Visible

            Case Is = True

                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
                ' Abort game...
                ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

                ' Message Choice : True = Yes ; False = No
                b_MessageChoice = False

                ' The game is killed only if the player answers Yes. On No, the form stays open
                ' unchanged.
                If MessageBox.Show("ATTENTION : Are you sure you want to abort this game?", _
                                   "Abort Game", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Question) = DialogResult.Yes Then

                    ' Abort the game
                    If PlayType = "GC" Then
                        ' A PlayType of "GC" sends the abort to frmGameCast; any other value goes
                        ' to frmGameScreen.
                        frmGameCast.KillGame()
                    Else
                        frmGameScreen.KillGame()
                    End If

                End If


            ' After DisplayEnd the game is already over, so Exit calls KillGame straight away
            ' without a prompt.
            Case Else

                ' Not in game, exit
                If PlayType = "GC" Then
                    frmGameCast.KillGame()
                Else
                    frmGameScreen.KillGame()
                End If

        End Select


    End Sub

End Class
