' Sets up and lays out the game screen form. Form_Load collects per-player control arrays from the
' two strategy panels, wires their events to shared handlers, resets change tracking and the power
' bar labels, docks the form inside frmBackground and then calls CenterGameScreen.
' CenterGameScreen sizes the court image and the side panel to the form's current height and
' width, then places the popup, the strategy panels and the top game bar relative to the court.
' The Resize handler reruns that layout once loading has finished, using mFormLoaded both as a
' loaded flag and as a guard against nested layout calls.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports DAO
Imports System.Media
Partial Public Class frmGameScreen
    Inherits LoadOnceForm

    Friend WithEvents labAwayNumber5 As System.Windows.Forms.Label
    Friend WithEvents labHomeNumber1 As System.Windows.Forms.Label
    Friend WithEvents labHomeNumber2 As System.Windows.Forms.Label
    Friend WithEvents imgPopUp As System.Windows.Forms.PictureBox
    Friend WithEvents labHomeNumber5 As System.Windows.Forms.Label
    Friend WithEvents labAwayNumber1 As System.Windows.Forms.Label
    Friend WithEvents labHomeNumber3 As System.Windows.Forms.Label
    Friend WithEvents labAwayNumber2 As System.Windows.Forms.Label
    Friend WithEvents imgHome1 As System.Windows.Forms.PictureBox
    Friend WithEvents labAwayNumber3 As System.Windows.Forms.Label
    Friend WithEvents imgHome2 As System.Windows.Forms.PictureBox
    Friend WithEvents labHomeNumber4 As System.Windows.Forms.Label
    Friend WithEvents imgHome3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHome4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHome5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAway1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAway4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAway2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAway5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAway3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgRedBox As System.Windows.Forms.PictureBox
    Friend WithEvents imgGreenBox As System.Windows.Forms.PictureBox
    Friend WithEvents picWithBall As System.Windows.Forms.PictureBox
    Friend WithEvents imgPopupLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labPopUp1 As System.Windows.Forms.Label
    Friend WithEvents labPlay1 As System.Windows.Forms.Label
    Friend WithEvents labPlay0 As System.Windows.Forms.Label
    Friend WithEvents fraGameScreenMod As System.Windows.Forms.Panel
    Friend WithEvents HomeSource As System.Windows.Forms.BindingSource
    Friend WithEvents AwaySource As System.Windows.Forms.BindingSource
    Friend WithEvents labFouls1 As System.Windows.Forms.Label
    Friend WithEvents labFouls0 As System.Windows.Forms.Label
    Friend WithEvents labTeam1 As System.Windows.Forms.Label
    Friend WithEvents labTeam0 As System.Windows.Forms.Label
    Friend WithEvents lab3PPct1 As System.Windows.Forms.Label
    Friend WithEvents lab3P1 As System.Windows.Forms.Label
    Friend WithEvents labFTPct1 As System.Windows.Forms.Label
    Friend WithEvents labFT1 As System.Windows.Forms.Label
    Friend WithEvents labFGPct1 As System.Windows.Forms.Label
    Friend WithEvents labFG1 As System.Windows.Forms.Label
    Friend WithEvents labTurnovers1 As System.Windows.Forms.Label
    Friend WithEvents labSteals1 As System.Windows.Forms.Label
    Friend WithEvents labBlocks1 As System.Windows.Forms.Label
    Friend WithEvents labRebs1 As System.Windows.Forms.Label
    Friend WithEvents labOffRebs1 As System.Windows.Forms.Label
    Friend WithEvents lab3PPct0 As System.Windows.Forms.Label
    Friend WithEvents lab3P0 As System.Windows.Forms.Label
    Friend WithEvents labFTPct0 As System.Windows.Forms.Label
    Friend WithEvents labFT0 As System.Windows.Forms.Label
    Friend WithEvents labFGPct0 As System.Windows.Forms.Label
    Friend WithEvents labFG0 As System.Windows.Forms.Label
    Friend WithEvents labTurnovers0 As System.Windows.Forms.Label
    Friend WithEvents labSteals0 As System.Windows.Forms.Label
    Friend WithEvents labBlocks0 As System.Windows.Forms.Label
    Friend WithEvents labRebs0 As System.Windows.Forms.Label
    Friend WithEvents labOffRebs0 As System.Windows.Forms.Label
    Friend WithEvents imgHomeLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ModAwayStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ModHomeStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents labHomeStats As System.Windows.Forms.Label
    Friend WithEvents labAwayStats As System.Windows.Forms.Label
    Friend WithEvents txtPBP As System.Windows.Forms.TextBox
    Friend WithEvents picAwayStripe1 As System.Windows.Forms.Panel
    Friend WithEvents picHomeStripe1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' mChangeFlag and mChangeCount are reset to "No" and 0 every time the form loads.
    ''' </summary>
    Private mChangeFlag As String
    Private mChangeCount As Short
    ''' <summary>
    ''' False until the end of Form_Load and again while Resize is running CenterGameScreen; Resize
    ''' only lays the form out while this is True.
    ''' </summary>
    Private mFormLoaded As Boolean

    ''' <summary>
    ''' These arrays stay unassigned until Form_Load fills them from controls found on fraStrategy0
    ''' and fraStrategy1; the code reads them from index 1 upward.
    ''' </summary>
    Private cmbAwayDefender() As System.Windows.Forms.ComboBox
    Private cmbHomeDefender() As System.Windows.Forms.ComboBox
    Private imgPlayer() As System.Windows.Forms.PictureBox
    Private labPlayerName() As System.Windows.Forms.Label
    Private labPFs() As System.Windows.Forms.Label
    Private imgEN() As System.Windows.Forms.PictureBox

    Private Sub Form_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        sActiveForm = ""

        mFormLoaded = False

        ' Each defender combo array comes from one panel (away from fraStrategy1, home from
        ' fraStrategy0), while the player image, name, EN and PFs arrays are gathered across both
        ' panels.
        cmbAwayDefender = CType(ControlArrayUtils.getControlArrayPanel(Me, fraStrategy1, "cmbAwayDefender", ""), System.Windows.Forms.ComboBox())
        cmbHomeDefender = CType(ControlArrayUtils.getControlArrayPanel(Me, fraStrategy0, "cmbHomeDefender", ""), System.Windows.Forms.ComboBox())
        imgPlayer = CType(ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "imgPlayer", ""), System.Windows.Forms.PictureBox())
        labPlayerName = CType(ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "labPlayerName", ""), System.Windows.Forms.Label())
        imgEN = CType(ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "imgEN", ""), System.Windows.Forms.PictureBox())
        labPFs = CType(ControlArrayUtils.getControlArrayTwoPanel(Me, fraStrategy0, fraStrategy1, "labPFs", ""), System.Windows.Forms.Label())

        Dim A1 As Short

        ' Indexes 1 to 5 are read, so each defender array must reach at least index 5 or the loop
        ' throws.
        For A1 = 1 To 5
            AddHandler cmbAwayDefender(A1).SelectedIndexChanged, AddressOf cmbVisitorAggression_TextChanged
            AddHandler cmbHomeDefender(A1).SelectedIndexChanged, AddressOf cmbHomeAggression_TextChanged
        Next A1

        ' The ten entries span both panels, so every player photo and name, home or away, is
        ' routed to the same imgHomePhoto_clicked handler.
        For A1 = 1 To 10
            AddHandler imgPlayer(A1).Click, AddressOf imgHomePhoto_clicked
            AddHandler labPlayerName(A1).Click, AddressOf imgHomePhoto_clicked
        Next A1

        mChangeFlag = "No"
        mChangeCount = 0

        frmPowerBar.labDay.Text = ""
        frmPowerBar.labGame.Text = ""
        frmPowerBar.labHighHome.Text = ""
        frmPowerBar.labHighVisitor.Text = ""

        ' The ticker timer is switched on only when GameType is above zero; otherwise it keeps its
        ' designer setting.
        If PlayGame.GameType > 0 Then TickerTimer.Enabled = True

        Call FillComboBoxes()

        frmTopBar.ShowGameBar(PlayGame.HomeID, PlayGame.VisitorID)

        ' Parenting and docking come before CenterGameScreen because that routine reads Me.Width
        ' and Me.Height, which docking changes.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill

        ' fraOptions is centred on frmBackground's size, not on this form's.
        fraOptions.Left = frmBackground.Width / 2 - fraOptions.Width / 2
        fraOptions.Top = frmBackground.Height / 2 - fraOptions.Height / 2

        Call CenterGameScreen()

        ' Set last so that any Resize raised by the docking above does not run the layout partway
        ' through loading.
        mFormLoaded = True
    End Sub

    Private Sub CenterGameScreen()
        ' A Top of 0 means the form has not yet been moved below the 107-pixel band at the top;
        ' after the first pass Top is 107, so later calls do not shrink the height again.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        ' The court and side panel are capped at 640 pixels high and otherwise fill the form's
        ' height.
        If Me.Height >= 640 Then
            imgCourt.Height = 640
            fraGameScreenMod.Height = 640
        Else
            imgCourt.Height = Me.Height
            fraGameScreenMod.Height = Me.Height
        End If

        ' Int is applied to the gap before halving: a form 800 high gives a court of 640 and a top
        ' of 80, and an odd gap of 161 gives 80.5, which the Integer property rounds to even, 80.
        imgCourt.Top = Int(Me.Height - imgCourt.Height) / 2
        fraGameScreenMod.Top = imgCourt.Top

        ' On a wide background the court and panel are centred together, with the panel 1015
        ' pixels right of the court's left edge. For example, a form 1600 wide with a 1000-wide
        ' court and a 400-wide panel puts the court at 100 and the panel at 1115. Only this branch
        ' sets the panel visible.
        If frmBackground.Width >= 1454 Then
            imgCourt.Left = Int(Me.Width - imgCourt.Width - fraGameScreenMod.Width) / 2
            fraGameScreenMod.Left = imgCourt.Left + 1015
            fraGameScreenMod.Visible = True
        Else
            ' Narrower screens pin the panel at the left. If the court and panel fit together with
            ' at most 25 pixels of overlap, the court is aligned to the right edge.
            If (fraGameScreenMod.Width + imgCourt.Width <= (Me.Width + 25)) Then
                fraGameScreenMod.Left = 0
                imgCourt.Left = (Me.Width - imgCourt.Width)
            Else
                fraGameScreenMod.Left = 0
                ' When they overlap further, the court position follows the ball. At 450 or less
                ' the court starts just right of the panel, at 550 or more it is right-aligned,
                ' and in between it sits at the panel width minus 220.
                If imgBall.Left <= 450 Then
                    imgCourt.Left = fraGameScreenMod.Width + 1
                ElseIf imgBall.Left >= 550 Then
                    imgCourt.Left = (Me.Width - imgCourt.Width)
                Else
                    imgCourt.Left = (fraGameScreenMod.Width - 220)
                End If
            End If
        End If

        frmTopBar.fraGameBar.Left = Int((Me.Width - frmTopBar.fraGameBar.Width) / 2)
        ' The popup keeps a fixed offset from the court's top-left corner, so it moves with the
        ' court.
        imgPopUp.Top = imgCourt.Top + 543
        imgPopUp.Left = imgCourt.Left + 33

        ' Both strategy panels share the same spot, centred horizontally and aligned with the
        ' court's top.
        fraStrategy0.Top = imgCourt.Top
        fraStrategy0.Left = Int((Me.Width - fraStrategy0.Width) / 2)
        fraStrategy1.Top = imgCourt.Top
        fraStrategy1.Left = Int((Me.Width - fraStrategy1.Width) / 2)

        ' The widget forms are hidden on every layout pass, including each rerun from Resize.
        frmWidget.Visible = False
        frmWidget2.Visible = False
        frmWidget3.Visible = False
        frmWidgetBottom.Visible = False
    End Sub

    Private Sub frmGameScreen_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' The docked form is laid out again while CenterGameScreen moves it; that nested resize is
        ' left to the call already running.
        If mFormLoaded = True Then
            mFormLoaded = False
            Call CenterGameScreen()
            mFormLoaded = True
        End If
    End Sub
End Class
