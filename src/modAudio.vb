Option Strict Off
Option Explicit On
Module modAudio
    'PlaySoundFile flags (constants)
    Public Const SND_SYNC As Long = &H0 'play synchronously (default)
    Public Const SND_AYSNC As Long = &H1 'play asynchronously
    Public Const SND_NODEFAULT As Long = &H2 'silence not default, if sound not found
    Public Const SND_LOOP As Long = &H8 'loop the sound until next sndPlaySound
    Public Const SND_NOSTOP As Long = &H10 'don't stop any currently playing sound
    Public Const SND_NOWAIT As Long = &H2000 'don't wait if the driver is busy
    Public Const SND_ALIAS As Long = &H10000 'name is a WIN.INI [sounds] entry

    ''' <summary>
    ''' Paths start with a backslash because they are appended to the application directory.
    ''' </summary>
    Public Const BEEP_SOUND As String = "\audio\interface\beep.wav"
    Public Const CHIME_SOUND As String = "\audio\interface\chime.wav"
    Public Const EMAIL_SOUND As String = "\audio\interface\email.wav"
    Public Const PHONEANSWER_SOUND As String = "\audio\interface\pickup.wav"
    Public Const PHONEHANGUP_SOUND As String = "\audio\interface\hangup.wav"
    Public Const PHONEWAIT_SOUND As String = "\audio\interface\tone.wav"
    Public Const PHONERING_SOUND As String = "\audio\interface\phone.wav"

    'function that plays the sounds

    ''' <summary>
    ''' The email popup is shown before the sound setting is checked, so new mail still gets a popup
    ''' when sound is off. The sound plays asynchronously, so the call returns at once.
    ''' </summary>
    Public Sub PlayNonLoopSound(ByVal bInterrupt As Boolean, ByVal sPath As String)
        If sPath = EMAIL_SOUND Then
            ' An MDI child before it is shown: under Mono, becoming one in its Load gives it a new
            ' window where the MDI parent places it, not in the corner its Load sets, and leaves the
            ' old one standing there after it closes.
            frmEmailPopup.MdiParent = frmBackground
            frmEmailPopup.Show()
            frmEmailPopup.Focus()
        End If
        ' A g_iSound of 0 means sound is off, and no sound call is made.
        If g_iSound = 0 Then Exit Sub
        sndPlaySound(My.Application.Info.DirectoryPath & sPath, SND_AYSNC)
    End Sub

    ''' <summary>
    ''' This passes SND_AYSNC with SND_LOOP, so the file repeats until stopped and the call
    ''' returns at once.
    ''' </summary>
    Public Sub PlayLoopSound(ByVal bInterrupt As Boolean, ByVal sPath As String)
        If g_iSound = 0 Then Exit Sub
        sndPlaySound(My.Application.Info.DirectoryPath & sPath, SND_AYSNC Or SND_LOOP)
    End Sub

    Public Sub StopLoopSound()
        If g_iSound = 0 Then Exit Sub
        sndPlaySound(Nothing, SND_SYNC)
    End Sub
    Public Sub StopGameSounds()
        If g_iSound = 0 Then Exit Sub
        sndPlaySound("", SND_SYNC)
    End Sub

End Module
