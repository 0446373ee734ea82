' Declares the player card form's fields (a DAO database and recordset, a data table, counters and
' flags), imports the user32 caret functions, and builds the form's controls on construction.
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DAO

Partial Public Class frmPlayerCard
	''' <summary>
	''' The window handle is passed as a 32-bit Integer.
	''' </summary>
	Private Declare Function HideCaret Lib "user32" (ByVal hWnd As Integer) As Integer
	Private Declare Function ShowCaret Lib "user32" (ByVal hWnd As Integer) As Integer
	Private db As DAO.Database
	Private rsSeason As DAO.Recordset
	Private cwq As Integer
	Private cwr As Integer
	Private cwv As Double
	Private cww As Boolean
	Private BA0AA(3) As Short
	Private CA0A1 As Short
	Private cwz As Short
	Private cxa As New DataTable

	''' <summary>
	''' InitializeComponent runs first so the form's controls exist before other code uses them.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub
End Class
