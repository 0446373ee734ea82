' Builds the tournament bracket viewer: ShowTournaments gathers the region and per-frame team and
' score labels into field arrays, then fills the tournament list and binds it to cmbTournaments.
' Which entries appear depends on League.GameDate and on each conference's ConfTourn flag. Every
' selection change resets CC0A1 and hides all bracket frames, and calls gip only when a real
' tournament is chosen. ShowTournaments must run first, because it loads the arrays and binds the
' list that the selection handler works from.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class frmTournament
    Inherits LoadOnceForm

    '********************************************************************************
    '   Module Name:  frmTournament
    '   Function:     This module creates and places on the bracket form,
    '   controls/labels for each existing tournament when invoked.
    '********************************************************************************
    '   Form Variables
    Private CC0A1 As Short                 'Tournament Index
    ' Game number and game date of each bracket slot, by result label index.
    Private ghp(64) As Integer
    Private ghq(64) As Integer
    'Lists
    Private ghr As New ArrayList
    'globals for dynamic labels
    Private ghs As Boolean
    'Dynamic Labels (Array of Labels)
    Private ght() As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the region check boxes from fraRegions, loaded alongside the region labels in ght.
    ''' </summary>
    Private ghu() As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' These team and score arrays are loaded in pairs, one team array and one score array per
    ''' bracket frame, in the order they are declared here.
    ''' </summary>
    Private ghv() As System.Windows.Forms.Label
    Private ghw() As System.Windows.Forms.Label
    Private ghx() As System.Windows.Forms.Label
    Private ghy() As System.Windows.Forms.Label
    Private BD0AA() As System.Windows.Forms.Label
    Private CD0A1() As System.Windows.Forms.Label
    Private ghz() As System.Windows.Forms.Label
    Private gia() As System.Windows.Forms.Label
    Private gib() As System.Windows.Forms.Label
    Private gic() As System.Windows.Forms.Label
    Private gid() As System.Windows.Forms.Label
    Private gie() As System.Windows.Forms.Label
    Private gif() As System.Windows.Forms.Label
    Private gig() As System.Windows.Forms.Label
    Private gih() As System.Windows.Forms.Label
    Private gii() As System.Windows.Forms.Label
    Private BE0AA() As System.Windows.Forms.Label
    Private CE0A1() As System.Windows.Forms.Label
    Private gij() As System.Windows.Forms.Label
    Private gik() As System.Windows.Forms.Label
    Private gil() As System.Windows.Forms.Label
    Private gim() As System.Windows.Forms.Label
    Private gin() As System.Windows.Forms.Label
    Private gio() As System.Windows.Forms.Label

    ''' <summary>
    ''' These lab8b labels are declared one by one, yet their names share the lab8bTeam and
    ''' lab8bScore prefixes that ShowTournaments gathers into gij and gik.
    ''' </summary>
    Friend WithEvents lab8bScore3 As System.Windows.Forms.Label
    Friend WithEvents lab8bScore2 As System.Windows.Forms.Label
    Friend WithEvents lab8bScore1 As System.Windows.Forms.Label
    Friend WithEvents lab8bScore4 As System.Windows.Forms.Label
    Friend WithEvents lab8bScore7 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam14 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam13 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam10 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam11 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam12 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam6 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam9 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam5 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam4 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam3 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam2 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam1 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam8 As System.Windows.Forms.Label
    Friend WithEvents lab8bTeam7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox

    '----------------------------------------------------------------------------------
    Private Sub frmTournament_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Prepares the form and fills the tournament list; it can be called again, and each call
    ''' rebuilds the arrays and the list from scratch.
    ''' </summary>
    Public Sub ShowTournaments()
        Dim iConf As Short
        Dim iTournCount As Short

        ' The form stays hidden while controls and list entries are built, and it is placed under
        ' frmTopBar with a fixed 211 offset.
        Me.MdiParent = frmBackground
        Me.Visible = False
        Me.Left = 0
        Me.Top = frmTopBar.Height + 211
        ghs = True

        'Load Region Checkbox & Labels Arrays
        ght = ControlArrayUtils.getControlArrayPanel(Me, fraRegions, "labRegion", "")
        ghu = ControlArrayUtils.getControlArrayPanel(Me, fraRegions, "chkRegion", "")

        'Load label arrays
        ghv = ControlArrayUtils.getControlArrayPanel(Me, fra16aTeam, "lab16aTeam", "")
        ghw = ControlArrayUtils.getControlArrayPanel(Me, fra16aTeam, "lab16aScore", "")
        ghx = ControlArrayUtils.getControlArrayPanel(Me, fra13aTeam, "lab13aTeam", "")
        ghy = ControlArrayUtils.getControlArrayPanel(Me, fra13aTeam, "lab13aScore", "")
        BD0AA = ControlArrayUtils.getControlArrayPanel(Me, fra12aTeam, "lab12aTeam", "")
        CD0A1 = ControlArrayUtils.getControlArrayPanel(Me, fra12aTeam, "lab12aScore", "")
        ghz = ControlArrayUtils.getControlArrayPanel(Me, fra11aTeam, "lab11aTeam", "")
        gia = ControlArrayUtils.getControlArrayPanel(Me, fra11aTeam, "lab11aScore", "")
        gib = ControlArrayUtils.getControlArrayPanel(Me, fra10aTeam, "lab10aTeam", "")
        gic = ControlArrayUtils.getControlArrayPanel(Me, fra10aTeam, "lab10aScore", "")
        gid = ControlArrayUtils.getControlArrayPanel(Me, fra10bTeam, "lab10bTeam", "")
        gie = ControlArrayUtils.getControlArrayPanel(Me, fra10bTeam, "lab10bScore", "")
        gif = ControlArrayUtils.getControlArrayPanel(Me, fra9aTeam, "lab9aTeam", "")
        gig = ControlArrayUtils.getControlArrayPanel(Me, fra9aTeam, "lab9aScore", "")
        gih = ControlArrayUtils.getControlArrayPanel(Me, fra9bTeam, "lab9bTeam", "")
        gii = ControlArrayUtils.getControlArrayPanel(Me, fra9bTeam, "lab9bScore", "")
        BE0AA = ControlArrayUtils.getControlArrayPanel(Me, fra8aTeam, "lab8aTeam", "")
        CE0A1 = ControlArrayUtils.getControlArrayPanel(Me, fra8aTeam, "lab8aScore", "")
        gij = ControlArrayUtils.getControlArrayPanel(Me, fra8bTeam, "lab8bTeam", "")
        gik = ControlArrayUtils.getControlArrayPanel(Me, fra8bTeam, "lab8bScore", "")
        gil = ControlArrayUtils.getControlArrayPanel(Me, fra6aTeam, "lab6aTeam", "")
        gim = ControlArrayUtils.getControlArrayPanel(Me, fra6aTeam, "lab6aScore", "")
        gin = ControlArrayUtils.getControlArrayPanel(Me, fra4aTeam, "lab4aTeam", "")
        gio = ControlArrayUtils.getControlArrayPanel(Me, fra4aTeam, "lab4aScore", "")

        'populate list
        ghr.Clear()
        cmbTournaments.DataSource = Nothing
        cmbTournaments.Items.Clear()
        ' Value 0 is the placeholder; the selection handler treats index 0 as meaning nothing is
        ' selected.
        ghr.Add(New ValueDescriptionPair(0, "<Select Tournament>"))

        ' Values 1 to 8 are always offered, whatever the date; entry 2 takes its name from
        ' League.GetSecondTourn.
        ghr.Add(New ValueDescriptionPair(1, "Coaches Classic"))
        ghr.Add(New ValueDescriptionPair(2, "Preseason " & League.GetSecondTourn & " Tournament"))
        ghr.Add(New ValueDescriptionPair(3, "Hawaiian Shootout"))
        ghr.Add(New ValueDescriptionPair(4, "WS Midwest Invitational"))
        ghr.Add(New ValueDescriptionPair(5, "Alaskan Classic"))
        ghr.Add(New ValueDescriptionPair(6, "Sunshine Shootout"))
        ghr.Add(New ValueDescriptionPair(7, "Las Vegas Winter Jam"))
        ghr.Add(New ValueDescriptionPair(8, "JAG Holiday Invitational"))
        ' There are three date bands. At 301 or less only the placeholder and the eight
        ' invitationals appear. From 302 to 316 the conference tournaments are added. Above 316
        ' values 92, 91 and 10 are added as well. For example, at GameDate 310 with ConfTourn set
        ' on conference IDs 3 and 5, values 13 and 15 are added, giving 11 entries.
        If League.GameDate > 301 Then
            If League.GameDate <= 316 Then
                ' iTournCount finishes at 8 plus the number of conferences that have ConfTourn
                ' set.
                iTournCount = 8
                ' ConferenceList is walked with 1-based indexes, from 1 to Count.
                For iConf = 1 To ConferenceList.Count
                    If ConferenceList.Item(iConf).ConfTourn Then
                        iTournCount += 1
                        ' The list value is ConferenceID plus 10, so conference 4 is stored as 14.
                        ghr.Add(New ValueDescriptionPair(ConferenceList.Item(iConf).ConferenceID + 10, ConferenceList.Item(iConf).GetConfAbbrev & " Conference Tournament"))
                    End If
                Next
            Else
                iTournCount = 8
                For iConf = 1 To ConferenceList.Count
                    If ConferenceList.Item(iConf).ConfTourn Then
                        iTournCount += 1
                        ghr.Add(New ValueDescriptionPair(ConferenceList.Item(iConf).ConferenceID + 10, ConferenceList.Item(iConf).GetConfAbbrev & " Conference Tournament"))
                    End If
                Next
                ' These are appended after the conferences in the order 92, 91, 10, so the third,
                ' second and main tournaments show in that order and not by value.
                ghr.Add(New ValueDescriptionPair(92, League.GetThirdTourn & " Tournament"))
                ghr.Add(New ValueDescriptionPair(91, League.GetSecondTourn & " Tournament"))
                ghr.Add(New ValueDescriptionPair(10, League.GetMainTourn & " Tournament"))
            End If
        End If
        ' DisplayMember and ValueMember are set before DataSource, so the binding uses each pair's
        ' Description and Value at once; binding can also raise SelectedIndexChanged.
        With cmbTournaments
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ghr
        End With
        ' This returns the list to the placeholder, so the handler hides every frame and does not
        ' call gip.
        cmbTournaments.SelectedIndex = 0
        ' The form is shown only after the arrays are loaded and the list is bound.
        Me.Visible = True
    End Sub

    '-----------------------------------------------------------------------------------

    Private Sub cmbTournaments_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTournaments.SelectedIndexChanged

        ' The index is cleared and all twelve bracket frames are hidden on every change, so no
        ' frame from the previous tournament stays on screen.
        CC0A1 = 0
        fra4aTeam.Visible = False
        fra6aTeam.Visible = False
        fra8aTeam.Visible = False
        fra8bTeam.Visible = False
        fra9aTeam.Visible = False
        fra9bTeam.Visible = False
        fra10aTeam.Visible = False
        fra10bTeam.Visible = False
        fra11aTeam.Visible = False
        fra12aTeam.Visible = False
        fra13aTeam.Visible = False
        fra16aTeam.Visible = False

        ' Index 0 is the placeholder, and -1 occurs while the list is unbound or empty; both are
        ' skipped.
        If cmbTournaments.SelectedIndex > 0 Then
            Call gip()
        End If

    End Sub

End Class
