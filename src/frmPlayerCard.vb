Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DAO

Partial Public Class frmPlayerCard
	''' <summary>
	''' Caret hides are counted; each HideCaret needs a matching ShowCaret before the caret
	''' reappears.
	''' </summary>
	Private Declare Function HideCaret Lib "user32" (ByVal hWnd As Integer) As Integer
	Private Declare Function ShowCaret Lib "user32" (ByVal hWnd As Integer) As Integer
	Private CHAA1 As DAO.Database
	Private cwp As DAO.Recordset
	Private cwq As Integer
	Private cwr As Integer
	Private cws As Short
	Private cwt As Boolean
	Private cwu As Integer
	Private cwv As Double
	Private cww As Boolean
	Private cwx As String
	Private cwy As Short
	Private BA0AA(3) As Short
	Private CA0A1 As Short
	Private cwz As Short
	Private cxa As New DataTable
	Private cxb As New DataTable

	''' <summary>
	''' These arrays stay Nothing until assigned.
	''' </summary>
	Private cxc() As PictureBox
	Private cxd() As Label
	Private cxe() As PictureBox
	Private cxf() As Label
	Private cxg() As PictureBox
	Private cxh() As Label
	Private cxi() As Button
	Private B00AA() As Label
	Private C00A1() As Label

	''' <summary>
	''' Designer controls are Nothing until InitializeComponent runs.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
