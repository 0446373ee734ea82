' Adds a private Short field to the shared partial module, with Option Strict Off allowing
' implicit narrowing conversions.
Option Strict Off
Option Explicit On

Partial Module modCreatePlayers
	
	
	''' <summary>
	''' Module-level, so every procedure in each part of this partial module shares it, starting at
	''' zero.
	''' </summary>
	Private hst As Short
	
End Module
