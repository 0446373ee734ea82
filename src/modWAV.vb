Module modWAV
    ''' <summary>
    ''' PlaySound and PlaySoundA both bind to the PlaySoundA entry in winmm.dll. A nonzero return
    ''' means the sound was started.
    ''' </summary>
    Public Declare Function PlaySound Lib "winmm.dll" Alias "PlaySoundA" (ByVal lpszName As String, _
                                    ByVal hModule As Integer, _
                                    ByVal dwFlags As Integer) As Integer
    Public Declare Function PlaySoundA Lib "winmm.dll" (ByVal lpszName As String, _
                                    ByVal hModule As Integer, _
                                    ByVal dwFlags As Integer) As Integer

    'This Alias Lets You PlaySound Anywhere In The Code .Rather Than PlaySoundA.
    ' Once This Is Declared. You Don't Need To Declare It Again On The Form Its Self.

    'flags For lpszName And uFlags Paramiter

    Public Const SND_ALIAS = &H10000 'name is a WIN.INI [sounds] entry
    ''' <summary>
    ''' Equals SND_ALIAS plus &amp;H100000, so it carries the SND_ALIAS bit too.
    ''' </summary>
    Public Const SND_ALIAS_ID = &H110000 'name is a WIN.INI [sounds] entry identifier
    Public Const SND_APPLICATION = &H80               'look for application specific association
    Public Const SND_ASYNC = &H1 'Play Async
    Public Const SND_FILENAME = &H20000 'Name Is A File Name
    Public Const SND_LOOP = &H8 'Continuious Loop
    Public Const SND_MEMORY = &H4 'lpszSoundName points to a memory file
    Public Const SND_NODEFAULT = &H2 'Silence If The Sound Is Not Found
    Public Const SND_NOSTOP = &H10
    Public Const SND_NOWAIT = &H2000
    Public Const SND_PURGE = &H40               'purge non-static events for task
    ''' <summary>
    ''' Contains the SND_MEMORY bit &amp;H4 as well as &amp;H40000.
    ''' </summary>
    Public Const SND_RESOURCE = &H40004             'name is a resource name or atom
    ''' <summary>
    ''' Zero, so Or-ing it into other flags changes nothing. Playing is synchronous whenever
    ''' SND_ASYNC is absent.
    ''' </summary>
    Public Const SND_SYNC = &H0 'Wait For End Of Sound Before Moving On

End Module
