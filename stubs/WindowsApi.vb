' Stand-ins for the Windows DLL calls that the program makes (winmm.dll sound, shell32.dll ShellExecute).
' Those DLLs do not exist under Mono, so a call through their Declare statements throws. Sound is a
' device: these play nothing. ShellExecute opened the web store in the browser; here there is no browser
' or network, so it opens nothing.
Public Module WindowsApi

    ''' <summary>winmm sndPlaySound: plays nothing, reports success.</summary>
    Public Function sndPlaySound(ByVal FileName As String, ByVal Options As Integer) As Integer
        Return 1
    End Function

    ''' <summary>winmm mciSendString: plays nothing, reports success (0).</summary>
    Public Function mciSendString(ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
        Return 0
    End Function

    ''' <summary>shell32 ShellExecute: opens nothing; 0 is the "out of resources" answer.</summary>
    Public Function ShellExecute(ByVal hWnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Return 0
    End Function

End Module
