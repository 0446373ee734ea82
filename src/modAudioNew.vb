''' <summary>
''' Holds relative paths to the game's sound files and plays one of them by sending MCI command
''' strings under an alias. Each path begins with a backslash, so it appends directly onto the
''' application directory. DUNK_SOUND and LAYUP_SOUND both name dunk.wav.
''' </summary>
Module modAudioNew
    Public Const AUDIENCE_SOUND As String = "\audio\interface\ambience.wav"
    Public Const AMBIENCE_SOUND As String = "\audio\ingame\ambience.wav"

    Public Const BUZZER_SOUND As String = "\audio\ingame\buzzer.wav"
    Public Const HORN_SOUND As String = "\audio\ingame\horn.wav"
    Public Const WHISTLE_SOUND As String = "\audio\ingame\whistle.wav"
    Public Const CHANT1_SOUND As String = "\audio\ingame\chant1.wav"
    Public Const CHANT2_SOUND As String = "\audio\ingame\chant2.wav"
    Public Const CHANT3_SOUND As String = "\audio\ingame\chant3.wav"
    Public Const CHANT4_SOUND As String = "\audio\ingame\chant4.wav"
    Public Const CHEERS_SOUND As String = "\audio\ingame\cheers1.wav"
    Public Const BOOS_SOUND As String = "\audio\ingame\boos1.wav"
    Public Const DUNK_SOUND As String = "\audio\ingame\dunk.wav"
    Public Const LAYUP_SOUND As String = "\audio\ingame\dunk.wav"
    Public Const MADE_SOUND As String = "\audio\ingame\made1.wav"
    Public Const MISS_SOUND As String = "\audio\ingame\miss4.wav"
    Public Const FTMADE_SOUND As String = "\audio\ingame\ftmade.wav"
    Public Const FTMISS_SOUND As String = "\audio\ingame\ftmiss.wav"
    Public Const DEFENSE_SOUND As String = "\audio\ingame\defense.wav"
    Public Const OHH_SOUND As String = "\audio\ingame\ohh.wav"



    ''' <summary>
    ''' Closing the alias before reopening it lets callers reuse one alias on every call, so
    ''' replaying a sound restarts it instead of colliding with an alias that is still open.
    ''' </summary>
    Public Sub PlayInGameNonLoopSound(ByVal bInterupt As Boolean, ByVal sPath As String, _
                                      ByVal sAlias As String)
        Dim Msg1 As String, Msg2 As String
        Dim szAlias As String
        Dim szPath As String

        szAlias = sAlias

        szPath = My.Application.Info.DirectoryPath & sPath

        ' When g_iSound is 0, the call ends before any MCI command is sent.
        If g_iSound = 0 Then    'silence
            Exit Sub
        End If

        'Stop the whistle sound if it is playing
        If (sAlias = "whistle") Then
            ' This stops only sound played through My.Computer.Audio; sounds opened through MCI
            ' keep playing.
            My.Computer.Audio.Stop()
        End If

        Msg1 = "Close " & szAlias
        'close any other files that are opened with the same alias name

        Call mciSendString(Msg1, 0, 0, 0)

        'Open the file and assign an alias name to it.
        Msg2 = "Open " & Chr(34) & szPath & Chr(34) & " alias " & szAlias

        ' The Chr(34) quotes keep a directory path that contains spaces together as a single MCI
        ' argument.
        Call mciSendString(Msg2, 0, 0, 0)

        'Start playing the file.

        Msg2 = "play " & szAlias

        Call mciSendString(Msg2, 0, 0, 0)

    End Sub


End Module
