<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecruitCard
	Inherits LoadOnceForm
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Private Label100 As System.Windows.Forms.Label
	Private Label99 As System.Windows.Forms.Label
	Private Label98 As System.Windows.Forms.Label
	Private Label97 As System.Windows.Forms.Label
	Private CboQfr As System.Windows.Forms.ComboBox
	Private Label96 As System.Windows.Forms.Label
	Private Label95 As System.Windows.Forms.Label
	Private Label94 As System.Windows.Forms.Label
	Private Label93 As System.Windows.Forms.Label
	Private Label92 As System.Windows.Forms.Label
	Private Label91 As System.Windows.Forms.Label
	Private Label90 As System.Windows.Forms.Label
	Private rec14 As System.Windows.Forms.PictureBox
	Private rec13 As System.Windows.Forms.PictureBox
	Private rec12 As System.Windows.Forms.PictureBox
	Private rec11 As System.Windows.Forms.PictureBox
	Private rec10 As System.Windows.Forms.PictureBox
	Private rec9 As System.Windows.Forms.PictureBox
	Private rec8 As System.Windows.Forms.PictureBox
	Private rec7 As System.Windows.Forms.PictureBox
	Private Label89 As System.Windows.Forms.Label
	Private Label88 As System.Windows.Forms.Label
	Private Label86 As System.Windows.Forms.Label
	Private Label69 As System.Windows.Forms.Label
	Private Label68 As System.Windows.Forms.Label
	Private Label67 As System.Windows.Forms.Label
	Private Label66 As System.Windows.Forms.Label
	Private Label65 As System.Windows.Forms.Label
	Private Label64 As System.Windows.Forms.Label
	Private Label63 As System.Windows.Forms.Label
	Private Label62 As System.Windows.Forms.Label
	Private Label61 As System.Windows.Forms.Label
	Private Label81 As System.Windows.Forms.Label
	Private Label80 As System.Windows.Forms.Label
	Private Label70 As System.Windows.Forms.Label
	Private Label82 As System.Windows.Forms.Label
	Private Label76 As System.Windows.Forms.Label
	Private Label75 As System.Windows.Forms.Label
	Private Label74 As System.Windows.Forms.Label
	Private Label73 As System.Windows.Forms.Label
	Private TxtMainA As System.Windows.Forms.TextBox
	Private rec6 As System.Windows.Forms.PictureBox
	Private rec5 As System.Windows.Forms.PictureBox
	Private rec4 As System.Windows.Forms.PictureBox
	Private rec3 As System.Windows.Forms.PictureBox
	Private rec2 As System.Windows.Forms.PictureBox
	Private rec1 As System.Windows.Forms.PictureBox
	Private Label72 As System.Windows.Forms.Label
	Private Label71 As System.Windows.Forms.Label
	Private Label83 As System.Windows.Forms.Label
	Private LblMainQ As System.Windows.Forms.Label
	Private Label52 As System.Windows.Forms.Label
	Private Label51 As System.Windows.Forms.Label
	Private Label57 As System.Windows.Forms.Label
	Private Label56 As System.Windows.Forms.Label
	Private Label54 As System.Windows.Forms.Label
	Private Label53 As System.Windows.Forms.Label
	Private Label60 As System.Windows.Forms.Label
	Private Label59 As System.Windows.Forms.Label
	Private Label58 As System.Windows.Forms.Label
	Private Label55 As System.Windows.Forms.Label
	Private Label50 As System.Windows.Forms.Label
	Private Label49 As System.Windows.Forms.Label
	Private Label48 As System.Windows.Forms.Label
	Private Label47 As System.Windows.Forms.Label
	Private Label46 As System.Windows.Forms.Label
	Private Label45 As System.Windows.Forms.Label
	Private Label44 As System.Windows.Forms.Label
	Private Label43 As System.Windows.Forms.Label
	Private Label42 As System.Windows.Forms.Label
	Private Label41 As System.Windows.Forms.Label
	Private Label40 As System.Windows.Forms.Label
	Private Label39 As System.Windows.Forms.Label
	Private Label38 As System.Windows.Forms.Label
	Private Label37 As System.Windows.Forms.Label
	Private ImgRecruitPt As System.Windows.Forms.PictureBox
	Private Label87 As System.Windows.Forms.Label
	Private Label85 As System.Windows.Forms.Label
	Private Text1 As System.Windows.Forms.TextBox
	Private Timer1 As System.Windows.Forms.Timer
	Private _picBtns_2 As System.Windows.Forms.Panel
	Private Label84 As System.Windows.Forms.Label
	Private ImgGainCard As System.Windows.Forms.PictureBox
	Private Command1 As System.Windows.Forms.Button
	Private Command2 As System.Windows.Forms.Button
	Private Command3 As System.Windows.Forms.Button
	Private Command4 As System.Windows.Forms.Button
	Private Command5 As System.Windows.Forms.Button
	Private Command6 As System.Windows.Forms.Button
	Private Label79 As System.Windows.Forms.Label
	Private Label78 As System.Windows.Forms.Label
	Private Label77 As System.Windows.Forms.Label
	Private Label35 As System.Windows.Forms.Label
	Private Label34 As System.Windows.Forms.Label
	Private _lbl_22 As System.Windows.Forms.Label
	Private Combo1 As System.Windows.Forms.ComboBox
	Private ImgRecruitPtText As System.Windows.Forms.PictureBox
	Private Image1 As System.Windows.Forms.PictureBox
	Private Label33 As System.Windows.Forms.Label
	Private Command7 As System.Windows.Forms.Button
	Private Command8 As System.Windows.Forms.Button
	Private Command9 As System.Windows.Forms.Button
	Private Command10 As System.Windows.Forms.Button
	Private Image2 As System.Windows.Forms.PictureBox
	Private Image3 As System.Windows.Forms.PictureBox
	Private Command11 As System.Windows.Forms.Button
	Private Command12 As System.Windows.Forms.Button
	Private ImageList1 As System.Windows.Forms.ImageList
	Private Image4 As System.Windows.Forms.PictureBox
	Private Image5 As System.Windows.Forms.PictureBox
	Private Image6 As System.Windows.Forms.PictureBox
	Private _cmd_25 As System.Windows.Forms.Button
	Private _cmd_24 As System.Windows.Forms.Button
	Private _cmd_23 As System.Windows.Forms.Button
	Private _cmd_22 As System.Windows.Forms.Button
	Private _cmd_21 As System.Windows.Forms.Button
	Private _cmd_20 As System.Windows.Forms.Button
	Private _cmd_19 As System.Windows.Forms.Button
	Private _cmd_18 As System.Windows.Forms.Button
	Private _cmd_17 As System.Windows.Forms.Button
	Private _cmd_16 As System.Windows.Forms.Button
	Private _cmd_15 As System.Windows.Forms.Button
	Private _cmd_14 As System.Windows.Forms.Button
	Private _cmd_13 As System.Windows.Forms.Button
	Private _cmd_12 As System.Windows.Forms.Button
	Private _cmd_11 As System.Windows.Forms.Button
	Private _cmd_10 As System.Windows.Forms.Button
	Private _cmd_9 As System.Windows.Forms.Button
	Private _cmd_8 As System.Windows.Forms.Button
	Private _cmd_7 As System.Windows.Forms.Button
	Private _cmd_6 As System.Windows.Forms.Button
	Private _cmd_5 As System.Windows.Forms.Button
	Private _cmd_4 As System.Windows.Forms.Button
	Private _cmd_3 As System.Windows.Forms.Button
	Private _cmd_2 As System.Windows.Forms.Button
	Private Label1 As System.Windows.Forms.Label
#End Region

	Private db As DAO.Database
	Private rs As DAO.Recordset
	Private strSQL As String
	Private lngCount As Integer
	Private lngIndex As Integer
	Private intCards(5) As Short
	Private intCardCount As Short
	Private blnLoaded As Boolean
	Private intSelected As Short
	Private strCardName As String
	Private intLeft As Short
	Private intTop As Short
	Private blnChanged As Boolean
	Private lblCards() As System.Windows.Forms.Label
	Private cmdCards() As System.Windows.Forms.Button
	Private lblNames() As System.Windows.Forms.Label

	Private Declare Function HideCaret Lib "user32" (ByVal hWnd As Integer) As Integer
	Private Declare Function ShowCaret Lib "user32" (ByVal hWnd As Integer) As Integer
End Class
