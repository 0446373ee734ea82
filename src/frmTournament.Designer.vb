Partial Class frmTournament
    Inherits LoadOnceForm

    Friend WithEvents fra16aTeam As System.Windows.Forms.Panel
    Friend WithEvents fraRegions As System.Windows.Forms.Panel
    Friend WithEvents chkRegion5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegion1 As System.Windows.Forms.CheckBox
    Friend WithEvents labRegion5 As Label
    Friend WithEvents labRegion4 As Label
    Friend WithEvents labRegion3 As Label
    Friend WithEvents labRegion2 As Label
    Friend WithEvents labRegion1 As Label
    Friend WithEvents cmbTournaments As System.Windows.Forms.ComboBox
    Friend WithEvents lab16aScore15 As Label
    Friend WithEvents lab16aTeam30 As Label
    Friend WithEvents lab16aTeam28 As Label
    Friend WithEvents lab16aTeam27 As Label
    Friend WithEvents lab16aTeam21 As Label
    Friend WithEvents lab16aTeam22 As Label
    Friend WithEvents lab16aTeam20 As Label
    Friend WithEvents lab16aTeam19 As Label
    Friend WithEvents lab16aTeam6 As Label
    Friend WithEvents lab16aTeam5 As Label
    Friend WithEvents lab16aTeam12 As Label
    Friend WithEvents lab16aTeam11 As Label
    Friend WithEvents lab16aTeam14 As Label
    Friend WithEvents lab16aTeam13 As Label
    Friend WithEvents lab16aTeam4 As Label
    Friend WithEvents lab16aTeam3 As Label
    Friend WithEvents lab16aTeam29 As Label
    Friend WithEvents lab16aTeam26 As Label
    Friend WithEvents lab16aTeam23 As Label
    Friend WithEvents lab16aTeam8 As Label
    Friend WithEvents lab16aTeam7 As Label
    Friend WithEvents lab16aTeam24 As Label
    Friend WithEvents lab16aTeam10 As Label
    Friend WithEvents lab16aTeam9 As Label
    Friend WithEvents lab16aTeam25 As Label
    Friend WithEvents lab16aTeam18 As Label
    Friend WithEvents lab16aTeam16 As Label
    Friend WithEvents lab16aTeam15 As Label
    Friend WithEvents lab16aTeam17 As Label
    Friend WithEvents lab16aTeam2 As Label
    Friend WithEvents lab16aTeam1 As Label
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents lab16aScore14 As Label
    Friend WithEvents lab16aScore11 As Label
    Friend WithEvents lab16aScore10 As Label
    Friend WithEvents lab16aScore3 As Label
    Friend WithEvents lab16aScore6 As Label
    Friend WithEvents lab16aScore7 As Label
    Friend WithEvents lab16aScore2 As Label
    Friend WithEvents lab16aScore13 As Label
    Friend WithEvents lab16aScore12 As Label
    Friend WithEvents lab16aScore9 As Label
    Friend WithEvents lab16aScore4 As Label
    Friend WithEvents lab16aScore5 As Label
    Friend WithEvents lab16aScore8 As Label
    Friend WithEvents lab16aScore1 As Label
    Friend WithEvents img16aLogo As PictureBox
    Friend WithEvents fra13aTeam As Panel
    Friend WithEvents img13aLogo As PictureBox
    Friend WithEvents lab13aScore10 As Label
    Friend WithEvents lab13aScore9 As Label
    Friend WithEvents lab13aScore6 As Label
    Friend WithEvents lab13aScore2 As Label
    Friend WithEvents lab13aScore1 As Label
    Friend WithEvents lab13aScore5 As Label
    Friend WithEvents lab13aScore11 As Label
    Friend WithEvents lab13aScore8 As Label
    Friend WithEvents lab13aScore7 As Label
    Friend WithEvents lab13aScore3 As Label
    Friend WithEvents lab13aScore4 As Label
    Friend WithEvents lab13aScore12 As Label
    Friend WithEvents lab13aTeam24 As Label
    Friend WithEvents lab13aTeam20 As Label
    Friend WithEvents lab13aTeam19 As Label
    Friend WithEvents lab13aTeam18 As Label
    Friend WithEvents lab13aTeam17 As Label
    Friend WithEvents lab13aTeam12 As Label
    Friend WithEvents lab13aTeam11 As Label
    Friend WithEvents lab13aTeam4 As Label
    Friend WithEvents lab13aTeam3 As Label
    Friend WithEvents lab13aTeam2 As Label
    Friend WithEvents lab13aTeam1 As Label
    Friend WithEvents lab13aTeam10 As Label
    Friend WithEvents lab13aTeam9 As Label
    Friend WithEvents lab13aTeam23 As Label
    Friend WithEvents lab13aTeam22 As Label
    Friend WithEvents lab13aTeam16 As Label
    Friend WithEvents lab13aTeam6 As Label
    Friend WithEvents lab13aTeam5 As Label
    Friend WithEvents lab13aTeam15 As Label
    Friend WithEvents lab13aTeam21 As Label
    Friend WithEvents lab13aTeam14 As Label
    Friend WithEvents lab13aTeam8 As Label
    Friend WithEvents lab13aTeam7 As Label
    Friend WithEvents lab13aTeam13 As Label
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents fra12aTeam As Panel
    Friend WithEvents img12alogo As PictureBox
    Friend WithEvents lab12aScore9 As Label
    Friend WithEvents lab12aScore10 As Label
    Friend WithEvents lab12aScore6 As Label
    Friend WithEvents lab12aScore8 As Label
    Friend WithEvents lab12aScore7 As Label
    Friend WithEvents lab12aScore5 As Label
    Friend WithEvents lab12aScore3 As Label
    Friend WithEvents lab12aScore2 As Label
    Friend WithEvents lab12aScore1 As Label

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.fra16aTeam = New System.Windows.Forms.Panel()
        Me.fraRegions = New System.Windows.Forms.Panel()
        Me.chkRegion5 = New System.Windows.Forms.CheckBox()
        Me.chkRegion4 = New System.Windows.Forms.CheckBox()
        Me.chkRegion3 = New System.Windows.Forms.CheckBox()
        Me.chkRegion2 = New System.Windows.Forms.CheckBox()
        Me.chkRegion1 = New System.Windows.Forms.CheckBox()
        Me.labRegion5 = New System.Windows.Forms.Label()
        Me.labRegion4 = New System.Windows.Forms.Label()
        Me.labRegion3 = New System.Windows.Forms.Label()
        Me.labRegion2 = New System.Windows.Forms.Label()
        Me.labRegion1 = New System.Windows.Forms.Label()
        Me.cmbTournaments = New System.Windows.Forms.ComboBox()
        Me.lab16aScore15 = New System.Windows.Forms.Label()
        Me.lab16aTeam30 = New System.Windows.Forms.Label()
        Me.lab16aTeam28 = New System.Windows.Forms.Label()
        Me.lab16aTeam27 = New System.Windows.Forms.Label()
        Me.lab16aTeam21 = New System.Windows.Forms.Label()
        Me.lab16aTeam22 = New System.Windows.Forms.Label()
        Me.lab16aTeam20 = New System.Windows.Forms.Label()
        Me.lab16aTeam19 = New System.Windows.Forms.Label()
        Me.lab16aTeam6 = New System.Windows.Forms.Label()
        Me.lab16aTeam5 = New System.Windows.Forms.Label()
        Me.lab16aTeam12 = New System.Windows.Forms.Label()
        Me.lab16aTeam11 = New System.Windows.Forms.Label()
        Me.lab16aTeam14 = New System.Windows.Forms.Label()
        Me.lab16aTeam13 = New System.Windows.Forms.Label()
        Me.lab16aTeam4 = New System.Windows.Forms.Label()
        Me.lab16aTeam3 = New System.Windows.Forms.Label()
        Me.lab16aTeam29 = New System.Windows.Forms.Label()
        Me.lab16aTeam26 = New System.Windows.Forms.Label()
        Me.lab16aTeam23 = New System.Windows.Forms.Label()
        Me.lab16aTeam8 = New System.Windows.Forms.Label()
        Me.lab16aTeam7 = New System.Windows.Forms.Label()
        Me.lab16aTeam24 = New System.Windows.Forms.Label()
        Me.lab16aTeam10 = New System.Windows.Forms.Label()
        Me.lab16aTeam9 = New System.Windows.Forms.Label()
        Me.lab16aTeam25 = New System.Windows.Forms.Label()
        Me.lab16aTeam18 = New System.Windows.Forms.Label()
        Me.lab16aTeam16 = New System.Windows.Forms.Label()
        Me.lab16aTeam15 = New System.Windows.Forms.Label()
        Me.lab16aTeam17 = New System.Windows.Forms.Label()
        Me.lab16aTeam2 = New System.Windows.Forms.Label()
        Me.lab16aTeam1 = New System.Windows.Forms.Label()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.lab16aScore14 = New System.Windows.Forms.Label()
        Me.lab16aScore11 = New System.Windows.Forms.Label()
        Me.lab16aScore10 = New System.Windows.Forms.Label()
        Me.lab16aScore3 = New System.Windows.Forms.Label()
        Me.lab16aScore6 = New System.Windows.Forms.Label()
        Me.lab16aScore7 = New System.Windows.Forms.Label()
        Me.lab16aScore2 = New System.Windows.Forms.Label()
        Me.lab16aScore13 = New System.Windows.Forms.Label()
        Me.lab16aScore12 = New System.Windows.Forms.Label()
        Me.lab16aScore9 = New System.Windows.Forms.Label()
        Me.lab16aScore4 = New System.Windows.Forms.Label()
        Me.lab16aScore5 = New System.Windows.Forms.Label()
        Me.lab16aScore8 = New System.Windows.Forms.Label()
        Me.lab16aScore1 = New System.Windows.Forms.Label()
        Me.img16aLogo = New System.Windows.Forms.PictureBox()
        Me.fra13aTeam = New System.Windows.Forms.Panel()
        Me.img13aLogo = New System.Windows.Forms.PictureBox()
        Me.lab13aScore10 = New System.Windows.Forms.Label()
        Me.lab13aScore9 = New System.Windows.Forms.Label()
        Me.lab13aScore6 = New System.Windows.Forms.Label()
        Me.lab13aScore2 = New System.Windows.Forms.Label()
        Me.lab13aScore1 = New System.Windows.Forms.Label()
        Me.lab13aScore5 = New System.Windows.Forms.Label()
        Me.lab13aScore11 = New System.Windows.Forms.Label()
        Me.lab13aScore8 = New System.Windows.Forms.Label()
        Me.lab13aScore7 = New System.Windows.Forms.Label()
        Me.lab13aScore3 = New System.Windows.Forms.Label()
        Me.lab13aScore4 = New System.Windows.Forms.Label()
        Me.lab13aScore12 = New System.Windows.Forms.Label()
        Me.lab13aTeam24 = New System.Windows.Forms.Label()
        Me.lab13aTeam20 = New System.Windows.Forms.Label()
        Me.lab13aTeam19 = New System.Windows.Forms.Label()
        Me.lab13aTeam18 = New System.Windows.Forms.Label()
        Me.lab13aTeam17 = New System.Windows.Forms.Label()
        Me.lab13aTeam12 = New System.Windows.Forms.Label()
        Me.lab13aTeam11 = New System.Windows.Forms.Label()
        Me.lab13aTeam4 = New System.Windows.Forms.Label()
        Me.lab13aTeam3 = New System.Windows.Forms.Label()
        Me.lab13aTeam2 = New System.Windows.Forms.Label()
        Me.lab13aTeam1 = New System.Windows.Forms.Label()
        Me.lab13aTeam10 = New System.Windows.Forms.Label()
        Me.lab13aTeam9 = New System.Windows.Forms.Label()
        Me.lab13aTeam23 = New System.Windows.Forms.Label()
        Me.lab13aTeam22 = New System.Windows.Forms.Label()
        Me.lab13aTeam16 = New System.Windows.Forms.Label()
        Me.lab13aTeam6 = New System.Windows.Forms.Label()
        Me.lab13aTeam5 = New System.Windows.Forms.Label()
        Me.lab13aTeam15 = New System.Windows.Forms.Label()
        Me.lab13aTeam21 = New System.Windows.Forms.Label()
        Me.lab13aTeam14 = New System.Windows.Forms.Label()
        Me.lab13aTeam8 = New System.Windows.Forms.Label()
        Me.lab13aTeam7 = New System.Windows.Forms.Label()
        Me.lab13aTeam13 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.fra12aTeam = New System.Windows.Forms.Panel()
        Me.img12alogo = New System.Windows.Forms.PictureBox()
        Me.lab12aScore9 = New System.Windows.Forms.Label()
        Me.lab12aScore10 = New System.Windows.Forms.Label()
        Me.lab12aScore6 = New System.Windows.Forms.Label()
        Me.lab12aScore8 = New System.Windows.Forms.Label()
        Me.lab12aScore7 = New System.Windows.Forms.Label()
        Me.lab12aScore5 = New System.Windows.Forms.Label()
        Me.lab12aScore3 = New System.Windows.Forms.Label()
        Me.lab12aScore2 = New System.Windows.Forms.Label()
        Me.lab12aScore1 = New System.Windows.Forms.Label()
        Me.lab12aScore4 = New System.Windows.Forms.Label()
        Me.lab12aScore11 = New System.Windows.Forms.Label()
        Me.lab12aTeam22 = New System.Windows.Forms.Label()
        Me.lab12aTeam21 = New System.Windows.Forms.Label()
        Me.lab12aTeam18 = New System.Windows.Forms.Label()
        Me.lab12aTeam19 = New System.Windows.Forms.Label()
        Me.lab12aTeam20 = New System.Windows.Forms.Label()
        Me.lab12aTeam12 = New System.Windows.Forms.Label()
        Me.lab12aTeam17 = New System.Windows.Forms.Label()
        Me.lab12aTeam11 = New System.Windows.Forms.Label()
        Me.lab12aTeam16 = New System.Windows.Forms.Label()
        Me.lab12aTeam13 = New System.Windows.Forms.Label()
        Me.lab12aTeam6 = New System.Windows.Forms.Label()
        Me.lab12aTeam5 = New System.Windows.Forms.Label()
        Me.lab12aTeam14 = New System.Windows.Forms.Label()
        Me.lab12aTeam4 = New System.Windows.Forms.Label()
        Me.lab12aTeam3 = New System.Windows.Forms.Label()
        Me.lab12aTeam15 = New System.Windows.Forms.Label()
        Me.lab12aTeam10 = New System.Windows.Forms.Label()
        Me.lab12aTeam2 = New System.Windows.Forms.Label()
        Me.lab12aTeam1 = New System.Windows.Forms.Label()
        Me.lab12aTeam9 = New System.Windows.Forms.Label()
        Me.lab12aTeam8 = New System.Windows.Forms.Label()
        Me.lab12aTeam7 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.fra11aTeam = New System.Windows.Forms.Panel()
        Me.img11alogo = New System.Windows.Forms.PictureBox()
        Me.lab11aScore8 = New System.Windows.Forms.Label()
        Me.lab11aScore9 = New System.Windows.Forms.Label()
        Me.lab11aScore5 = New System.Windows.Forms.Label()
        Me.lab11aScore7 = New System.Windows.Forms.Label()
        Me.lab11aScore6 = New System.Windows.Forms.Label()
        Me.lab11aScore4 = New System.Windows.Forms.Label()
        Me.lab11aScore2 = New System.Windows.Forms.Label()
        Me.lab11aScore1 = New System.Windows.Forms.Label()
        Me.lab11aScore3 = New System.Windows.Forms.Label()
        Me.lab11aScore10 = New System.Windows.Forms.Label()
        Me.lab11aTeam20 = New System.Windows.Forms.Label()
        Me.lab11aTeam19 = New System.Windows.Forms.Label()
        Me.lab11aTeam16 = New System.Windows.Forms.Label()
        Me.lab11aTeam17 = New System.Windows.Forms.Label()
        Me.lab11aTeam18 = New System.Windows.Forms.Label()
        Me.lab11aTeam10 = New System.Windows.Forms.Label()
        Me.lab11aTeam15 = New System.Windows.Forms.Label()
        Me.lab11aTeam9 = New System.Windows.Forms.Label()
        Me.lab11aTeam13 = New System.Windows.Forms.Label()
        Me.lab11aTeam11 = New System.Windows.Forms.Label()
        Me.lab11aTeam4 = New System.Windows.Forms.Label()
        Me.lab11aTeam3 = New System.Windows.Forms.Label()
        Me.lab11aTeam12 = New System.Windows.Forms.Label()
        Me.lab11aTeam2 = New System.Windows.Forms.Label()
        Me.lab11aTeam1 = New System.Windows.Forms.Label()
        Me.lab11aTeam14 = New System.Windows.Forms.Label()
        Me.lab11aTeam8 = New System.Windows.Forms.Label()
        Me.lab11aTeam7 = New System.Windows.Forms.Label()
        Me.lab11aTeam6 = New System.Windows.Forms.Label()
        Me.lab11aTeam5 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.fra10bTeam = New System.Windows.Forms.Panel()
        Me.img10blogo = New System.Windows.Forms.PictureBox()
        Me.lab10bScore7 = New System.Windows.Forms.Label()
        Me.lab10bScore8 = New System.Windows.Forms.Label()
        Me.lab10bScore4 = New System.Windows.Forms.Label()
        Me.lab10bScore6 = New System.Windows.Forms.Label()
        Me.lab10bScore5 = New System.Windows.Forms.Label()
        Me.lab10bScore3 = New System.Windows.Forms.Label()
        Me.lab10bScore1 = New System.Windows.Forms.Label()
        Me.lab10bScore2 = New System.Windows.Forms.Label()
        Me.lab10bScore9 = New System.Windows.Forms.Label()
        Me.lab10bTeam18 = New System.Windows.Forms.Label()
        Me.lab10bTeam17 = New System.Windows.Forms.Label()
        Me.lab10bTeam14 = New System.Windows.Forms.Label()
        Me.lab10bTeam15 = New System.Windows.Forms.Label()
        Me.lab10bTeam16 = New System.Windows.Forms.Label()
        Me.lab10bTeam8 = New System.Windows.Forms.Label()
        Me.lab10bTeam13 = New System.Windows.Forms.Label()
        Me.lab10bTeam7 = New System.Windows.Forms.Label()
        Me.lab10bTeam12 = New System.Windows.Forms.Label()
        Me.lab10bTeam10 = New System.Windows.Forms.Label()
        Me.lab10bTeam2 = New System.Windows.Forms.Label()
        Me.lab10bTeam1 = New System.Windows.Forms.Label()
        Me.lab10bTeam9 = New System.Windows.Forms.Label()
        Me.lab10bTeam11 = New System.Windows.Forms.Label()
        Me.lab10bTeam6 = New System.Windows.Forms.Label()
        Me.lab10bTeam5 = New System.Windows.Forms.Label()
        Me.lab10bTeam4 = New System.Windows.Forms.Label()
        Me.lab10bTeam3 = New System.Windows.Forms.Label()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.fra10aTeam = New System.Windows.Forms.Panel()
        Me.img10alogo = New System.Windows.Forms.PictureBox()
        Me.lab10aScore7 = New System.Windows.Forms.Label()
        Me.lab10aScore8 = New System.Windows.Forms.Label()
        Me.lab10aScore4 = New System.Windows.Forms.Label()
        Me.lab10aScore2 = New System.Windows.Forms.Label()
        Me.lab10aScore5 = New System.Windows.Forms.Label()
        Me.lab10aScore6 = New System.Windows.Forms.Label()
        Me.lab10aScore3 = New System.Windows.Forms.Label()
        Me.lab10aScore1 = New System.Windows.Forms.Label()
        Me.lab10aScore9 = New System.Windows.Forms.Label()
        Me.lab10aTeam18 = New System.Windows.Forms.Label()
        Me.lab10aTeam17 = New System.Windows.Forms.Label()
        Me.lab10aTeam14 = New System.Windows.Forms.Label()
        Me.lab10aTeam15 = New System.Windows.Forms.Label()
        Me.lab10aTeam16 = New System.Windows.Forms.Label()
        Me.lab10aTeam8 = New System.Windows.Forms.Label()
        Me.lab10aTeam13 = New System.Windows.Forms.Label()
        Me.lab10aTeam7 = New System.Windows.Forms.Label()
        Me.lab10aTeam4 = New System.Windows.Forms.Label()
        Me.lab10aTeam9 = New System.Windows.Forms.Label()
        Me.lab10aTeam6 = New System.Windows.Forms.Label()
        Me.lab10aTeam5 = New System.Windows.Forms.Label()
        Me.lab10aTeam10 = New System.Windows.Forms.Label()
        Me.lab10aTeam3 = New System.Windows.Forms.Label()
        Me.lab10aTeam12 = New System.Windows.Forms.Label()
        Me.lab10aTeam11 = New System.Windows.Forms.Label()
        Me.lab10aTeam2 = New System.Windows.Forms.Label()
        Me.lab10aTeam1 = New System.Windows.Forms.Label()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.fra9bTeam = New System.Windows.Forms.Panel()
        Me.img9blogo = New System.Windows.Forms.PictureBox()
        Me.lab9bScore6 = New System.Windows.Forms.Label()
        Me.lab9bScore7 = New System.Windows.Forms.Label()
        Me.lab9bScore4 = New System.Windows.Forms.Label()
        Me.lab9bScore2 = New System.Windows.Forms.Label()
        Me.lab9bScore5 = New System.Windows.Forms.Label()
        Me.lab9bScore3 = New System.Windows.Forms.Label()
        Me.lab9bScore1 = New System.Windows.Forms.Label()
        Me.lab9bScore8 = New System.Windows.Forms.Label()
        Me.lab9bTeam16 = New System.Windows.Forms.Label()
        Me.lab9bTeam15 = New System.Windows.Forms.Label()
        Me.lab9bTeam12 = New System.Windows.Forms.Label()
        Me.lab9bTeam14 = New System.Windows.Forms.Label()
        Me.lab9bTeam13 = New System.Windows.Forms.Label()
        Me.lab9bTeam7 = New System.Windows.Forms.Label()
        Me.lab9bTeam11 = New System.Windows.Forms.Label()
        Me.lab9bTeam8 = New System.Windows.Forms.Label()
        Me.lab9bTeam4 = New System.Windows.Forms.Label()
        Me.lab9bTeam6 = New System.Windows.Forms.Label()
        Me.lab9bTeam5 = New System.Windows.Forms.Label()
        Me.lab9bTeam3 = New System.Windows.Forms.Label()
        Me.lab9bTeam10 = New System.Windows.Forms.Label()
        Me.lab9bTeam9 = New System.Windows.Forms.Label()
        Me.lab9bTeam2 = New System.Windows.Forms.Label()
        Me.lab9bTeam1 = New System.Windows.Forms.Label()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.fra9aTeam = New System.Windows.Forms.Panel()
        Me.img9alogo = New System.Windows.Forms.PictureBox()
        Me.lab9aScore6 = New System.Windows.Forms.Label()
        Me.lab9aScore7 = New System.Windows.Forms.Label()
        Me.lab9aScore3 = New System.Windows.Forms.Label()
        Me.lab9aScore2 = New System.Windows.Forms.Label()
        Me.lab9aScore5 = New System.Windows.Forms.Label()
        Me.lab9aScore4 = New System.Windows.Forms.Label()
        Me.lab9aScore1 = New System.Windows.Forms.Label()
        Me.lab9aScore8 = New System.Windows.Forms.Label()
        Me.lab9aTeam16 = New System.Windows.Forms.Label()
        Me.lab9aTeam15 = New System.Windows.Forms.Label()
        Me.lab9aTeam12 = New System.Windows.Forms.Label()
        Me.lab9aTeam13 = New System.Windows.Forms.Label()
        Me.lab9aTeam14 = New System.Windows.Forms.Label()
        Me.lab9aTeam5 = New System.Windows.Forms.Label()
        Me.lab9aTeam11 = New System.Windows.Forms.Label()
        Me.lab9aTeam6 = New System.Windows.Forms.Label()
        Me.lab9aTeam4 = New System.Windows.Forms.Label()
        Me.lab9aTeam8 = New System.Windows.Forms.Label()
        Me.lab9aTeam7 = New System.Windows.Forms.Label()
        Me.lab9aTeam3 = New System.Windows.Forms.Label()
        Me.lab9aTeam10 = New System.Windows.Forms.Label()
        Me.lab9aTeam9 = New System.Windows.Forms.Label()
        Me.lab9aTeam2 = New System.Windows.Forms.Label()
        Me.lab9aTeam1 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.fra8aTeam = New System.Windows.Forms.Panel()
        Me.img8alogo = New System.Windows.Forms.PictureBox()
        Me.lab8aScore5 = New System.Windows.Forms.Label()
        Me.lab8aScore6 = New System.Windows.Forms.Label()
        Me.lab8aScore2 = New System.Windows.Forms.Label()
        Me.lab8aScore3 = New System.Windows.Forms.Label()
        Me.lab8aScore4 = New System.Windows.Forms.Label()
        Me.lab8aScore1 = New System.Windows.Forms.Label()
        Me.lab8aScore7 = New System.Windows.Forms.Label()
        Me.lab8aTeam14 = New System.Windows.Forms.Label()
        Me.lab8aTeam13 = New System.Windows.Forms.Label()
        Me.lab8aTeam10 = New System.Windows.Forms.Label()
        Me.lab8aTeam11 = New System.Windows.Forms.Label()
        Me.lab8aTeam12 = New System.Windows.Forms.Label()
        Me.lab8aTeam3 = New System.Windows.Forms.Label()
        Me.lab8aTeam9 = New System.Windows.Forms.Label()
        Me.lab8aTeam4 = New System.Windows.Forms.Label()
        Me.lab8aTeam6 = New System.Windows.Forms.Label()
        Me.lab8aTeam5 = New System.Windows.Forms.Label()
        Me.lab8aTeam8 = New System.Windows.Forms.Label()
        Me.lab8aTeam7 = New System.Windows.Forms.Label()
        Me.lab8aTeam2 = New System.Windows.Forms.Label()
        Me.lab8aTeam1 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.fra6aTeam = New System.Windows.Forms.Panel()
        Me.img6alogo = New System.Windows.Forms.PictureBox()
        Me.lab6aScore3 = New System.Windows.Forms.Label()
        Me.lab6aScore4 = New System.Windows.Forms.Label()
        Me.lab6aScore1 = New System.Windows.Forms.Label()
        Me.lab6aScore2 = New System.Windows.Forms.Label()
        Me.lab6aScore5 = New System.Windows.Forms.Label()
        Me.lab6aTeam10 = New System.Windows.Forms.Label()
        Me.lab6aTeam9 = New System.Windows.Forms.Label()
        Me.lab6aTeam6 = New System.Windows.Forms.Label()
        Me.lab6aTeam7 = New System.Windows.Forms.Label()
        Me.lab6aTeam8 = New System.Windows.Forms.Label()
        Me.lab6aTeam1 = New System.Windows.Forms.Label()
        Me.lab6aTeam5 = New System.Windows.Forms.Label()
        Me.lab6aTeam2 = New System.Windows.Forms.Label()
        Me.lab6aTeam4 = New System.Windows.Forms.Label()
        Me.lab6aTeam3 = New System.Windows.Forms.Label()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.fra4aTeam = New System.Windows.Forms.Panel()
        Me.img4alogo = New System.Windows.Forms.PictureBox()
        Me.lab4aScore2 = New System.Windows.Forms.Label()
        Me.lab4aScore1 = New System.Windows.Forms.Label()
        Me.lab4aScore3 = New System.Windows.Forms.Label()
        Me.lab4aTeam6 = New System.Windows.Forms.Label()
        Me.lab4aTeam5 = New System.Windows.Forms.Label()
        Me.lab4aTeam3 = New System.Windows.Forms.Label()
        Me.lab4aTeam4 = New System.Windows.Forms.Label()
        Me.lab4aTeam2 = New System.Windows.Forms.Label()
        Me.lab4aTeam1 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.fra8bTeam = New System.Windows.Forms.Panel()
        Me.img8blogo = New System.Windows.Forms.PictureBox()
        Me.lab8bScore5 = New System.Windows.Forms.Label()
        Me.lab8bScore6 = New System.Windows.Forms.Label()
        Me.lab8bScore3 = New System.Windows.Forms.Label()
        Me.lab8bScore2 = New System.Windows.Forms.Label()
        Me.lab8bScore1 = New System.Windows.Forms.Label()
        Me.lab8bScore4 = New System.Windows.Forms.Label()
        Me.lab8bScore7 = New System.Windows.Forms.Label()
        Me.lab8bTeam14 = New System.Windows.Forms.Label()
        Me.lab8bTeam13 = New System.Windows.Forms.Label()
        Me.lab8bTeam10 = New System.Windows.Forms.Label()
        Me.lab8bTeam11 = New System.Windows.Forms.Label()
        Me.lab8bTeam12 = New System.Windows.Forms.Label()
        Me.lab8bTeam6 = New System.Windows.Forms.Label()
        Me.lab8bTeam9 = New System.Windows.Forms.Label()
        Me.lab8bTeam5 = New System.Windows.Forms.Label()
        Me.lab8bTeam4 = New System.Windows.Forms.Label()
        Me.lab8bTeam3 = New System.Windows.Forms.Label()
        Me.lab8bTeam2 = New System.Windows.Forms.Label()
        Me.lab8bTeam1 = New System.Windows.Forms.Label()
        Me.lab8bTeam8 = New System.Windows.Forms.Label()
        Me.lab8bTeam7 = New System.Windows.Forms.Label()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.fra16aTeam.SuspendLayout()
        Me.fraRegions.SuspendLayout()
        Me.fra13aTeam.SuspendLayout()
        Me.fra12aTeam.SuspendLayout()
        Me.fra11aTeam.SuspendLayout()
        Me.fra10bTeam.SuspendLayout()
        Me.fra10aTeam.SuspendLayout()
        Me.fra9bTeam.SuspendLayout()
        Me.fra9aTeam.SuspendLayout()
        Me.fra8aTeam.SuspendLayout()
        Me.fra6aTeam.SuspendLayout()
        Me.fra4aTeam.SuspendLayout()
        Me.fra8bTeam.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img16aLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img13aLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img12alogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img11alogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img10blogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img10alogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img9blogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img9alogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img8alogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img6alogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img4alogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.img8blogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fra16aTeam
        '
        Me.fra16aTeam.Controls.Add(Me.lab16aScore15)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam30)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam28)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam27)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam21)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam22)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam20)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam19)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam6)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam5)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam12)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam11)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam14)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam13)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam4)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam3)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam29)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam26)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam23)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam8)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam7)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam24)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam10)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam9)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam25)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam18)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam16)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam15)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam17)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam2)
        Me.fra16aTeam.Controls.Add(Me.lab16aTeam1)
        Me.fra16aTeam.Controls.Add(Me.PictureBox6)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore14)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore11)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore10)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore3)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore6)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore7)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore2)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore13)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore12)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore9)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore4)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore5)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore8)
        Me.fra16aTeam.Controls.Add(Me.lab16aScore1)
        Me.fra16aTeam.Controls.Add(Me.img16aLogo)
        Me.fra16aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra16aTeam.Visible = False
        Me.fra16aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra16aTeam.Name = "fra16aTeam"
        Me.fra16aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra16aTeam.TabIndex = 0
        '
        'fraRegions
        '
        Me.fraRegions.Controls.Add(Me.chkRegion5)
        Me.fraRegions.Controls.Add(Me.chkRegion4)
        Me.fraRegions.Controls.Add(Me.chkRegion3)
        Me.fraRegions.Controls.Add(Me.chkRegion2)
        Me.fraRegions.Controls.Add(Me.chkRegion1)
        Me.fraRegions.Controls.Add(Me.labRegion5)
        Me.fraRegions.Controls.Add(Me.labRegion4)
        Me.fraRegions.Controls.Add(Me.labRegion3)
        Me.fraRegions.Controls.Add(Me.labRegion2)
        Me.fraRegions.Controls.Add(Me.labRegion1)
        Me.fraRegions.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraRegions.Location = New System.Drawing.Point(330, 4)
        Me.fraRegions.Name = "fraRegions"
        Me.fraRegions.Size = New System.Drawing.Size(560, 34)
        Me.fraRegions.TabIndex = 1
        '
        'chkRegion5
        '
        Me.chkRegion5.ForeColor = System.Drawing.Color.White
        Me.chkRegion5.BackColor = System.Drawing.Color.Transparent
        Me.chkRegion5.Location = New System.Drawing.Point(448, 8)
        Me.chkRegion5.Name = "chkRegion5"
        Me.chkRegion5.Size = New System.Drawing.Size(18, 18)
        Me.chkRegion5.TabIndex = 2
        '
        'chkRegion4
        '
        Me.chkRegion4.ForeColor = System.Drawing.Color.White
        Me.chkRegion4.BackColor = System.Drawing.Color.Transparent
        Me.chkRegion4.Location = New System.Drawing.Point(338, 8)
        Me.chkRegion4.Name = "chkRegion4"
        Me.chkRegion4.Size = New System.Drawing.Size(18, 18)
        Me.chkRegion4.TabIndex = 3
        '
        'chkRegion3
        '
        Me.chkRegion3.ForeColor = System.Drawing.Color.White
        Me.chkRegion3.BackColor = System.Drawing.Color.Transparent
        Me.chkRegion3.Location = New System.Drawing.Point(228, 8)
        Me.chkRegion3.Name = "chkRegion3"
        Me.chkRegion3.Size = New System.Drawing.Size(18, 18)
        Me.chkRegion3.TabIndex = 4
        '
        'chkRegion2
        '
        Me.chkRegion2.ForeColor = System.Drawing.Color.White
        Me.chkRegion2.BackColor = System.Drawing.Color.Transparent
        Me.chkRegion2.Location = New System.Drawing.Point(118, 8)
        Me.chkRegion2.Name = "chkRegion2"
        Me.chkRegion2.Size = New System.Drawing.Size(18, 18)
        Me.chkRegion2.TabIndex = 5
        '
        'chkRegion1
        '
        Me.chkRegion1.ForeColor = System.Drawing.Color.White
        Me.chkRegion1.BackColor = System.Drawing.Color.Transparent
        Me.chkRegion1.Location = New System.Drawing.Point(8, 8)
        Me.chkRegion1.Name = "chkRegion1"
        Me.chkRegion1.Size = New System.Drawing.Size(18, 18)
        Me.chkRegion1.TabIndex = 6
        '
        'labRegion5
        '
        Me.labRegion5.BackColor = System.Drawing.Color.Transparent
        Me.labRegion5.ForeColor = System.Drawing.Color.White
        Me.labRegion5.Location = New System.Drawing.Point(468, 10)
        Me.labRegion5.Name = "labRegion5"
        Me.labRegion5.Size = New System.Drawing.Size(85, 16)
        Me.labRegion5.TabIndex = 7
        '
        'labRegion4
        '
        Me.labRegion4.BackColor = System.Drawing.Color.Transparent
        Me.labRegion4.ForeColor = System.Drawing.Color.White
        Me.labRegion4.Location = New System.Drawing.Point(358, 10)
        Me.labRegion4.Name = "labRegion4"
        Me.labRegion4.Size = New System.Drawing.Size(85, 16)
        Me.labRegion4.TabIndex = 8
        '
        'labRegion3
        '
        Me.labRegion3.BackColor = System.Drawing.Color.Transparent
        Me.labRegion3.ForeColor = System.Drawing.Color.White
        Me.labRegion3.Location = New System.Drawing.Point(248, 10)
        Me.labRegion3.Name = "labRegion3"
        Me.labRegion3.Size = New System.Drawing.Size(85, 16)
        Me.labRegion3.TabIndex = 9
        '
        'labRegion2
        '
        Me.labRegion2.BackColor = System.Drawing.Color.Transparent
        Me.labRegion2.ForeColor = System.Drawing.Color.White
        Me.labRegion2.Location = New System.Drawing.Point(138, 10)
        Me.labRegion2.Name = "labRegion2"
        Me.labRegion2.Size = New System.Drawing.Size(85, 16)
        Me.labRegion2.TabIndex = 10
        '
        'labRegion1
        '
        Me.labRegion1.BackColor = System.Drawing.Color.Transparent
        Me.labRegion1.ForeColor = System.Drawing.Color.White
        Me.labRegion1.Location = New System.Drawing.Point(28, 10)
        Me.labRegion1.Name = "labRegion1"
        Me.labRegion1.Size = New System.Drawing.Size(85, 16)
        Me.labRegion1.TabIndex = 11
        '
        'cmbTournaments
        '
        Me.cmbTournaments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTournaments.FormattingEnabled = True
        Me.cmbTournaments.Location = New System.Drawing.Point(10, 10)
        Me.cmbTournaments.Name = "cmbTournaments"
        Me.cmbTournaments.Size = New System.Drawing.Size(300, 21)
        Me.cmbTournaments.TabIndex = 12
        '
        'lab16aScore15
        '
        Me.lab16aScore15.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore15.ForeColor = System.Drawing.Color.White
        Me.lab16aScore15.Location = New System.Drawing.Point(762, 271)
        Me.lab16aScore15.Name = "lab16aScore15"
        Me.lab16aScore15.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore15.TabIndex = 13
        '
        'lab16aTeam30
        '
        Me.lab16aTeam30.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam30.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam30.Location = New System.Drawing.Point(610, 280)
        Me.lab16aTeam30.Name = "lab16aTeam30"
        Me.lab16aTeam30.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam30.TabIndex = 14
        '
        'lab16aTeam28
        '
        Me.lab16aTeam28.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam28.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam28.Location = New System.Drawing.Point(410, 420)
        Me.lab16aTeam28.Name = "lab16aTeam28"
        Me.lab16aTeam28.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam28.TabIndex = 15
        '
        'lab16aTeam27
        '
        Me.lab16aTeam27.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam27.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam27.Location = New System.Drawing.Point(410, 402)
        Me.lab16aTeam27.Name = "lab16aTeam27"
        Me.lab16aTeam27.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam27.TabIndex = 16
        '
        'lab16aTeam21
        '
        Me.lab16aTeam21.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam21.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam21.Location = New System.Drawing.Point(210, 332)
        Me.lab16aTeam21.Name = "lab16aTeam21"
        Me.lab16aTeam21.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam21.TabIndex = 17
        '
        'lab16aTeam22
        '
        Me.lab16aTeam22.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam22.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam22.Location = New System.Drawing.Point(210, 350)
        Me.lab16aTeam22.Name = "lab16aTeam22"
        Me.lab16aTeam22.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam22.TabIndex = 18
        '
        'lab16aTeam20
        '
        Me.lab16aTeam20.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam20.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam20.Location = New System.Drawing.Point(210, 210)
        Me.lab16aTeam20.Name = "lab16aTeam20"
        Me.lab16aTeam20.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam20.TabIndex = 19
        '
        'lab16aTeam19
        '
        Me.lab16aTeam19.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam19.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam19.Location = New System.Drawing.Point(210, 192)
        Me.lab16aTeam19.Name = "lab16aTeam19"
        Me.lab16aTeam19.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam19.TabIndex = 20
        '
        'lab16aTeam6
        '
        Me.lab16aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam6.Location = New System.Drawing.Point(10, 175)
        Me.lab16aTeam6.Name = "lab16aTeam6"
        Me.lab16aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam6.TabIndex = 21
        '
        'lab16aTeam5
        '
        Me.lab16aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam5.Location = New System.Drawing.Point(10, 157)
        Me.lab16aTeam5.Name = "lab16aTeam5"
        Me.lab16aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam5.TabIndex = 22
        '
        'lab16aTeam12
        '
        Me.lab16aTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam12.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam12.Location = New System.Drawing.Point(10, 385)
        Me.lab16aTeam12.Name = "lab16aTeam12"
        Me.lab16aTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam12.TabIndex = 23
        '
        'lab16aTeam11
        '
        Me.lab16aTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam11.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam11.Location = New System.Drawing.Point(10, 367)
        Me.lab16aTeam11.Name = "lab16aTeam11"
        Me.lab16aTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam11.TabIndex = 24
        '
        'lab16aTeam14
        '
        Me.lab16aTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam14.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam14.Location = New System.Drawing.Point(10, 455)
        Me.lab16aTeam14.Name = "lab16aTeam14"
        Me.lab16aTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam14.TabIndex = 25
        '
        'lab16aTeam13
        '
        Me.lab16aTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam13.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam13.Location = New System.Drawing.Point(10, 437)
        Me.lab16aTeam13.Name = "lab16aTeam13"
        Me.lab16aTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam13.TabIndex = 26
        '
        'lab16aTeam4
        '
        Me.lab16aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam4.Location = New System.Drawing.Point(10, 105)
        Me.lab16aTeam4.Name = "lab16aTeam4"
        Me.lab16aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam4.TabIndex = 27
        '
        'lab16aTeam3
        '
        Me.lab16aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam3.Location = New System.Drawing.Point(10, 87)
        Me.lab16aTeam3.Name = "lab16aTeam3"
        Me.lab16aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam3.TabIndex = 28
        '
        'lab16aTeam29
        '
        Me.lab16aTeam29.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam29.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam29.Location = New System.Drawing.Point(610, 262)
        Me.lab16aTeam29.Name = "lab16aTeam29"
        Me.lab16aTeam29.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam29.TabIndex = 29
        '
        'lab16aTeam26
        '
        Me.lab16aTeam26.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam26.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam26.Location = New System.Drawing.Point(410, 140)
        Me.lab16aTeam26.Name = "lab16aTeam26"
        Me.lab16aTeam26.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam26.TabIndex = 30
        '
        'lab16aTeam23
        '
        Me.lab16aTeam23.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam23.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam23.Location = New System.Drawing.Point(210, 472)
        Me.lab16aTeam23.Name = "lab16aTeam23"
        Me.lab16aTeam23.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam23.TabIndex = 31
        '
        'lab16aTeam8
        '
        Me.lab16aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam8.Location = New System.Drawing.Point(10, 245)
        Me.lab16aTeam8.Name = "lab16aTeam8"
        Me.lab16aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam8.TabIndex = 32
        '
        'lab16aTeam7
        '
        Me.lab16aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam7.Location = New System.Drawing.Point(10, 227)
        Me.lab16aTeam7.Name = "lab16aTeam7"
        Me.lab16aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam7.TabIndex = 33
        '
        'lab16aTeam24
        '
        Me.lab16aTeam24.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam24.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam24.Location = New System.Drawing.Point(210, 490)
        Me.lab16aTeam24.Name = "lab16aTeam24"
        Me.lab16aTeam24.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam24.TabIndex = 34
        '
        'lab16aTeam10
        '
        Me.lab16aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam10.Location = New System.Drawing.Point(10, 315)
        Me.lab16aTeam10.Name = "lab16aTeam10"
        Me.lab16aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam10.TabIndex = 35
        '
        'lab16aTeam9
        '
        Me.lab16aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam9.Location = New System.Drawing.Point(10, 297)
        Me.lab16aTeam9.Name = "lab16aTeam9"
        Me.lab16aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam9.TabIndex = 36
        '
        'lab16aTeam25
        '
        Me.lab16aTeam25.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam25.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam25.Location = New System.Drawing.Point(410, 122)
        Me.lab16aTeam25.Name = "lab16aTeam25"
        Me.lab16aTeam25.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam25.TabIndex = 37
        '
        'lab16aTeam18
        '
        Me.lab16aTeam18.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam18.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam18.Location = New System.Drawing.Point(210, 70)
        Me.lab16aTeam18.Name = "lab16aTeam18"
        Me.lab16aTeam18.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam18.TabIndex = 38
        '
        'lab16aTeam16
        '
        Me.lab16aTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam16.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam16.Location = New System.Drawing.Point(10, 525)
        Me.lab16aTeam16.Name = "lab16aTeam16"
        Me.lab16aTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam16.TabIndex = 39
        '
        'lab16aTeam15
        '
        Me.lab16aTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam15.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam15.Location = New System.Drawing.Point(10, 507)
        Me.lab16aTeam15.Name = "lab16aTeam15"
        Me.lab16aTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam15.TabIndex = 40
        '
        'lab16aTeam17
        '
        Me.lab16aTeam17.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam17.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam17.Location = New System.Drawing.Point(210, 52)
        Me.lab16aTeam17.Name = "lab16aTeam17"
        Me.lab16aTeam17.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam17.TabIndex = 41
        '
        'lab16aTeam2
        '
        Me.lab16aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam2.Location = New System.Drawing.Point(10, 35)
        Me.lab16aTeam2.Name = "lab16aTeam2"
        Me.lab16aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam2.TabIndex = 42
        '
        'lab16aTeam1
        '
        Me.lab16aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab16aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab16aTeam1.Location = New System.Drawing.Point(10, 17)
        Me.lab16aTeam1.Name = "lab16aTeam1"
        Me.lab16aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab16aTeam1.TabIndex = 43
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox6.TabIndex = 44
        '
        'lab16aScore14
        '
        Me.lab16aScore14.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore14.ForeColor = System.Drawing.Color.White
        Me.lab16aScore14.Location = New System.Drawing.Point(562, 411)
        Me.lab16aScore14.Name = "lab16aScore14"
        Me.lab16aScore14.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore14.TabIndex = 45
        '
        'lab16aScore11
        '
        Me.lab16aScore11.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore11.ForeColor = System.Drawing.Color.White
        Me.lab16aScore11.Location = New System.Drawing.Point(362, 341)
        Me.lab16aScore11.Name = "lab16aScore11"
        Me.lab16aScore11.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore11.TabIndex = 46
        '
        'lab16aScore10
        '
        Me.lab16aScore10.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore10.ForeColor = System.Drawing.Color.White
        Me.lab16aScore10.Location = New System.Drawing.Point(362, 201)
        Me.lab16aScore10.Name = "lab16aScore10"
        Me.lab16aScore10.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore10.TabIndex = 47
        '
        'lab16aScore3
        '
        Me.lab16aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore3.ForeColor = System.Drawing.Color.White
        Me.lab16aScore3.Location = New System.Drawing.Point(162, 166)
        Me.lab16aScore3.Name = "lab16aScore3"
        Me.lab16aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore3.TabIndex = 48
        '
        'lab16aScore6
        '
        Me.lab16aScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore6.ForeColor = System.Drawing.Color.White
        Me.lab16aScore6.Location = New System.Drawing.Point(162, 376)
        Me.lab16aScore6.Name = "lab16aScore6"
        Me.lab16aScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore6.TabIndex = 49
        '
        'lab16aScore7
        '
        Me.lab16aScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore7.ForeColor = System.Drawing.Color.White
        Me.lab16aScore7.Location = New System.Drawing.Point(162, 446)
        Me.lab16aScore7.Name = "lab16aScore7"
        Me.lab16aScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore7.TabIndex = 50
        '
        'lab16aScore2
        '
        Me.lab16aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore2.ForeColor = System.Drawing.Color.White
        Me.lab16aScore2.Location = New System.Drawing.Point(162, 96)
        Me.lab16aScore2.Name = "lab16aScore2"
        Me.lab16aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore2.TabIndex = 51
        '
        'lab16aScore13
        '
        Me.lab16aScore13.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore13.ForeColor = System.Drawing.Color.White
        Me.lab16aScore13.Location = New System.Drawing.Point(562, 131)
        Me.lab16aScore13.Name = "lab16aScore13"
        Me.lab16aScore13.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore13.TabIndex = 52
        '
        'lab16aScore12
        '
        Me.lab16aScore12.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore12.ForeColor = System.Drawing.Color.White
        Me.lab16aScore12.Location = New System.Drawing.Point(362, 481)
        Me.lab16aScore12.Name = "lab16aScore12"
        Me.lab16aScore12.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore12.TabIndex = 53
        '
        'lab16aScore9
        '
        Me.lab16aScore9.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore9.ForeColor = System.Drawing.Color.White
        Me.lab16aScore9.Location = New System.Drawing.Point(362, 61)
        Me.lab16aScore9.Name = "lab16aScore9"
        Me.lab16aScore9.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore9.TabIndex = 54
        '
        'lab16aScore4
        '
        Me.lab16aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore4.ForeColor = System.Drawing.Color.White
        Me.lab16aScore4.Location = New System.Drawing.Point(162, 236)
        Me.lab16aScore4.Name = "lab16aScore4"
        Me.lab16aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore4.TabIndex = 55
        '
        'lab16aScore5
        '
        Me.lab16aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore5.ForeColor = System.Drawing.Color.White
        Me.lab16aScore5.Location = New System.Drawing.Point(162, 306)
        Me.lab16aScore5.Name = "lab16aScore5"
        Me.lab16aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore5.TabIndex = 56
        '
        'lab16aScore8
        '
        Me.lab16aScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore8.ForeColor = System.Drawing.Color.White
        Me.lab16aScore8.Location = New System.Drawing.Point(162, 516)
        Me.lab16aScore8.Name = "lab16aScore8"
        Me.lab16aScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore8.TabIndex = 57
        '
        'lab16aScore1
        '
        Me.lab16aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab16aScore1.ForeColor = System.Drawing.Color.White
        Me.lab16aScore1.Location = New System.Drawing.Point(162, 26)
        Me.lab16aScore1.Name = "lab16aScore1"
        Me.lab16aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab16aScore1.TabIndex = 58
        '
        'img16aLogo
        '
        Me.img16aLogo.BackColor = System.Drawing.Color.Transparent
        Me.img16aLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img16aLogo.TabStop = False
        Me.img16aLogo.Location = New System.Drawing.Point(830, 390)
        Me.img16aLogo.Name = "img16aLogo"
        Me.img16aLogo.Size = New System.Drawing.Size(160, 160)
        Me.img16aLogo.TabIndex = 59
        '
        'fra13aTeam
        '
        Me.fra13aTeam.Controls.Add(Me.img13aLogo)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore10)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore9)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore6)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore2)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore1)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore5)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore11)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore8)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore7)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore3)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore4)
        Me.fra13aTeam.Controls.Add(Me.lab13aScore12)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam24)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam20)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam19)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam18)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam17)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam12)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam11)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam4)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam3)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam2)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam1)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam10)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam9)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam23)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam22)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam16)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam6)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam5)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam15)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam21)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam14)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam8)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam7)
        Me.fra13aTeam.Controls.Add(Me.lab13aTeam13)
        Me.fra13aTeam.Controls.Add(Me.PictureBox2)
        Me.fra13aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra13aTeam.Visible = False
        Me.fra13aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra13aTeam.Name = "fra13aTeam"
        Me.fra13aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra13aTeam.TabIndex = 60
        '
        'img13aLogo
        '
        Me.img13aLogo.BackColor = System.Drawing.Color.Transparent
        Me.img13aLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img13aLogo.TabStop = False
        Me.img13aLogo.Location = New System.Drawing.Point(830, 390)
        Me.img13aLogo.Name = "img13aLogo"
        Me.img13aLogo.Size = New System.Drawing.Size(160, 160)
        Me.img13aLogo.TabIndex = 61
        '
        'lab13aScore10
        '
        Me.lab13aScore10.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore10.ForeColor = System.Drawing.Color.White
        Me.lab13aScore10.Location = New System.Drawing.Point(562, 131)
        Me.lab13aScore10.Name = "lab13aScore10"
        Me.lab13aScore10.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore10.TabIndex = 62
        '
        'lab13aScore9
        '
        Me.lab13aScore9.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore9.ForeColor = System.Drawing.Color.White
        Me.lab13aScore9.Location = New System.Drawing.Point(362, 457)
        Me.lab13aScore9.Name = "lab13aScore9"
        Me.lab13aScore9.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore9.TabIndex = 63
        '
        'lab13aScore6
        '
        Me.lab13aScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore6.ForeColor = System.Drawing.Color.White
        Me.lab13aScore6.Location = New System.Drawing.Point(162, 504)
        Me.lab13aScore6.Name = "lab13aScore6"
        Me.lab13aScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore6.TabIndex = 64
        '
        'lab13aScore2
        '
        Me.lab13aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore2.ForeColor = System.Drawing.Color.White
        Me.lab13aScore2.Location = New System.Drawing.Point(162, 131)
        Me.lab13aScore2.Name = "lab13aScore2"
        Me.lab13aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore2.TabIndex = 65
        '
        'lab13aScore1
        '
        Me.lab13aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore1.ForeColor = System.Drawing.Color.White
        Me.lab13aScore1.Location = New System.Drawing.Point(162, 37)
        Me.lab13aScore1.Name = "lab13aScore1"
        Me.lab13aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore1.TabIndex = 66
        '
        'lab13aScore5
        '
        Me.lab13aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore5.ForeColor = System.Drawing.Color.White
        Me.lab13aScore5.Location = New System.Drawing.Point(162, 411)
        Me.lab13aScore5.Name = "lab13aScore5"
        Me.lab13aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore5.TabIndex = 67
        '
        'lab13aScore11
        '
        Me.lab13aScore11.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore11.ForeColor = System.Drawing.Color.White
        Me.lab13aScore11.Location = New System.Drawing.Point(562, 411)
        Me.lab13aScore11.Name = "lab13aScore11"
        Me.lab13aScore11.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore11.TabIndex = 68
        '
        'lab13aScore8
        '
        Me.lab13aScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore8.ForeColor = System.Drawing.Color.White
        Me.lab13aScore8.Location = New System.Drawing.Point(362, 271)
        Me.lab13aScore8.Name = "lab13aScore8"
        Me.lab13aScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore8.TabIndex = 69
        '
        'lab13aScore7
        '
        Me.lab13aScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore7.ForeColor = System.Drawing.Color.White
        Me.lab13aScore7.Location = New System.Drawing.Point(362, 84)
        Me.lab13aScore7.Name = "lab13aScore7"
        Me.lab13aScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore7.TabIndex = 70
        '
        'lab13aScore3
        '
        Me.lab13aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore3.ForeColor = System.Drawing.Color.White
        Me.lab13aScore3.Location = New System.Drawing.Point(162, 224)
        Me.lab13aScore3.Name = "lab13aScore3"
        Me.lab13aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore3.TabIndex = 71
        '
        'lab13aScore4
        '
        Me.lab13aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore4.ForeColor = System.Drawing.Color.White
        Me.lab13aScore4.Location = New System.Drawing.Point(162, 317)
        Me.lab13aScore4.Name = "lab13aScore4"
        Me.lab13aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore4.TabIndex = 72
        '
        'lab13aScore12
        '
        Me.lab13aScore12.BackColor = System.Drawing.Color.Transparent
        Me.lab13aScore12.ForeColor = System.Drawing.Color.White
        Me.lab13aScore12.Location = New System.Drawing.Point(762, 271)
        Me.lab13aScore12.Name = "lab13aScore12"
        Me.lab13aScore12.Size = New System.Drawing.Size(36, 16)
        Me.lab13aScore12.TabIndex = 73
        '
        'lab13aTeam24
        '
        Me.lab13aTeam24.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam24.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam24.Location = New System.Drawing.Point(610, 280)
        Me.lab13aTeam24.Name = "lab13aTeam24"
        Me.lab13aTeam24.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam24.TabIndex = 74
        '
        'lab13aTeam20
        '
        Me.lab13aTeam20.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam20.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam20.Location = New System.Drawing.Point(410, 140)
        Me.lab13aTeam20.Name = "lab13aTeam20"
        Me.lab13aTeam20.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam20.TabIndex = 75
        '
        'lab13aTeam19
        '
        Me.lab13aTeam19.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam19.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam19.Location = New System.Drawing.Point(410, 122)
        Me.lab13aTeam19.Name = "lab13aTeam19"
        Me.lab13aTeam19.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam19.TabIndex = 76
        '
        'lab13aTeam18
        '
        Me.lab13aTeam18.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam18.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam18.Location = New System.Drawing.Point(210, 466)
        Me.lab13aTeam18.Name = "lab13aTeam18"
        Me.lab13aTeam18.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam18.TabIndex = 77
        '
        'lab13aTeam17
        '
        Me.lab13aTeam17.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam17.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam17.Location = New System.Drawing.Point(210, 448)
        Me.lab13aTeam17.Name = "lab13aTeam17"
        Me.lab13aTeam17.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam17.TabIndex = 78
        '
        'lab13aTeam12
        '
        Me.lab13aTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam12.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam12.Location = New System.Drawing.Point(10, 513)
        Me.lab13aTeam12.Name = "lab13aTeam12"
        Me.lab13aTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam12.TabIndex = 79
        '
        'lab13aTeam11
        '
        Me.lab13aTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam11.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam11.Location = New System.Drawing.Point(10, 495)
        Me.lab13aTeam11.Name = "lab13aTeam11"
        Me.lab13aTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam11.TabIndex = 80
        '
        'lab13aTeam4
        '
        Me.lab13aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam4.Location = New System.Drawing.Point(10, 140)
        Me.lab13aTeam4.Name = "lab13aTeam4"
        Me.lab13aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam4.TabIndex = 81
        '
        'lab13aTeam3
        '
        Me.lab13aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam3.Location = New System.Drawing.Point(10, 122)
        Me.lab13aTeam3.Name = "lab13aTeam3"
        Me.lab13aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam3.TabIndex = 82
        '
        'lab13aTeam2
        '
        Me.lab13aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam2.Location = New System.Drawing.Point(10, 46)
        Me.lab13aTeam2.Name = "lab13aTeam2"
        Me.lab13aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam2.TabIndex = 83
        '
        'lab13aTeam1
        '
        Me.lab13aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam1.Location = New System.Drawing.Point(10, 28)
        Me.lab13aTeam1.Name = "lab13aTeam1"
        Me.lab13aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam1.TabIndex = 84
        '
        'lab13aTeam10
        '
        Me.lab13aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam10.Location = New System.Drawing.Point(10, 420)
        Me.lab13aTeam10.Name = "lab13aTeam10"
        Me.lab13aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam10.TabIndex = 85
        '
        'lab13aTeam9
        '
        Me.lab13aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam9.Location = New System.Drawing.Point(10, 402)
        Me.lab13aTeam9.Name = "lab13aTeam9"
        Me.lab13aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam9.TabIndex = 86
        '
        'lab13aTeam23
        '
        Me.lab13aTeam23.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam23.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam23.Location = New System.Drawing.Point(610, 262)
        Me.lab13aTeam23.Name = "lab13aTeam23"
        Me.lab13aTeam23.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam23.TabIndex = 87
        '
        'lab13aTeam22
        '
        Me.lab13aTeam22.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam22.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam22.Location = New System.Drawing.Point(410, 420)
        Me.lab13aTeam22.Name = "lab13aTeam22"
        Me.lab13aTeam22.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam22.TabIndex = 88
        '
        'lab13aTeam16
        '
        Me.lab13aTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam16.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam16.Location = New System.Drawing.Point(210, 280)
        Me.lab13aTeam16.Name = "lab13aTeam16"
        Me.lab13aTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam16.TabIndex = 89
        '
        'lab13aTeam6
        '
        Me.lab13aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam6.Location = New System.Drawing.Point(10, 233)
        Me.lab13aTeam6.Name = "lab13aTeam6"
        Me.lab13aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam6.TabIndex = 90
        '
        'lab13aTeam5
        '
        Me.lab13aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam5.Location = New System.Drawing.Point(10, 215)
        Me.lab13aTeam5.Name = "lab13aTeam5"
        Me.lab13aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam5.TabIndex = 91
        '
        'lab13aTeam15
        '
        Me.lab13aTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam15.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam15.Location = New System.Drawing.Point(210, 262)
        Me.lab13aTeam15.Name = "lab13aTeam15"
        Me.lab13aTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam15.TabIndex = 92
        '
        'lab13aTeam21
        '
        Me.lab13aTeam21.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam21.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam21.Location = New System.Drawing.Point(410, 402)
        Me.lab13aTeam21.Name = "lab13aTeam21"
        Me.lab13aTeam21.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam21.TabIndex = 93
        '
        'lab13aTeam14
        '
        Me.lab13aTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam14.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam14.Location = New System.Drawing.Point(210, 93)
        Me.lab13aTeam14.Name = "lab13aTeam14"
        Me.lab13aTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam14.TabIndex = 94
        '
        'lab13aTeam8
        '
        Me.lab13aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam8.Location = New System.Drawing.Point(10, 326)
        Me.lab13aTeam8.Name = "lab13aTeam8"
        Me.lab13aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam8.TabIndex = 95
        '
        'lab13aTeam7
        '
        Me.lab13aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam7.Location = New System.Drawing.Point(10, 308)
        Me.lab13aTeam7.Name = "lab13aTeam7"
        Me.lab13aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam7.TabIndex = 96
        '
        'lab13aTeam13
        '
        Me.lab13aTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab13aTeam13.ForeColor = System.Drawing.Color.White
        Me.lab13aTeam13.Location = New System.Drawing.Point(210, 75)
        Me.lab13aTeam13.Name = "lab13aTeam13"
        Me.lab13aTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab13aTeam13.TabIndex = 97
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox2.TabIndex = 98
        '
        'fra12aTeam
        '
        Me.fra12aTeam.Controls.Add(Me.img12alogo)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore9)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore10)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore6)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore8)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore7)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore5)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore3)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore2)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore1)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore4)
        Me.fra12aTeam.Controls.Add(Me.lab12aScore11)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam22)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam21)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam18)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam19)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam20)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam12)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam17)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam11)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam16)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam13)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam6)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam5)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam14)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam4)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam3)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam15)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam10)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam2)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam1)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam9)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam8)
        Me.fra12aTeam.Controls.Add(Me.lab12aTeam7)
        Me.fra12aTeam.Controls.Add(Me.PictureBox3)
        Me.fra12aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra12aTeam.Visible = False
        Me.fra12aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra12aTeam.Name = "fra12aTeam"
        Me.fra12aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra12aTeam.TabIndex = 99
        '
        'img12alogo
        '
        Me.img12alogo.BackColor = System.Drawing.Color.Transparent
        Me.img12alogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img12alogo.TabStop = False
        Me.img12alogo.Location = New System.Drawing.Point(830, 390)
        Me.img12alogo.Name = "img12alogo"
        Me.img12alogo.Size = New System.Drawing.Size(160, 160)
        Me.img12alogo.TabIndex = 100
        '
        'lab12aScore9
        '
        Me.lab12aScore9.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore9.ForeColor = System.Drawing.Color.White
        Me.lab12aScore9.Location = New System.Drawing.Point(362, 457)
        Me.lab12aScore9.Name = "lab12aScore9"
        Me.lab12aScore9.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore9.TabIndex = 101
        '
        'lab12aScore10
        '
        Me.lab12aScore10.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore10.ForeColor = System.Drawing.Color.White
        Me.lab12aScore10.Location = New System.Drawing.Point(562, 271)
        Me.lab12aScore10.Name = "lab12aScore10"
        Me.lab12aScore10.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore10.TabIndex = 102
        '
        'lab12aScore6
        '
        Me.lab12aScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore6.ForeColor = System.Drawing.Color.White
        Me.lab12aScore6.Location = New System.Drawing.Point(162, 504)
        Me.lab12aScore6.Name = "lab12aScore6"
        Me.lab12aScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore6.TabIndex = 103
        '
        'lab12aScore8
        '
        Me.lab12aScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore8.ForeColor = System.Drawing.Color.White
        Me.lab12aScore8.Location = New System.Drawing.Point(362, 271)
        Me.lab12aScore8.Name = "lab12aScore8"
        Me.lab12aScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore8.TabIndex = 104
        '
        'lab12aScore7
        '
        Me.lab12aScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore7.ForeColor = System.Drawing.Color.White
        Me.lab12aScore7.Location = New System.Drawing.Point(362, 84)
        Me.lab12aScore7.Name = "lab12aScore7"
        Me.lab12aScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore7.TabIndex = 105
        '
        'lab12aScore5
        '
        Me.lab12aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore5.ForeColor = System.Drawing.Color.White
        Me.lab12aScore5.Location = New System.Drawing.Point(162, 411)
        Me.lab12aScore5.Name = "lab12aScore5"
        Me.lab12aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore5.TabIndex = 106
        '
        'lab12aScore3
        '
        Me.lab12aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore3.ForeColor = System.Drawing.Color.White
        Me.lab12aScore3.Location = New System.Drawing.Point(162, 224)
        Me.lab12aScore3.Name = "lab12aScore3"
        Me.lab12aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore3.TabIndex = 107
        '
        'lab12aScore2
        '
        Me.lab12aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore2.ForeColor = System.Drawing.Color.White
        Me.lab12aScore2.Location = New System.Drawing.Point(162, 131)
        Me.lab12aScore2.Name = "lab12aScore2"
        Me.lab12aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore2.TabIndex = 108
        '
        'lab12aScore1
        '
        Me.lab12aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore1.ForeColor = System.Drawing.Color.White
        Me.lab12aScore1.Location = New System.Drawing.Point(162, 37)
        Me.lab12aScore1.Name = "lab12aScore1"
        Me.lab12aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore1.TabIndex = 109
        '
        'lab12aScore4
        '
        Me.lab12aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore4.ForeColor = System.Drawing.Color.White
        Me.lab12aScore4.Location = New System.Drawing.Point(162, 317)
        Me.lab12aScore4.Name = "lab12aScore4"
        Me.lab12aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore4.TabIndex = 110
        '
        'lab12aScore11
        '
        Me.lab12aScore11.BackColor = System.Drawing.Color.Transparent
        Me.lab12aScore11.ForeColor = System.Drawing.Color.White
        Me.lab12aScore11.Location = New System.Drawing.Point(762, 271)
        Me.lab12aScore11.Name = "lab12aScore11"
        Me.lab12aScore11.Size = New System.Drawing.Size(36, 16)
        Me.lab12aScore11.TabIndex = 111
        '
        'lab12aTeam22
        '
        Me.lab12aTeam22.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam22.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam22.Location = New System.Drawing.Point(610, 280)
        Me.lab12aTeam22.Name = "lab12aTeam22"
        Me.lab12aTeam22.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam22.TabIndex = 112
        '
        'lab12aTeam21
        '
        Me.lab12aTeam21.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam21.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam21.Location = New System.Drawing.Point(610, 262)
        Me.lab12aTeam21.Name = "lab12aTeam21"
        Me.lab12aTeam21.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam21.TabIndex = 113
        '
        'lab12aTeam18
        '
        Me.lab12aTeam18.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam18.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam18.Location = New System.Drawing.Point(210, 466)
        Me.lab12aTeam18.Name = "lab12aTeam18"
        Me.lab12aTeam18.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam18.TabIndex = 114
        '
        'lab12aTeam19
        '
        Me.lab12aTeam19.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam19.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam19.Location = New System.Drawing.Point(410, 262)
        Me.lab12aTeam19.Name = "lab12aTeam19"
        Me.lab12aTeam19.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam19.TabIndex = 115
        '
        'lab12aTeam20
        '
        Me.lab12aTeam20.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam20.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam20.Location = New System.Drawing.Point(410, 280)
        Me.lab12aTeam20.Name = "lab12aTeam20"
        Me.lab12aTeam20.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam20.TabIndex = 116
        '
        'lab12aTeam12
        '
        Me.lab12aTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam12.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam12.Location = New System.Drawing.Point(10, 513)
        Me.lab12aTeam12.Name = "lab12aTeam12"
        Me.lab12aTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam12.TabIndex = 117
        '
        'lab12aTeam17
        '
        Me.lab12aTeam17.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam17.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam17.Location = New System.Drawing.Point(210, 448)
        Me.lab12aTeam17.Name = "lab12aTeam17"
        Me.lab12aTeam17.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam17.TabIndex = 118
        '
        'lab12aTeam11
        '
        Me.lab12aTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam11.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam11.Location = New System.Drawing.Point(10, 495)
        Me.lab12aTeam11.Name = "lab12aTeam11"
        Me.lab12aTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam11.TabIndex = 119
        '
        'lab12aTeam16
        '
        Me.lab12aTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam16.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam16.Location = New System.Drawing.Point(210, 280)
        Me.lab12aTeam16.Name = "lab12aTeam16"
        Me.lab12aTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam16.TabIndex = 120
        '
        'lab12aTeam13
        '
        Me.lab12aTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam13.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam13.Location = New System.Drawing.Point(210, 75)
        Me.lab12aTeam13.Name = "lab12aTeam13"
        Me.lab12aTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam13.TabIndex = 121
        '
        'lab12aTeam6
        '
        Me.lab12aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam6.Location = New System.Drawing.Point(10, 233)
        Me.lab12aTeam6.Name = "lab12aTeam6"
        Me.lab12aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam6.TabIndex = 122
        '
        'lab12aTeam5
        '
        Me.lab12aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam5.Location = New System.Drawing.Point(10, 215)
        Me.lab12aTeam5.Name = "lab12aTeam5"
        Me.lab12aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam5.TabIndex = 123
        '
        'lab12aTeam14
        '
        Me.lab12aTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam14.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam14.Location = New System.Drawing.Point(210, 93)
        Me.lab12aTeam14.Name = "lab12aTeam14"
        Me.lab12aTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam14.TabIndex = 124
        '
        'lab12aTeam4
        '
        Me.lab12aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam4.Location = New System.Drawing.Point(10, 140)
        Me.lab12aTeam4.Name = "lab12aTeam4"
        Me.lab12aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam4.TabIndex = 125
        '
        'lab12aTeam3
        '
        Me.lab12aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam3.Location = New System.Drawing.Point(10, 122)
        Me.lab12aTeam3.Name = "lab12aTeam3"
        Me.lab12aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam3.TabIndex = 126
        '
        'lab12aTeam15
        '
        Me.lab12aTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam15.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam15.Location = New System.Drawing.Point(210, 262)
        Me.lab12aTeam15.Name = "lab12aTeam15"
        Me.lab12aTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam15.TabIndex = 127
        '
        'lab12aTeam10
        '
        Me.lab12aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam10.Location = New System.Drawing.Point(10, 420)
        Me.lab12aTeam10.Name = "lab12aTeam10"
        Me.lab12aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam10.TabIndex = 128
        '
        'lab12aTeam2
        '
        Me.lab12aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam2.Location = New System.Drawing.Point(10, 46)
        Me.lab12aTeam2.Name = "lab12aTeam2"
        Me.lab12aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam2.TabIndex = 129
        '
        'lab12aTeam1
        '
        Me.lab12aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam1.Location = New System.Drawing.Point(10, 28)
        Me.lab12aTeam1.Name = "lab12aTeam1"
        Me.lab12aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam1.TabIndex = 130
        '
        'lab12aTeam9
        '
        Me.lab12aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam9.Location = New System.Drawing.Point(10, 402)
        Me.lab12aTeam9.Name = "lab12aTeam9"
        Me.lab12aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam9.TabIndex = 131
        '
        'lab12aTeam8
        '
        Me.lab12aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam8.Location = New System.Drawing.Point(10, 326)
        Me.lab12aTeam8.Name = "lab12aTeam8"
        Me.lab12aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam8.TabIndex = 132
        '
        'lab12aTeam7
        '
        Me.lab12aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab12aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab12aTeam7.Location = New System.Drawing.Point(10, 308)
        Me.lab12aTeam7.Name = "lab12aTeam7"
        Me.lab12aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab12aTeam7.TabIndex = 133
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox3.TabIndex = 134
        '
        'fra11aTeam
        '
        Me.fra11aTeam.Controls.Add(Me.img11alogo)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore8)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore9)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore5)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore7)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore6)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore4)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore2)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore1)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore3)
        Me.fra11aTeam.Controls.Add(Me.lab11aScore10)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam20)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam19)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam16)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam17)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam18)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam10)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam15)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam9)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam13)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam11)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam4)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam3)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam12)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam2)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam1)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam14)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam8)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam7)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam6)
        Me.fra11aTeam.Controls.Add(Me.lab11aTeam5)
        Me.fra11aTeam.Controls.Add(Me.PictureBox4)
        Me.fra11aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra11aTeam.Visible = False
        Me.fra11aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra11aTeam.Name = "fra11aTeam"
        Me.fra11aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra11aTeam.TabIndex = 135
        '
        'img11alogo
        '
        Me.img11alogo.BackColor = System.Drawing.Color.Transparent
        Me.img11alogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img11alogo.TabStop = False
        Me.img11alogo.Location = New System.Drawing.Point(830, 390)
        Me.img11alogo.Name = "img11alogo"
        Me.img11alogo.Size = New System.Drawing.Size(160, 160)
        Me.img11alogo.TabIndex = 136
        '
        'lab11aScore8
        '
        Me.lab11aScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore8.ForeColor = System.Drawing.Color.White
        Me.lab11aScore8.Location = New System.Drawing.Point(362, 457)
        Me.lab11aScore8.Name = "lab11aScore8"
        Me.lab11aScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore8.TabIndex = 137
        '
        'lab11aScore9
        '
        Me.lab11aScore9.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore9.ForeColor = System.Drawing.Color.White
        Me.lab11aScore9.Location = New System.Drawing.Point(562, 271)
        Me.lab11aScore9.Name = "lab11aScore9"
        Me.lab11aScore9.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore9.TabIndex = 138
        '
        'lab11aScore5
        '
        Me.lab11aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore5.ForeColor = System.Drawing.Color.White
        Me.lab11aScore5.Location = New System.Drawing.Point(162, 495)
        Me.lab11aScore5.Name = "lab11aScore5"
        Me.lab11aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore5.TabIndex = 139
        '
        'lab11aScore7
        '
        Me.lab11aScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore7.ForeColor = System.Drawing.Color.White
        Me.lab11aScore7.Location = New System.Drawing.Point(362, 271)
        Me.lab11aScore7.Name = "lab11aScore7"
        Me.lab11aScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore7.TabIndex = 140
        '
        'lab11aScore6
        '
        Me.lab11aScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore6.ForeColor = System.Drawing.Color.White
        Me.lab11aScore6.Location = New System.Drawing.Point(362, 84)
        Me.lab11aScore6.Name = "lab11aScore6"
        Me.lab11aScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore6.TabIndex = 141
        '
        'lab11aScore4
        '
        Me.lab11aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore4.ForeColor = System.Drawing.Color.White
        Me.lab11aScore4.Location = New System.Drawing.Point(162, 383)
        Me.lab11aScore4.Name = "lab11aScore4"
        Me.lab11aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore4.TabIndex = 142
        '
        'lab11aScore2
        '
        Me.lab11aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore2.ForeColor = System.Drawing.Color.White
        Me.lab11aScore2.Location = New System.Drawing.Point(162, 159)
        Me.lab11aScore2.Name = "lab11aScore2"
        Me.lab11aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore2.TabIndex = 143
        '
        'lab11aScore1
        '
        Me.lab11aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore1.ForeColor = System.Drawing.Color.White
        Me.lab11aScore1.Location = New System.Drawing.Point(162, 47)
        Me.lab11aScore1.Name = "lab11aScore1"
        Me.lab11aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore1.TabIndex = 144
        '
        'lab11aScore3
        '
        Me.lab11aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore3.ForeColor = System.Drawing.Color.White
        Me.lab11aScore3.Location = New System.Drawing.Point(162, 271)
        Me.lab11aScore3.Name = "lab11aScore3"
        Me.lab11aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore3.TabIndex = 145
        '
        'lab11aScore10
        '
        Me.lab11aScore10.BackColor = System.Drawing.Color.Transparent
        Me.lab11aScore10.ForeColor = System.Drawing.Color.White
        Me.lab11aScore10.Location = New System.Drawing.Point(762, 271)
        Me.lab11aScore10.Name = "lab11aScore10"
        Me.lab11aScore10.Size = New System.Drawing.Size(36, 16)
        Me.lab11aScore10.TabIndex = 146
        '
        'lab11aTeam20
        '
        Me.lab11aTeam20.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam20.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam20.Location = New System.Drawing.Point(610, 280)
        Me.lab11aTeam20.Name = "lab11aTeam20"
        Me.lab11aTeam20.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam20.TabIndex = 147
        '
        'lab11aTeam19
        '
        Me.lab11aTeam19.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam19.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam19.Location = New System.Drawing.Point(610, 262)
        Me.lab11aTeam19.Name = "lab11aTeam19"
        Me.lab11aTeam19.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam19.TabIndex = 148
        '
        'lab11aTeam16
        '
        Me.lab11aTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam16.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam16.Location = New System.Drawing.Point(210, 466)
        Me.lab11aTeam16.Name = "lab11aTeam16"
        Me.lab11aTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam16.TabIndex = 149
        '
        'lab11aTeam17
        '
        Me.lab11aTeam17.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam17.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam17.Location = New System.Drawing.Point(410, 262)
        Me.lab11aTeam17.Name = "lab11aTeam17"
        Me.lab11aTeam17.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam17.TabIndex = 150
        '
        'lab11aTeam18
        '
        Me.lab11aTeam18.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam18.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam18.Location = New System.Drawing.Point(410, 280)
        Me.lab11aTeam18.Name = "lab11aTeam18"
        Me.lab11aTeam18.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam18.TabIndex = 151
        '
        'lab11aTeam10
        '
        Me.lab11aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam10.Location = New System.Drawing.Point(10, 504)
        Me.lab11aTeam10.Name = "lab11aTeam10"
        Me.lab11aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam10.TabIndex = 152
        '
        'lab11aTeam15
        '
        Me.lab11aTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam15.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam15.Location = New System.Drawing.Point(210, 448)
        Me.lab11aTeam15.Name = "lab11aTeam15"
        Me.lab11aTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam15.TabIndex = 153
        '
        'lab11aTeam9
        '
        Me.lab11aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam9.Location = New System.Drawing.Point(10, 486)
        Me.lab11aTeam9.Name = "lab11aTeam9"
        Me.lab11aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam9.TabIndex = 154
        '
        'lab11aTeam13
        '
        Me.lab11aTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam13.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam13.Location = New System.Drawing.Point(210, 262)
        Me.lab11aTeam13.Name = "lab11aTeam13"
        Me.lab11aTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam13.TabIndex = 155
        '
        'lab11aTeam11
        '
        Me.lab11aTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam11.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam11.Location = New System.Drawing.Point(210, 75)
        Me.lab11aTeam11.Name = "lab11aTeam11"
        Me.lab11aTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam11.TabIndex = 156
        '
        'lab11aTeam4
        '
        Me.lab11aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam4.Location = New System.Drawing.Point(10, 168)
        Me.lab11aTeam4.Name = "lab11aTeam4"
        Me.lab11aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam4.TabIndex = 157
        '
        'lab11aTeam3
        '
        Me.lab11aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam3.Location = New System.Drawing.Point(10, 150)
        Me.lab11aTeam3.Name = "lab11aTeam3"
        Me.lab11aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam3.TabIndex = 158
        '
        'lab11aTeam12
        '
        Me.lab11aTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam12.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam12.Location = New System.Drawing.Point(210, 93)
        Me.lab11aTeam12.Name = "lab11aTeam12"
        Me.lab11aTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam12.TabIndex = 159
        '
        'lab11aTeam2
        '
        Me.lab11aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam2.Location = New System.Drawing.Point(10, 56)
        Me.lab11aTeam2.Name = "lab11aTeam2"
        Me.lab11aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam2.TabIndex = 160
        '
        'lab11aTeam1
        '
        Me.lab11aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam1.Location = New System.Drawing.Point(10, 38)
        Me.lab11aTeam1.Name = "lab11aTeam1"
        Me.lab11aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam1.TabIndex = 161
        '
        'lab11aTeam14
        '
        Me.lab11aTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam14.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam14.Location = New System.Drawing.Point(210, 280)
        Me.lab11aTeam14.Name = "lab11aTeam14"
        Me.lab11aTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam14.TabIndex = 162
        '
        'lab11aTeam8
        '
        Me.lab11aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam8.Location = New System.Drawing.Point(10, 392)
        Me.lab11aTeam8.Name = "lab11aTeam8"
        Me.lab11aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam8.TabIndex = 163
        '
        'lab11aTeam7
        '
        Me.lab11aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam7.Location = New System.Drawing.Point(10, 374)
        Me.lab11aTeam7.Name = "lab11aTeam7"
        Me.lab11aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam7.TabIndex = 164
        '
        'lab11aTeam6
        '
        Me.lab11aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam6.Location = New System.Drawing.Point(10, 280)
        Me.lab11aTeam6.Name = "lab11aTeam6"
        Me.lab11aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam6.TabIndex = 165
        '
        'lab11aTeam5
        '
        Me.lab11aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab11aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab11aTeam5.Location = New System.Drawing.Point(10, 262)
        Me.lab11aTeam5.Name = "lab11aTeam5"
        Me.lab11aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab11aTeam5.TabIndex = 166
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox4.TabIndex = 167
        '
        'fra10bTeam
        '
        Me.fra10bTeam.Controls.Add(Me.img10blogo)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore7)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore8)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore4)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore6)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore5)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore3)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore1)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore2)
        Me.fra10bTeam.Controls.Add(Me.lab10bScore9)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam18)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam17)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam14)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam15)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam16)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam8)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam13)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam7)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam12)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam10)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam2)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam1)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam9)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam11)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam6)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam5)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam4)
        Me.fra10bTeam.Controls.Add(Me.lab10bTeam3)
        Me.fra10bTeam.Controls.Add(Me.PictureBox5)
        Me.fra10bTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra10bTeam.Visible = False
        Me.fra10bTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra10bTeam.Name = "fra10bTeam"
        Me.fra10bTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra10bTeam.TabIndex = 168
        '
        'img10blogo
        '
        Me.img10blogo.BackColor = System.Drawing.Color.Transparent
        Me.img10blogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img10blogo.TabStop = False
        Me.img10blogo.Location = New System.Drawing.Point(830, 390)
        Me.img10blogo.Name = "img10blogo"
        Me.img10blogo.Size = New System.Drawing.Size(160, 160)
        Me.img10blogo.TabIndex = 169
        '
        'lab10bScore7
        '
        Me.lab10bScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore7.ForeColor = System.Drawing.Color.White
        Me.lab10bScore7.Location = New System.Drawing.Point(362, 411)
        Me.lab10bScore7.Name = "lab10bScore7"
        Me.lab10bScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore7.TabIndex = 170
        '
        'lab10bScore8
        '
        Me.lab10bScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore8.ForeColor = System.Drawing.Color.White
        Me.lab10bScore8.Location = New System.Drawing.Point(562, 271)
        Me.lab10bScore8.Name = "lab10bScore8"
        Me.lab10bScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore8.TabIndex = 171
        '
        'lab10bScore4
        '
        Me.lab10bScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore4.ForeColor = System.Drawing.Color.White
        Me.lab10bScore4.Location = New System.Drawing.Point(162, 383)
        Me.lab10bScore4.Name = "lab10bScore4"
        Me.lab10bScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore4.TabIndex = 172
        '
        'lab10bScore6
        '
        Me.lab10bScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore6.ForeColor = System.Drawing.Color.White
        Me.lab10bScore6.Location = New System.Drawing.Point(362, 131)
        Me.lab10bScore6.Name = "lab10bScore6"
        Me.lab10bScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore6.TabIndex = 173
        '
        'lab10bScore5
        '
        Me.lab10bScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore5.ForeColor = System.Drawing.Color.White
        Me.lab10bScore5.Location = New System.Drawing.Point(162, 495)
        Me.lab10bScore5.Name = "lab10bScore5"
        Me.lab10bScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore5.TabIndex = 174
        '
        'lab10bScore3
        '
        Me.lab10bScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore3.ForeColor = System.Drawing.Color.White
        Me.lab10bScore3.Location = New System.Drawing.Point(162, 271)
        Me.lab10bScore3.Name = "lab10bScore3"
        Me.lab10bScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore3.TabIndex = 175
        '
        'lab10bScore1
        '
        Me.lab10bScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore1.ForeColor = System.Drawing.Color.White
        Me.lab10bScore1.Location = New System.Drawing.Point(162, 47)
        Me.lab10bScore1.Name = "lab10bScore1"
        Me.lab10bScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore1.TabIndex = 176
        '
        'lab10bScore2
        '
        Me.lab10bScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore2.ForeColor = System.Drawing.Color.White
        Me.lab10bScore2.Location = New System.Drawing.Point(162, 159)
        Me.lab10bScore2.Name = "lab10bScore2"
        Me.lab10bScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore2.TabIndex = 177
        '
        'lab10bScore9
        '
        Me.lab10bScore9.BackColor = System.Drawing.Color.Transparent
        Me.lab10bScore9.ForeColor = System.Drawing.Color.White
        Me.lab10bScore9.Location = New System.Drawing.Point(762, 271)
        Me.lab10bScore9.Name = "lab10bScore9"
        Me.lab10bScore9.Size = New System.Drawing.Size(36, 16)
        Me.lab10bScore9.TabIndex = 178
        '
        'lab10bTeam18
        '
        Me.lab10bTeam18.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam18.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam18.Location = New System.Drawing.Point(610, 280)
        Me.lab10bTeam18.Name = "lab10bTeam18"
        Me.lab10bTeam18.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam18.TabIndex = 179
        '
        'lab10bTeam17
        '
        Me.lab10bTeam17.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam17.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam17.Location = New System.Drawing.Point(610, 262)
        Me.lab10bTeam17.Name = "lab10bTeam17"
        Me.lab10bTeam17.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam17.TabIndex = 180
        '
        'lab10bTeam14
        '
        Me.lab10bTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam14.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam14.Location = New System.Drawing.Point(210, 420)
        Me.lab10bTeam14.Name = "lab10bTeam14"
        Me.lab10bTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam14.TabIndex = 181
        '
        'lab10bTeam15
        '
        Me.lab10bTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam15.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam15.Location = New System.Drawing.Point(410, 262)
        Me.lab10bTeam15.Name = "lab10bTeam15"
        Me.lab10bTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam15.TabIndex = 182
        '
        'lab10bTeam16
        '
        Me.lab10bTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam16.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam16.Location = New System.Drawing.Point(410, 280)
        Me.lab10bTeam16.Name = "lab10bTeam16"
        Me.lab10bTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam16.TabIndex = 183
        '
        'lab10bTeam8
        '
        Me.lab10bTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam8.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam8.Location = New System.Drawing.Point(10, 392)
        Me.lab10bTeam8.Name = "lab10bTeam8"
        Me.lab10bTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam8.TabIndex = 184
        '
        'lab10bTeam13
        '
        Me.lab10bTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam13.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam13.Location = New System.Drawing.Point(210, 402)
        Me.lab10bTeam13.Name = "lab10bTeam13"
        Me.lab10bTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam13.TabIndex = 185
        '
        'lab10bTeam7
        '
        Me.lab10bTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam7.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam7.Location = New System.Drawing.Point(10, 374)
        Me.lab10bTeam7.Name = "lab10bTeam7"
        Me.lab10bTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam7.TabIndex = 186
        '
        'lab10bTeam12
        '
        Me.lab10bTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam12.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam12.Location = New System.Drawing.Point(210, 140)
        Me.lab10bTeam12.Name = "lab10bTeam12"
        Me.lab10bTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam12.TabIndex = 187
        '
        'lab10bTeam10
        '
        Me.lab10bTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam10.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam10.Location = New System.Drawing.Point(10, 504)
        Me.lab10bTeam10.Name = "lab10bTeam10"
        Me.lab10bTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam10.TabIndex = 188
        '
        'lab10bTeam2
        '
        Me.lab10bTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam2.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam2.Location = New System.Drawing.Point(10, 56)
        Me.lab10bTeam2.Name = "lab10bTeam2"
        Me.lab10bTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam2.TabIndex = 189
        '
        'lab10bTeam1
        '
        Me.lab10bTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam1.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam1.Location = New System.Drawing.Point(10, 38)
        Me.lab10bTeam1.Name = "lab10bTeam1"
        Me.lab10bTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam1.TabIndex = 190
        '
        'lab10bTeam9
        '
        Me.lab10bTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam9.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam9.Location = New System.Drawing.Point(10, 486)
        Me.lab10bTeam9.Name = "lab10bTeam9"
        Me.lab10bTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam9.TabIndex = 191
        '
        'lab10bTeam11
        '
        Me.lab10bTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam11.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam11.Location = New System.Drawing.Point(210, 122)
        Me.lab10bTeam11.Name = "lab10bTeam11"
        Me.lab10bTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam11.TabIndex = 192
        '
        'lab10bTeam6
        '
        Me.lab10bTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam6.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam6.Location = New System.Drawing.Point(10, 280)
        Me.lab10bTeam6.Name = "lab10bTeam6"
        Me.lab10bTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam6.TabIndex = 193
        '
        'lab10bTeam5
        '
        Me.lab10bTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam5.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam5.Location = New System.Drawing.Point(10, 262)
        Me.lab10bTeam5.Name = "lab10bTeam5"
        Me.lab10bTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam5.TabIndex = 194
        '
        'lab10bTeam4
        '
        Me.lab10bTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam4.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam4.Location = New System.Drawing.Point(10, 168)
        Me.lab10bTeam4.Name = "lab10bTeam4"
        Me.lab10bTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam4.TabIndex = 195
        '
        'lab10bTeam3
        '
        Me.lab10bTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab10bTeam3.ForeColor = System.Drawing.Color.White
        Me.lab10bTeam3.Location = New System.Drawing.Point(10, 150)
        Me.lab10bTeam3.Name = "lab10bTeam3"
        Me.lab10bTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab10bTeam3.TabIndex = 196
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox5.TabIndex = 197
        '
        'fra10aTeam
        '
        Me.fra10aTeam.Controls.Add(Me.img10alogo)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore7)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore8)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore4)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore2)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore5)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore6)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore3)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore1)
        Me.fra10aTeam.Controls.Add(Me.lab10aScore9)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam18)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam17)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam14)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam15)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam16)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam8)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam13)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam7)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam4)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam9)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam6)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam5)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam10)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam3)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam12)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam11)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam2)
        Me.fra10aTeam.Controls.Add(Me.lab10aTeam1)
        Me.fra10aTeam.Controls.Add(Me.PictureBox7)
        Me.fra10aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra10aTeam.Visible = False
        Me.fra10aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra10aTeam.Name = "fra10aTeam"
        Me.fra10aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra10aTeam.TabIndex = 198
        '
        'img10alogo
        '
        Me.img10alogo.BackColor = System.Drawing.Color.Transparent
        Me.img10alogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img10alogo.TabStop = False
        Me.img10alogo.Location = New System.Drawing.Point(830, 390)
        Me.img10alogo.Name = "img10alogo"
        Me.img10alogo.Size = New System.Drawing.Size(160, 160)
        Me.img10alogo.TabIndex = 199
        '
        'lab10aScore7
        '
        Me.lab10aScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore7.ForeColor = System.Drawing.Color.White
        Me.lab10aScore7.Location = New System.Drawing.Point(362, 411)
        Me.lab10aScore7.Name = "lab10aScore7"
        Me.lab10aScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore7.TabIndex = 200
        '
        'lab10aScore8
        '
        Me.lab10aScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore8.ForeColor = System.Drawing.Color.White
        Me.lab10aScore8.Location = New System.Drawing.Point(562, 271)
        Me.lab10aScore8.Name = "lab10aScore8"
        Me.lab10aScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore8.TabIndex = 201
        '
        'lab10aScore4
        '
        Me.lab10aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore4.ForeColor = System.Drawing.Color.White
        Me.lab10aScore4.Location = New System.Drawing.Point(162, 383)
        Me.lab10aScore4.Name = "lab10aScore4"
        Me.lab10aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore4.TabIndex = 202
        '
        'lab10aScore2
        '
        Me.lab10aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore2.ForeColor = System.Drawing.Color.White
        Me.lab10aScore2.Location = New System.Drawing.Point(162, 159)
        Me.lab10aScore2.Name = "lab10aScore2"
        Me.lab10aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore2.TabIndex = 203
        '
        'lab10aScore5
        '
        Me.lab10aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore5.ForeColor = System.Drawing.Color.White
        Me.lab10aScore5.Location = New System.Drawing.Point(162, 495)
        Me.lab10aScore5.Name = "lab10aScore5"
        Me.lab10aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore5.TabIndex = 204
        '
        'lab10aScore6
        '
        Me.lab10aScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore6.ForeColor = System.Drawing.Color.White
        Me.lab10aScore6.Location = New System.Drawing.Point(362, 131)
        Me.lab10aScore6.Name = "lab10aScore6"
        Me.lab10aScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore6.TabIndex = 205
        '
        'lab10aScore3
        '
        Me.lab10aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore3.ForeColor = System.Drawing.Color.White
        Me.lab10aScore3.Location = New System.Drawing.Point(162, 271)
        Me.lab10aScore3.Name = "lab10aScore3"
        Me.lab10aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore3.TabIndex = 206
        '
        'lab10aScore1
        '
        Me.lab10aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore1.ForeColor = System.Drawing.Color.White
        Me.lab10aScore1.Location = New System.Drawing.Point(162, 47)
        Me.lab10aScore1.Name = "lab10aScore1"
        Me.lab10aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore1.TabIndex = 207
        '
        'lab10aScore9
        '
        Me.lab10aScore9.BackColor = System.Drawing.Color.Transparent
        Me.lab10aScore9.ForeColor = System.Drawing.Color.White
        Me.lab10aScore9.Location = New System.Drawing.Point(762, 271)
        Me.lab10aScore9.Name = "lab10aScore9"
        Me.lab10aScore9.Size = New System.Drawing.Size(36, 16)
        Me.lab10aScore9.TabIndex = 208
        '
        'lab10aTeam18
        '
        Me.lab10aTeam18.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam18.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam18.Location = New System.Drawing.Point(610, 280)
        Me.lab10aTeam18.Name = "lab10aTeam18"
        Me.lab10aTeam18.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam18.TabIndex = 209
        '
        'lab10aTeam17
        '
        Me.lab10aTeam17.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam17.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam17.Location = New System.Drawing.Point(610, 262)
        Me.lab10aTeam17.Name = "lab10aTeam17"
        Me.lab10aTeam17.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam17.TabIndex = 210
        '
        'lab10aTeam14
        '
        Me.lab10aTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam14.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam14.Location = New System.Drawing.Point(210, 420)
        Me.lab10aTeam14.Name = "lab10aTeam14"
        Me.lab10aTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam14.TabIndex = 211
        '
        'lab10aTeam15
        '
        Me.lab10aTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam15.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam15.Location = New System.Drawing.Point(410, 262)
        Me.lab10aTeam15.Name = "lab10aTeam15"
        Me.lab10aTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam15.TabIndex = 212
        '
        'lab10aTeam16
        '
        Me.lab10aTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam16.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam16.Location = New System.Drawing.Point(410, 280)
        Me.lab10aTeam16.Name = "lab10aTeam16"
        Me.lab10aTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam16.TabIndex = 213
        '
        'lab10aTeam8
        '
        Me.lab10aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam8.Location = New System.Drawing.Point(10, 392)
        Me.lab10aTeam8.Name = "lab10aTeam8"
        Me.lab10aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam8.TabIndex = 214
        '
        'lab10aTeam13
        '
        Me.lab10aTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam13.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam13.Location = New System.Drawing.Point(210, 402)
        Me.lab10aTeam13.Name = "lab10aTeam13"
        Me.lab10aTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam13.TabIndex = 215
        '
        'lab10aTeam7
        '
        Me.lab10aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam7.Location = New System.Drawing.Point(10, 374)
        Me.lab10aTeam7.Name = "lab10aTeam7"
        Me.lab10aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam7.TabIndex = 216
        '
        'lab10aTeam4
        '
        Me.lab10aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam4.Location = New System.Drawing.Point(10, 168)
        Me.lab10aTeam4.Name = "lab10aTeam4"
        Me.lab10aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam4.TabIndex = 217
        '
        'lab10aTeam9
        '
        Me.lab10aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam9.Location = New System.Drawing.Point(10, 486)
        Me.lab10aTeam9.Name = "lab10aTeam9"
        Me.lab10aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam9.TabIndex = 218
        '
        'lab10aTeam6
        '
        Me.lab10aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam6.Location = New System.Drawing.Point(10, 280)
        Me.lab10aTeam6.Name = "lab10aTeam6"
        Me.lab10aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam6.TabIndex = 219
        '
        'lab10aTeam5
        '
        Me.lab10aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam5.Location = New System.Drawing.Point(10, 262)
        Me.lab10aTeam5.Name = "lab10aTeam5"
        Me.lab10aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam5.TabIndex = 220
        '
        'lab10aTeam10
        '
        Me.lab10aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam10.Location = New System.Drawing.Point(10, 504)
        Me.lab10aTeam10.Name = "lab10aTeam10"
        Me.lab10aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam10.TabIndex = 221
        '
        'lab10aTeam3
        '
        Me.lab10aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam3.Location = New System.Drawing.Point(10, 150)
        Me.lab10aTeam3.Name = "lab10aTeam3"
        Me.lab10aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam3.TabIndex = 222
        '
        'lab10aTeam12
        '
        Me.lab10aTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam12.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam12.Location = New System.Drawing.Point(210, 140)
        Me.lab10aTeam12.Name = "lab10aTeam12"
        Me.lab10aTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam12.TabIndex = 223
        '
        'lab10aTeam11
        '
        Me.lab10aTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam11.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam11.Location = New System.Drawing.Point(210, 122)
        Me.lab10aTeam11.Name = "lab10aTeam11"
        Me.lab10aTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam11.TabIndex = 224
        '
        'lab10aTeam2
        '
        Me.lab10aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam2.Location = New System.Drawing.Point(10, 56)
        Me.lab10aTeam2.Name = "lab10aTeam2"
        Me.lab10aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam2.TabIndex = 225
        '
        'lab10aTeam1
        '
        Me.lab10aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab10aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab10aTeam1.Location = New System.Drawing.Point(10, 38)
        Me.lab10aTeam1.Name = "lab10aTeam1"
        Me.lab10aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab10aTeam1.TabIndex = 226
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox7.TabIndex = 227
        '
        'fra9bTeam
        '
        Me.fra9bTeam.Controls.Add(Me.img9blogo)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore6)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore7)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore4)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore2)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore5)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore3)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore1)
        Me.fra9bTeam.Controls.Add(Me.lab9bScore8)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam16)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam15)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam12)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam14)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam13)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam7)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam11)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam8)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam4)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam6)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam5)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam3)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam10)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam9)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam2)
        Me.fra9bTeam.Controls.Add(Me.lab9bTeam1)
        Me.fra9bTeam.Controls.Add(Me.PictureBox8)
        Me.fra9bTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra9bTeam.Visible = False
        Me.fra9bTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra9bTeam.Name = "fra9bTeam"
        Me.fra9bTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra9bTeam.TabIndex = 228
        '
        'img9blogo
        '
        Me.img9blogo.BackColor = System.Drawing.Color.Transparent
        Me.img9blogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img9blogo.TabStop = False
        Me.img9blogo.Location = New System.Drawing.Point(830, 390)
        Me.img9blogo.Name = "img9blogo"
        Me.img9blogo.Size = New System.Drawing.Size(160, 160)
        Me.img9blogo.TabIndex = 229
        '
        'lab9bScore6
        '
        Me.lab9bScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore6.ForeColor = System.Drawing.Color.White
        Me.lab9bScore6.Location = New System.Drawing.Point(362, 411)
        Me.lab9bScore6.Name = "lab9bScore6"
        Me.lab9bScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore6.TabIndex = 230
        '
        'lab9bScore7
        '
        Me.lab9bScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore7.ForeColor = System.Drawing.Color.White
        Me.lab9bScore7.Location = New System.Drawing.Point(562, 271)
        Me.lab9bScore7.Name = "lab9bScore7"
        Me.lab9bScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore7.TabIndex = 231
        '
        'lab9bScore4
        '
        Me.lab9bScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore4.ForeColor = System.Drawing.Color.White
        Me.lab9bScore4.Location = New System.Drawing.Point(162, 481)
        Me.lab9bScore4.Name = "lab9bScore4"
        Me.lab9bScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore4.TabIndex = 232
        '
        'lab9bScore2
        '
        Me.lab9bScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore2.ForeColor = System.Drawing.Color.White
        Me.lab9bScore2.Location = New System.Drawing.Point(162, 201)
        Me.lab9bScore2.Name = "lab9bScore2"
        Me.lab9bScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore2.TabIndex = 233
        '
        'lab9bScore5
        '
        Me.lab9bScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore5.ForeColor = System.Drawing.Color.White
        Me.lab9bScore5.Location = New System.Drawing.Point(362, 131)
        Me.lab9bScore5.Name = "lab9bScore5"
        Me.lab9bScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore5.TabIndex = 234
        '
        'lab9bScore3
        '
        Me.lab9bScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore3.ForeColor = System.Drawing.Color.White
        Me.lab9bScore3.Location = New System.Drawing.Point(162, 341)
        Me.lab9bScore3.Name = "lab9bScore3"
        Me.lab9bScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore3.TabIndex = 235
        '
        'lab9bScore1
        '
        Me.lab9bScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore1.ForeColor = System.Drawing.Color.White
        Me.lab9bScore1.Location = New System.Drawing.Point(162, 61)
        Me.lab9bScore1.Name = "lab9bScore1"
        Me.lab9bScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore1.TabIndex = 236
        '
        'lab9bScore8
        '
        Me.lab9bScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab9bScore8.ForeColor = System.Drawing.Color.White
        Me.lab9bScore8.Location = New System.Drawing.Point(762, 271)
        Me.lab9bScore8.Name = "lab9bScore8"
        Me.lab9bScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab9bScore8.TabIndex = 237
        '
        'lab9bTeam16
        '
        Me.lab9bTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam16.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam16.Location = New System.Drawing.Point(610, 280)
        Me.lab9bTeam16.Name = "lab9bTeam16"
        Me.lab9bTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam16.TabIndex = 238
        '
        'lab9bTeam15
        '
        Me.lab9bTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam15.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam15.Location = New System.Drawing.Point(610, 262)
        Me.lab9bTeam15.Name = "lab9bTeam15"
        Me.lab9bTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam15.TabIndex = 239
        '
        'lab9bTeam12
        '
        Me.lab9bTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam12.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam12.Location = New System.Drawing.Point(210, 420)
        Me.lab9bTeam12.Name = "lab9bTeam12"
        Me.lab9bTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam12.TabIndex = 240
        '
        'lab9bTeam14
        '
        Me.lab9bTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam14.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam14.Location = New System.Drawing.Point(410, 280)
        Me.lab9bTeam14.Name = "lab9bTeam14"
        Me.lab9bTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam14.TabIndex = 241
        '
        'lab9bTeam13
        '
        Me.lab9bTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam13.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam13.Location = New System.Drawing.Point(410, 262)
        Me.lab9bTeam13.Name = "lab9bTeam13"
        Me.lab9bTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam13.TabIndex = 242
        '
        'lab9bTeam7
        '
        Me.lab9bTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam7.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam7.Location = New System.Drawing.Point(10, 472)
        Me.lab9bTeam7.Name = "lab9bTeam7"
        Me.lab9bTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam7.TabIndex = 243
        '
        'lab9bTeam11
        '
        Me.lab9bTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam11.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam11.Location = New System.Drawing.Point(210, 402)
        Me.lab9bTeam11.Name = "lab9bTeam11"
        Me.lab9bTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam11.TabIndex = 244
        '
        'lab9bTeam8
        '
        Me.lab9bTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam8.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam8.Location = New System.Drawing.Point(10, 490)
        Me.lab9bTeam8.Name = "lab9bTeam8"
        Me.lab9bTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam8.TabIndex = 245
        '
        'lab9bTeam4
        '
        Me.lab9bTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam4.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam4.Location = New System.Drawing.Point(10, 210)
        Me.lab9bTeam4.Name = "lab9bTeam4"
        Me.lab9bTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam4.TabIndex = 246
        '
        'lab9bTeam6
        '
        Me.lab9bTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam6.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam6.Location = New System.Drawing.Point(10, 350)
        Me.lab9bTeam6.Name = "lab9bTeam6"
        Me.lab9bTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam6.TabIndex = 247
        '
        'lab9bTeam5
        '
        Me.lab9bTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam5.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam5.Location = New System.Drawing.Point(10, 332)
        Me.lab9bTeam5.Name = "lab9bTeam5"
        Me.lab9bTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam5.TabIndex = 248
        '
        'lab9bTeam3
        '
        Me.lab9bTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam3.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam3.Location = New System.Drawing.Point(10, 192)
        Me.lab9bTeam3.Name = "lab9bTeam3"
        Me.lab9bTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam3.TabIndex = 249
        '
        'lab9bTeam10
        '
        Me.lab9bTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam10.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam10.Location = New System.Drawing.Point(210, 140)
        Me.lab9bTeam10.Name = "lab9bTeam10"
        Me.lab9bTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam10.TabIndex = 250
        '
        'lab9bTeam9
        '
        Me.lab9bTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam9.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam9.Location = New System.Drawing.Point(210, 122)
        Me.lab9bTeam9.Name = "lab9bTeam9"
        Me.lab9bTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam9.TabIndex = 251
        '
        'lab9bTeam2
        '
        Me.lab9bTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam2.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam2.Location = New System.Drawing.Point(10, 70)
        Me.lab9bTeam2.Name = "lab9bTeam2"
        Me.lab9bTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam2.TabIndex = 252
        '
        'lab9bTeam1
        '
        Me.lab9bTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab9bTeam1.ForeColor = System.Drawing.Color.White
        Me.lab9bTeam1.Location = New System.Drawing.Point(10, 52)
        Me.lab9bTeam1.Name = "lab9bTeam1"
        Me.lab9bTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab9bTeam1.TabIndex = 253
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox8.TabIndex = 254
        '
        'fra9aTeam
        '
        Me.fra9aTeam.Controls.Add(Me.img9alogo)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore6)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore7)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore3)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore2)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore5)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore4)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore1)
        Me.fra9aTeam.Controls.Add(Me.lab9aScore8)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam16)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam15)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam12)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam13)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam14)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam5)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam11)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam6)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam4)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam8)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam7)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam3)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam10)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam9)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam2)
        Me.fra9aTeam.Controls.Add(Me.lab9aTeam1)
        Me.fra9aTeam.Controls.Add(Me.PictureBox9)
        Me.fra9aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra9aTeam.Visible = False
        Me.fra9aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra9aTeam.Name = "fra9aTeam"
        Me.fra9aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra9aTeam.TabIndex = 255
        '
        'img9alogo
        '
        Me.img9alogo.BackColor = System.Drawing.Color.Transparent
        Me.img9alogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img9alogo.TabStop = False
        Me.img9alogo.Location = New System.Drawing.Point(830, 390)
        Me.img9alogo.Name = "img9alogo"
        Me.img9alogo.Size = New System.Drawing.Size(160, 160)
        Me.img9alogo.TabIndex = 256
        '
        'lab9aScore6
        '
        Me.lab9aScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore6.ForeColor = System.Drawing.Color.White
        Me.lab9aScore6.Location = New System.Drawing.Point(362, 411)
        Me.lab9aScore6.Name = "lab9aScore6"
        Me.lab9aScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore6.TabIndex = 257
        '
        'lab9aScore7
        '
        Me.lab9aScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore7.ForeColor = System.Drawing.Color.White
        Me.lab9aScore7.Location = New System.Drawing.Point(562, 271)
        Me.lab9aScore7.Name = "lab9aScore7"
        Me.lab9aScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore7.TabIndex = 258
        '
        'lab9aScore3
        '
        Me.lab9aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore3.ForeColor = System.Drawing.Color.White
        Me.lab9aScore3.Location = New System.Drawing.Point(162, 341)
        Me.lab9aScore3.Name = "lab9aScore3"
        Me.lab9aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore3.TabIndex = 259
        '
        'lab9aScore2
        '
        Me.lab9aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore2.ForeColor = System.Drawing.Color.White
        Me.lab9aScore2.Location = New System.Drawing.Point(162, 201)
        Me.lab9aScore2.Name = "lab9aScore2"
        Me.lab9aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore2.TabIndex = 260
        '
        'lab9aScore5
        '
        Me.lab9aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore5.ForeColor = System.Drawing.Color.White
        Me.lab9aScore5.Location = New System.Drawing.Point(362, 131)
        Me.lab9aScore5.Name = "lab9aScore5"
        Me.lab9aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore5.TabIndex = 261
        '
        'lab9aScore4
        '
        Me.lab9aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore4.ForeColor = System.Drawing.Color.White
        Me.lab9aScore4.Location = New System.Drawing.Point(162, 481)
        Me.lab9aScore4.Name = "lab9aScore4"
        Me.lab9aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore4.TabIndex = 262
        '
        'lab9aScore1
        '
        Me.lab9aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore1.ForeColor = System.Drawing.Color.White
        Me.lab9aScore1.Location = New System.Drawing.Point(162, 61)
        Me.lab9aScore1.Name = "lab9aScore1"
        Me.lab9aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore1.TabIndex = 263
        '
        'lab9aScore8
        '
        Me.lab9aScore8.BackColor = System.Drawing.Color.Transparent
        Me.lab9aScore8.ForeColor = System.Drawing.Color.White
        Me.lab9aScore8.Location = New System.Drawing.Point(762, 271)
        Me.lab9aScore8.Name = "lab9aScore8"
        Me.lab9aScore8.Size = New System.Drawing.Size(36, 16)
        Me.lab9aScore8.TabIndex = 264
        '
        'lab9aTeam16
        '
        Me.lab9aTeam16.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam16.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam16.Location = New System.Drawing.Point(610, 280)
        Me.lab9aTeam16.Name = "lab9aTeam16"
        Me.lab9aTeam16.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam16.TabIndex = 265
        '
        'lab9aTeam15
        '
        Me.lab9aTeam15.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam15.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam15.Location = New System.Drawing.Point(610, 262)
        Me.lab9aTeam15.Name = "lab9aTeam15"
        Me.lab9aTeam15.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam15.TabIndex = 266
        '
        'lab9aTeam12
        '
        Me.lab9aTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam12.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam12.Location = New System.Drawing.Point(210, 420)
        Me.lab9aTeam12.Name = "lab9aTeam12"
        Me.lab9aTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam12.TabIndex = 267
        '
        'lab9aTeam13
        '
        Me.lab9aTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam13.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam13.Location = New System.Drawing.Point(410, 262)
        Me.lab9aTeam13.Name = "lab9aTeam13"
        Me.lab9aTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam13.TabIndex = 268
        '
        'lab9aTeam14
        '
        Me.lab9aTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam14.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam14.Location = New System.Drawing.Point(410, 280)
        Me.lab9aTeam14.Name = "lab9aTeam14"
        Me.lab9aTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam14.TabIndex = 269
        '
        'lab9aTeam5
        '
        Me.lab9aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam5.Location = New System.Drawing.Point(10, 332)
        Me.lab9aTeam5.Name = "lab9aTeam5"
        Me.lab9aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam5.TabIndex = 270
        '
        'lab9aTeam11
        '
        Me.lab9aTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam11.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam11.Location = New System.Drawing.Point(210, 402)
        Me.lab9aTeam11.Name = "lab9aTeam11"
        Me.lab9aTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam11.TabIndex = 271
        '
        'lab9aTeam6
        '
        Me.lab9aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam6.Location = New System.Drawing.Point(10, 350)
        Me.lab9aTeam6.Name = "lab9aTeam6"
        Me.lab9aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam6.TabIndex = 272
        '
        'lab9aTeam4
        '
        Me.lab9aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam4.Location = New System.Drawing.Point(10, 210)
        Me.lab9aTeam4.Name = "lab9aTeam4"
        Me.lab9aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam4.TabIndex = 273
        '
        'lab9aTeam8
        '
        Me.lab9aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam8.Location = New System.Drawing.Point(10, 490)
        Me.lab9aTeam8.Name = "lab9aTeam8"
        Me.lab9aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam8.TabIndex = 274
        '
        'lab9aTeam7
        '
        Me.lab9aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam7.Location = New System.Drawing.Point(10, 472)
        Me.lab9aTeam7.Name = "lab9aTeam7"
        Me.lab9aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam7.TabIndex = 275
        '
        'lab9aTeam3
        '
        Me.lab9aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam3.Location = New System.Drawing.Point(10, 192)
        Me.lab9aTeam3.Name = "lab9aTeam3"
        Me.lab9aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam3.TabIndex = 276
        '
        'lab9aTeam10
        '
        Me.lab9aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam10.Location = New System.Drawing.Point(210, 140)
        Me.lab9aTeam10.Name = "lab9aTeam10"
        Me.lab9aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam10.TabIndex = 277
        '
        'lab9aTeam9
        '
        Me.lab9aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam9.Location = New System.Drawing.Point(210, 122)
        Me.lab9aTeam9.Name = "lab9aTeam9"
        Me.lab9aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam9.TabIndex = 278
        '
        'lab9aTeam2
        '
        Me.lab9aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam2.Location = New System.Drawing.Point(10, 70)
        Me.lab9aTeam2.Name = "lab9aTeam2"
        Me.lab9aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam2.TabIndex = 279
        '
        'lab9aTeam1
        '
        Me.lab9aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab9aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab9aTeam1.Location = New System.Drawing.Point(10, 52)
        Me.lab9aTeam1.Name = "lab9aTeam1"
        Me.lab9aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab9aTeam1.TabIndex = 280
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Visible = False
        Me.PictureBox9.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox9.TabIndex = 281
        '
        'fra8aTeam
        '
        Me.fra8aTeam.Controls.Add(Me.img8alogo)
        Me.fra8aTeam.Controls.Add(Me.lab8aScore5)
        Me.fra8aTeam.Controls.Add(Me.lab8aScore6)
        Me.fra8aTeam.Controls.Add(Me.lab8aScore2)
        Me.fra8aTeam.Controls.Add(Me.lab8aScore3)
        Me.fra8aTeam.Controls.Add(Me.lab8aScore4)
        Me.fra8aTeam.Controls.Add(Me.lab8aScore1)
        Me.fra8aTeam.Controls.Add(Me.lab8aScore7)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam14)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam13)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam10)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam11)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam12)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam3)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam9)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam4)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam6)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam5)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam8)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam7)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam2)
        Me.fra8aTeam.Controls.Add(Me.lab8aTeam1)
        Me.fra8aTeam.Controls.Add(Me.PictureBox10)
        Me.fra8aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra8aTeam.Visible = False
        Me.fra8aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra8aTeam.Name = "fra8aTeam"
        Me.fra8aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra8aTeam.TabIndex = 282
        '
        'img8alogo
        '
        Me.img8alogo.BackColor = System.Drawing.Color.Transparent
        Me.img8alogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img8alogo.TabStop = False
        Me.img8alogo.Location = New System.Drawing.Point(830, 390)
        Me.img8alogo.Name = "img8alogo"
        Me.img8alogo.Size = New System.Drawing.Size(160, 160)
        Me.img8alogo.TabIndex = 283
        '
        'lab8aScore5
        '
        Me.lab8aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab8aScore5.ForeColor = System.Drawing.Color.White
        Me.lab8aScore5.Location = New System.Drawing.Point(362, 131)
        Me.lab8aScore5.Name = "lab8aScore5"
        Me.lab8aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab8aScore5.TabIndex = 284
        '
        'lab8aScore6
        '
        Me.lab8aScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab8aScore6.ForeColor = System.Drawing.Color.White
        Me.lab8aScore6.Location = New System.Drawing.Point(362, 411)
        Me.lab8aScore6.Name = "lab8aScore6"
        Me.lab8aScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab8aScore6.TabIndex = 285
        '
        'lab8aScore2
        '
        Me.lab8aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab8aScore2.ForeColor = System.Drawing.Color.White
        Me.lab8aScore2.Location = New System.Drawing.Point(162, 201)
        Me.lab8aScore2.Name = "lab8aScore2"
        Me.lab8aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab8aScore2.TabIndex = 286
        '
        'lab8aScore3
        '
        Me.lab8aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab8aScore3.ForeColor = System.Drawing.Color.White
        Me.lab8aScore3.Location = New System.Drawing.Point(162, 341)
        Me.lab8aScore3.Name = "lab8aScore3"
        Me.lab8aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab8aScore3.TabIndex = 287
        '
        'lab8aScore4
        '
        Me.lab8aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab8aScore4.ForeColor = System.Drawing.Color.White
        Me.lab8aScore4.Location = New System.Drawing.Point(162, 481)
        Me.lab8aScore4.Name = "lab8aScore4"
        Me.lab8aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab8aScore4.TabIndex = 288
        '
        'lab8aScore1
        '
        Me.lab8aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab8aScore1.ForeColor = System.Drawing.Color.White
        Me.lab8aScore1.Location = New System.Drawing.Point(162, 61)
        Me.lab8aScore1.Name = "lab8aScore1"
        Me.lab8aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab8aScore1.TabIndex = 289
        '
        'lab8aScore7
        '
        Me.lab8aScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab8aScore7.ForeColor = System.Drawing.Color.White
        Me.lab8aScore7.Location = New System.Drawing.Point(562, 271)
        Me.lab8aScore7.Name = "lab8aScore7"
        Me.lab8aScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab8aScore7.TabIndex = 290
        '
        'lab8aTeam14
        '
        Me.lab8aTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam14.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam14.Location = New System.Drawing.Point(410, 280)
        Me.lab8aTeam14.Name = "lab8aTeam14"
        Me.lab8aTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam14.TabIndex = 291
        '
        'lab8aTeam13
        '
        Me.lab8aTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam13.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam13.Location = New System.Drawing.Point(410, 262)
        Me.lab8aTeam13.Name = "lab8aTeam13"
        Me.lab8aTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam13.TabIndex = 292
        '
        'lab8aTeam10
        '
        Me.lab8aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam10.Location = New System.Drawing.Point(210, 140)
        Me.lab8aTeam10.Name = "lab8aTeam10"
        Me.lab8aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam10.TabIndex = 293
        '
        'lab8aTeam11
        '
        Me.lab8aTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam11.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam11.Location = New System.Drawing.Point(210, 402)
        Me.lab8aTeam11.Name = "lab8aTeam11"
        Me.lab8aTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam11.TabIndex = 294
        '
        'lab8aTeam12
        '
        Me.lab8aTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam12.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam12.Location = New System.Drawing.Point(210, 420)
        Me.lab8aTeam12.Name = "lab8aTeam12"
        Me.lab8aTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam12.TabIndex = 295
        '
        'lab8aTeam3
        '
        Me.lab8aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam3.Location = New System.Drawing.Point(10, 192)
        Me.lab8aTeam3.Name = "lab8aTeam3"
        Me.lab8aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam3.TabIndex = 296
        '
        'lab8aTeam9
        '
        Me.lab8aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam9.Location = New System.Drawing.Point(210, 122)
        Me.lab8aTeam9.Name = "lab8aTeam9"
        Me.lab8aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam9.TabIndex = 297
        '
        'lab8aTeam4
        '
        Me.lab8aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam4.Location = New System.Drawing.Point(10, 210)
        Me.lab8aTeam4.Name = "lab8aTeam4"
        Me.lab8aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam4.TabIndex = 298
        '
        'lab8aTeam6
        '
        Me.lab8aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam6.Location = New System.Drawing.Point(10, 350)
        Me.lab8aTeam6.Name = "lab8aTeam6"
        Me.lab8aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam6.TabIndex = 299
        '
        'lab8aTeam5
        '
        Me.lab8aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam5.Location = New System.Drawing.Point(10, 332)
        Me.lab8aTeam5.Name = "lab8aTeam5"
        Me.lab8aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam5.TabIndex = 300
        '
        'lab8aTeam8
        '
        Me.lab8aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam8.Location = New System.Drawing.Point(10, 490)
        Me.lab8aTeam8.Name = "lab8aTeam8"
        Me.lab8aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam8.TabIndex = 301
        '
        'lab8aTeam7
        '
        Me.lab8aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam7.Location = New System.Drawing.Point(10, 472)
        Me.lab8aTeam7.Name = "lab8aTeam7"
        Me.lab8aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam7.TabIndex = 302
        '
        'lab8aTeam2
        '
        Me.lab8aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam2.Location = New System.Drawing.Point(10, 70)
        Me.lab8aTeam2.Name = "lab8aTeam2"
        Me.lab8aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam2.TabIndex = 303
        '
        'lab8aTeam1
        '
        Me.lab8aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab8aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab8aTeam1.Location = New System.Drawing.Point(10, 52)
        Me.lab8aTeam1.Name = "lab8aTeam1"
        Me.lab8aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab8aTeam1.TabIndex = 304
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Visible = False
        Me.PictureBox10.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox10.TabIndex = 305
        '
        'fra6aTeam
        '
        Me.fra6aTeam.Controls.Add(Me.img6alogo)
        Me.fra6aTeam.Controls.Add(Me.lab6aScore3)
        Me.fra6aTeam.Controls.Add(Me.lab6aScore4)
        Me.fra6aTeam.Controls.Add(Me.lab6aScore1)
        Me.fra6aTeam.Controls.Add(Me.lab6aScore2)
        Me.fra6aTeam.Controls.Add(Me.lab6aScore5)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam10)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam9)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam6)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam7)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam8)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam1)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam5)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam2)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam4)
        Me.fra6aTeam.Controls.Add(Me.lab6aTeam3)
        Me.fra6aTeam.Controls.Add(Me.PictureBox11)
        Me.fra6aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra6aTeam.Visible = False
        Me.fra6aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra6aTeam.Name = "fra6aTeam"
        Me.fra6aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra6aTeam.TabIndex = 306
        '
        'img6alogo
        '
        Me.img6alogo.BackColor = System.Drawing.Color.Transparent
        Me.img6alogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img6alogo.TabStop = False
        Me.img6alogo.Location = New System.Drawing.Point(830, 390)
        Me.img6alogo.Name = "img6alogo"
        Me.img6alogo.Size = New System.Drawing.Size(160, 160)
        Me.img6alogo.TabIndex = 307
        '
        'lab6aScore3
        '
        Me.lab6aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab6aScore3.ForeColor = System.Drawing.Color.White
        Me.lab6aScore3.Location = New System.Drawing.Point(162, 457)
        Me.lab6aScore3.Name = "lab6aScore3"
        Me.lab6aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab6aScore3.TabIndex = 308
        '
        'lab6aScore4
        '
        Me.lab6aScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab6aScore4.ForeColor = System.Drawing.Color.White
        Me.lab6aScore4.Location = New System.Drawing.Point(362, 271)
        Me.lab6aScore4.Name = "lab6aScore4"
        Me.lab6aScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab6aScore4.TabIndex = 309
        '
        'lab6aScore1
        '
        Me.lab6aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab6aScore1.ForeColor = System.Drawing.Color.White
        Me.lab6aScore1.Location = New System.Drawing.Point(162, 84)
        Me.lab6aScore1.Name = "lab6aScore1"
        Me.lab6aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab6aScore1.TabIndex = 310
        '
        'lab6aScore2
        '
        Me.lab6aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab6aScore2.ForeColor = System.Drawing.Color.White
        Me.lab6aScore2.Location = New System.Drawing.Point(162, 271)
        Me.lab6aScore2.Name = "lab6aScore2"
        Me.lab6aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab6aScore2.TabIndex = 311
        '
        'lab6aScore5
        '
        Me.lab6aScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab6aScore5.ForeColor = System.Drawing.Color.White
        Me.lab6aScore5.Location = New System.Drawing.Point(562, 271)
        Me.lab6aScore5.Name = "lab6aScore5"
        Me.lab6aScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab6aScore5.TabIndex = 312
        '
        'lab6aTeam10
        '
        Me.lab6aTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam10.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam10.Location = New System.Drawing.Point(410, 280)
        Me.lab6aTeam10.Name = "lab6aTeam10"
        Me.lab6aTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam10.TabIndex = 313
        '
        'lab6aTeam9
        '
        Me.lab6aTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam9.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam9.Location = New System.Drawing.Point(410, 262)
        Me.lab6aTeam9.Name = "lab6aTeam9"
        Me.lab6aTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam9.TabIndex = 314
        '
        'lab6aTeam6
        '
        Me.lab6aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam6.Location = New System.Drawing.Point(10, 466)
        Me.lab6aTeam6.Name = "lab6aTeam6"
        Me.lab6aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam6.TabIndex = 315
        '
        'lab6aTeam7
        '
        Me.lab6aTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam7.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam7.Location = New System.Drawing.Point(210, 262)
        Me.lab6aTeam7.Name = "lab6aTeam7"
        Me.lab6aTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam7.TabIndex = 316
        '
        'lab6aTeam8
        '
        Me.lab6aTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam8.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam8.Location = New System.Drawing.Point(210, 280)
        Me.lab6aTeam8.Name = "lab6aTeam8"
        Me.lab6aTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam8.TabIndex = 317
        '
        'lab6aTeam1
        '
        Me.lab6aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam1.Location = New System.Drawing.Point(10, 75)
        Me.lab6aTeam1.Name = "lab6aTeam1"
        Me.lab6aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam1.TabIndex = 318
        '
        'lab6aTeam5
        '
        Me.lab6aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam5.Location = New System.Drawing.Point(10, 448)
        Me.lab6aTeam5.Name = "lab6aTeam5"
        Me.lab6aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam5.TabIndex = 319
        '
        'lab6aTeam2
        '
        Me.lab6aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam2.Location = New System.Drawing.Point(10, 93)
        Me.lab6aTeam2.Name = "lab6aTeam2"
        Me.lab6aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam2.TabIndex = 320
        '
        'lab6aTeam4
        '
        Me.lab6aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam4.Location = New System.Drawing.Point(10, 280)
        Me.lab6aTeam4.Name = "lab6aTeam4"
        Me.lab6aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam4.TabIndex = 321
        '
        'lab6aTeam3
        '
        Me.lab6aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab6aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab6aTeam3.Location = New System.Drawing.Point(10, 262)
        Me.lab6aTeam3.Name = "lab6aTeam3"
        Me.lab6aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab6aTeam3.TabIndex = 322
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox11.TabStop = False
        Me.PictureBox11.Visible = False
        Me.PictureBox11.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox11.TabIndex = 323
        '
        'fra4aTeam
        '
        Me.fra4aTeam.Controls.Add(Me.img4alogo)
        Me.fra4aTeam.Controls.Add(Me.lab4aScore2)
        Me.fra4aTeam.Controls.Add(Me.lab4aScore1)
        Me.fra4aTeam.Controls.Add(Me.lab4aScore3)
        Me.fra4aTeam.Controls.Add(Me.lab4aTeam6)
        Me.fra4aTeam.Controls.Add(Me.lab4aTeam5)
        Me.fra4aTeam.Controls.Add(Me.lab4aTeam3)
        Me.fra4aTeam.Controls.Add(Me.lab4aTeam4)
        Me.fra4aTeam.Controls.Add(Me.lab4aTeam2)
        Me.fra4aTeam.Controls.Add(Me.lab4aTeam1)
        Me.fra4aTeam.Controls.Add(Me.PictureBox12)
        Me.fra4aTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra4aTeam.Visible = False
        Me.fra4aTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra4aTeam.Name = "fra4aTeam"
        Me.fra4aTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra4aTeam.TabIndex = 324
        '
        'img4alogo
        '
        Me.img4alogo.BackColor = System.Drawing.Color.Transparent
        Me.img4alogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img4alogo.TabStop = False
        Me.img4alogo.Location = New System.Drawing.Point(830, 390)
        Me.img4alogo.Name = "img4alogo"
        Me.img4alogo.Size = New System.Drawing.Size(160, 160)
        Me.img4alogo.TabIndex = 325
        '
        'lab4aScore2
        '
        Me.lab4aScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab4aScore2.ForeColor = System.Drawing.Color.White
        Me.lab4aScore2.Location = New System.Drawing.Point(162, 411)
        Me.lab4aScore2.Name = "lab4aScore2"
        Me.lab4aScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab4aScore2.TabIndex = 326
        '
        'lab4aScore1
        '
        Me.lab4aScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab4aScore1.ForeColor = System.Drawing.Color.White
        Me.lab4aScore1.Location = New System.Drawing.Point(162, 131)
        Me.lab4aScore1.Name = "lab4aScore1"
        Me.lab4aScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab4aScore1.TabIndex = 327
        '
        'lab4aScore3
        '
        Me.lab4aScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab4aScore3.ForeColor = System.Drawing.Color.White
        Me.lab4aScore3.Location = New System.Drawing.Point(362, 271)
        Me.lab4aScore3.Name = "lab4aScore3"
        Me.lab4aScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab4aScore3.TabIndex = 328
        '
        'lab4aTeam6
        '
        Me.lab4aTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab4aTeam6.ForeColor = System.Drawing.Color.White
        Me.lab4aTeam6.Location = New System.Drawing.Point(210, 280)
        Me.lab4aTeam6.Name = "lab4aTeam6"
        Me.lab4aTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab4aTeam6.TabIndex = 329
        '
        'lab4aTeam5
        '
        Me.lab4aTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab4aTeam5.ForeColor = System.Drawing.Color.White
        Me.lab4aTeam5.Location = New System.Drawing.Point(210, 262)
        Me.lab4aTeam5.Name = "lab4aTeam5"
        Me.lab4aTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab4aTeam5.TabIndex = 330
        '
        'lab4aTeam3
        '
        Me.lab4aTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab4aTeam3.ForeColor = System.Drawing.Color.White
        Me.lab4aTeam3.Location = New System.Drawing.Point(10, 402)
        Me.lab4aTeam3.Name = "lab4aTeam3"
        Me.lab4aTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab4aTeam3.TabIndex = 331
        '
        'lab4aTeam4
        '
        Me.lab4aTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab4aTeam4.ForeColor = System.Drawing.Color.White
        Me.lab4aTeam4.Location = New System.Drawing.Point(10, 420)
        Me.lab4aTeam4.Name = "lab4aTeam4"
        Me.lab4aTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab4aTeam4.TabIndex = 332
        '
        'lab4aTeam2
        '
        Me.lab4aTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab4aTeam2.ForeColor = System.Drawing.Color.White
        Me.lab4aTeam2.Location = New System.Drawing.Point(10, 140)
        Me.lab4aTeam2.Name = "lab4aTeam2"
        Me.lab4aTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab4aTeam2.TabIndex = 333
        '
        'lab4aTeam1
        '
        Me.lab4aTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab4aTeam1.ForeColor = System.Drawing.Color.White
        Me.lab4aTeam1.Location = New System.Drawing.Point(10, 122)
        Me.lab4aTeam1.Name = "lab4aTeam1"
        Me.lab4aTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab4aTeam1.TabIndex = 334
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.TabStop = False
        Me.PictureBox12.Visible = False
        Me.PictureBox12.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox12.TabIndex = 335
        '
        'fra8bTeam
        '
        Me.fra8bTeam.Controls.Add(Me.img8blogo)
        Me.fra8bTeam.Controls.Add(Me.lab8bScore5)
        Me.fra8bTeam.Controls.Add(Me.lab8bScore6)
        Me.fra8bTeam.Controls.Add(Me.lab8bScore3)
        Me.fra8bTeam.Controls.Add(Me.lab8bScore2)
        Me.fra8bTeam.Controls.Add(Me.lab8bScore1)
        Me.fra8bTeam.Controls.Add(Me.lab8bScore4)
        Me.fra8bTeam.Controls.Add(Me.lab8bScore7)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam14)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam13)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam10)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam11)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam12)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam6)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam9)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam5)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam4)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam3)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam2)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam1)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam8)
        Me.fra8bTeam.Controls.Add(Me.lab8bTeam7)
        Me.fra8bTeam.Controls.Add(Me.PictureBox13)
        Me.fra8bTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fra8bTeam.Visible = False
        Me.fra8bTeam.Location = New System.Drawing.Point(0, 44)
        Me.fra8bTeam.Name = "fra8bTeam"
        Me.fra8bTeam.Size = New System.Drawing.Size(1000, 560)
        Me.fra8bTeam.TabIndex = 336
        '
        'img8blogo
        '
        Me.img8blogo.BackColor = System.Drawing.Color.Transparent
        Me.img8blogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.img8blogo.TabStop = False
        Me.img8blogo.Location = New System.Drawing.Point(830, 390)
        Me.img8blogo.Name = "img8blogo"
        Me.img8blogo.Size = New System.Drawing.Size(160, 160)
        Me.img8blogo.TabIndex = 337
        '
        'lab8bScore5
        '
        Me.lab8bScore5.BackColor = System.Drawing.Color.Transparent
        Me.lab8bScore5.ForeColor = System.Drawing.Color.White
        Me.lab8bScore5.Location = New System.Drawing.Point(362, 131)
        Me.lab8bScore5.Name = "lab8bScore5"
        Me.lab8bScore5.Size = New System.Drawing.Size(36, 16)
        Me.lab8bScore5.TabIndex = 338
        '
        'lab8bScore6
        '
        Me.lab8bScore6.BackColor = System.Drawing.Color.Transparent
        Me.lab8bScore6.ForeColor = System.Drawing.Color.White
        Me.lab8bScore6.Location = New System.Drawing.Point(362, 411)
        Me.lab8bScore6.Name = "lab8bScore6"
        Me.lab8bScore6.Size = New System.Drawing.Size(36, 16)
        Me.lab8bScore6.TabIndex = 339
        '
        'lab8bScore3
        '
        Me.lab8bScore3.BackColor = System.Drawing.Color.Transparent
        Me.lab8bScore3.ForeColor = System.Drawing.Color.White
        Me.lab8bScore3.Location = New System.Drawing.Point(162, 341)
        Me.lab8bScore3.Name = "lab8bScore3"
        Me.lab8bScore3.Size = New System.Drawing.Size(36, 16)
        Me.lab8bScore3.TabIndex = 340
        '
        'lab8bScore2
        '
        Me.lab8bScore2.BackColor = System.Drawing.Color.Transparent
        Me.lab8bScore2.ForeColor = System.Drawing.Color.White
        Me.lab8bScore2.Location = New System.Drawing.Point(162, 201)
        Me.lab8bScore2.Name = "lab8bScore2"
        Me.lab8bScore2.Size = New System.Drawing.Size(36, 16)
        Me.lab8bScore2.TabIndex = 341
        '
        'lab8bScore1
        '
        Me.lab8bScore1.BackColor = System.Drawing.Color.Transparent
        Me.lab8bScore1.ForeColor = System.Drawing.Color.White
        Me.lab8bScore1.Location = New System.Drawing.Point(162, 61)
        Me.lab8bScore1.Name = "lab8bScore1"
        Me.lab8bScore1.Size = New System.Drawing.Size(36, 16)
        Me.lab8bScore1.TabIndex = 342
        '
        'lab8bScore4
        '
        Me.lab8bScore4.BackColor = System.Drawing.Color.Transparent
        Me.lab8bScore4.ForeColor = System.Drawing.Color.White
        Me.lab8bScore4.Location = New System.Drawing.Point(162, 481)
        Me.lab8bScore4.Name = "lab8bScore4"
        Me.lab8bScore4.Size = New System.Drawing.Size(36, 16)
        Me.lab8bScore4.TabIndex = 343
        '
        'lab8bScore7
        '
        Me.lab8bScore7.BackColor = System.Drawing.Color.Transparent
        Me.lab8bScore7.ForeColor = System.Drawing.Color.White
        Me.lab8bScore7.Location = New System.Drawing.Point(562, 271)
        Me.lab8bScore7.Name = "lab8bScore7"
        Me.lab8bScore7.Size = New System.Drawing.Size(36, 16)
        Me.lab8bScore7.TabIndex = 344
        '
        'lab8bTeam14
        '
        Me.lab8bTeam14.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam14.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam14.Location = New System.Drawing.Point(410, 280)
        Me.lab8bTeam14.Name = "lab8bTeam14"
        Me.lab8bTeam14.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam14.TabIndex = 345
        '
        'lab8bTeam13
        '
        Me.lab8bTeam13.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam13.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam13.Location = New System.Drawing.Point(410, 262)
        Me.lab8bTeam13.Name = "lab8bTeam13"
        Me.lab8bTeam13.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam13.TabIndex = 346
        '
        'lab8bTeam10
        '
        Me.lab8bTeam10.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam10.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam10.Location = New System.Drawing.Point(210, 140)
        Me.lab8bTeam10.Name = "lab8bTeam10"
        Me.lab8bTeam10.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam10.TabIndex = 347
        '
        'lab8bTeam11
        '
        Me.lab8bTeam11.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam11.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam11.Location = New System.Drawing.Point(210, 402)
        Me.lab8bTeam11.Name = "lab8bTeam11"
        Me.lab8bTeam11.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam11.TabIndex = 348
        '
        'lab8bTeam12
        '
        Me.lab8bTeam12.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam12.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam12.Location = New System.Drawing.Point(210, 420)
        Me.lab8bTeam12.Name = "lab8bTeam12"
        Me.lab8bTeam12.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam12.TabIndex = 349
        '
        'lab8bTeam6
        '
        Me.lab8bTeam6.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam6.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam6.Location = New System.Drawing.Point(10, 350)
        Me.lab8bTeam6.Name = "lab8bTeam6"
        Me.lab8bTeam6.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam6.TabIndex = 350
        '
        'lab8bTeam9
        '
        Me.lab8bTeam9.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam9.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam9.Location = New System.Drawing.Point(210, 122)
        Me.lab8bTeam9.Name = "lab8bTeam9"
        Me.lab8bTeam9.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam9.TabIndex = 351
        '
        'lab8bTeam5
        '
        Me.lab8bTeam5.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam5.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam5.Location = New System.Drawing.Point(10, 332)
        Me.lab8bTeam5.Name = "lab8bTeam5"
        Me.lab8bTeam5.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam5.TabIndex = 352
        '
        'lab8bTeam4
        '
        Me.lab8bTeam4.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam4.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam4.Location = New System.Drawing.Point(10, 210)
        Me.lab8bTeam4.Name = "lab8bTeam4"
        Me.lab8bTeam4.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam4.TabIndex = 353
        '
        'lab8bTeam3
        '
        Me.lab8bTeam3.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam3.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam3.Location = New System.Drawing.Point(10, 192)
        Me.lab8bTeam3.Name = "lab8bTeam3"
        Me.lab8bTeam3.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam3.TabIndex = 354
        '
        'lab8bTeam2
        '
        Me.lab8bTeam2.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam2.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam2.Location = New System.Drawing.Point(10, 70)
        Me.lab8bTeam2.Name = "lab8bTeam2"
        Me.lab8bTeam2.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam2.TabIndex = 355
        '
        'lab8bTeam1
        '
        Me.lab8bTeam1.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam1.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam1.Location = New System.Drawing.Point(10, 52)
        Me.lab8bTeam1.Name = "lab8bTeam1"
        Me.lab8bTeam1.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam1.TabIndex = 356
        '
        'lab8bTeam8
        '
        Me.lab8bTeam8.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam8.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam8.Location = New System.Drawing.Point(10, 490)
        Me.lab8bTeam8.Name = "lab8bTeam8"
        Me.lab8bTeam8.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam8.TabIndex = 357
        '
        'lab8bTeam7
        '
        Me.lab8bTeam7.BackColor = System.Drawing.Color.Transparent
        Me.lab8bTeam7.ForeColor = System.Drawing.Color.White
        Me.lab8bTeam7.Location = New System.Drawing.Point(10, 472)
        Me.lab8bTeam7.Name = "lab8bTeam7"
        Me.lab8bTeam7.Size = New System.Drawing.Size(150, 16)
        Me.lab8bTeam7.TabIndex = 358
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox13.TabStop = False
        Me.PictureBox13.Visible = False
        Me.PictureBox13.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(1, 1)
        Me.PictureBox13.TabIndex = 359
        '
        'frmTournament
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 608)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "Tournaments"
        Me.Controls.Add(Me.fra8bTeam)
        Me.Controls.Add(Me.fra4aTeam)
        Me.Controls.Add(Me.fra6aTeam)
        Me.Controls.Add(Me.fra8aTeam)
        Me.Controls.Add(Me.fra9aTeam)
        Me.Controls.Add(Me.fra9bTeam)
        Me.Controls.Add(Me.fra10aTeam)
        Me.Controls.Add(Me.fra10bTeam)
        Me.Controls.Add(Me.fra11aTeam)
        Me.Controls.Add(Me.fra12aTeam)
        Me.Controls.Add(Me.fra13aTeam)
        Me.Controls.Add(Me.cmbTournaments)
        Me.Controls.Add(Me.fraRegions)
        Me.Controls.Add(Me.fra16aTeam)
        Me.Name = "frmTournament"
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img8blogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img4alogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img6alogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img8alogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img9alogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img9blogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img10alogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img10blogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img11alogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img12alogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img13aLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.img16aLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fra16aTeam.ResumeLayout(False)
        Me.fraRegions.ResumeLayout(False)
        Me.fra13aTeam.ResumeLayout(False)
        Me.fra12aTeam.ResumeLayout(False)
        Me.fra11aTeam.ResumeLayout(False)
        Me.fra10bTeam.ResumeLayout(False)
        Me.fra10aTeam.ResumeLayout(False)
        Me.fra9bTeam.ResumeLayout(False)
        Me.fra9aTeam.ResumeLayout(False)
        Me.fra8aTeam.ResumeLayout(False)
        Me.fra6aTeam.ResumeLayout(False)
        Me.fra4aTeam.ResumeLayout(False)
        Me.fra8bTeam.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
