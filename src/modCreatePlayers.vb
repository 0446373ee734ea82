Option Strict Off
Option Explicit On

Partial Module modCreatePlayers
	
	''' <summary>
	''' Module fields are single shared copies, visible across all partial files.
	''' </summary>
	Private hsr As clsPlayer
	
	Private BAAAA As String
	Private CAAA1 As Integer
	Private hss As Double
	Private hst As Short
	
End Module
