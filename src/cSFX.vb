' Plays sounds through two Windows multimedia APIs in winmm.dll: sndPlaySound for wave files and
' MCI command strings for wav, mid, mp3, cda and wma files. Each path keeps its own state field,
' m_WavPlayStatus for wave playback and intMCIStatus for MCI, and the status members read only
' these fields, never the device. On the MCI path, PlayMCI opens the file under the alias MedAls,
' and every later MCI command targets that alias. Pause, Continue and Stop check intMCIStatus
' first, so they act only after PlayMCI has set a playing state.
Imports System.Runtime.InteropServices

Public Class cSFX
#Region " dll Import info needed for .Wav files."
    Private Const SND_SYNC As Long = 0
    Friend Const SND_ASYNC As Long = 1
    Private Const SND_NODEFAULT As Long = 2
    Private Const SND_LOOP As Long = 8
    Private Const SND_NOSTOP As Long = 16
    Private Const SND_NOWAIT As Long = 8192
    Private Const SND_ALIAS As Long = 65536

    ''' <summary>
    ''' Holds a WavePlayingStatus value. LoopWave sets it to Playing, while StopLoopWave and the end
    ''' of PlayAWave set it to NotPlaying.
    ''' </summary>
    Private m_WavPlayStatus As Integer 'required to control looping to wav file...
    Public Enum WavePlayingStatus
        NoSoundFile
        Playing
        NotPlaying
    End Enum

    ''' <summary>
    ''' Options combines the SND_ constants with Or; for example, SND_LOOP Or SND_ASYNC gives 8 + 1
    ''' = 9.
    ''' </summary>
    Public Declare Auto Function sndPlaySound _
    Lib "WINMM.DLL" (ByVal FileName As String, _
    ByVal Options As Integer) As Integer
#End Region
#Region " Dll Import Info needed to play MP3 Files"
    ''' <summary>
    ''' Holds an eMCIStatus value for the device opened as MedAls. It starts at 0, which is NoFile,
    ''' and each MCI member updates it after sending its command.
    ''' </summary>
    Private intMCIStatus As Integer
    <DllImport("winmm.dll", EntryPoint:="mciSendStringA")> _
    Public Shared Function mciSendString _
    (ByVal lpstrCommand As String, _
     ByVal lpstrReturnString As String, _
     ByVal uReturnLength As Integer, _
     ByVal hwndCallback As IntPtr) _
     As Integer
    End Function
    ''' <summary>
    ''' Values count up from 0, so NoFile is the value of an unset intMCIStatus, and CheckMCIStatus
    ''' returns these numbers.
    ''' </summary>
    Public Enum eMCIStatus
        'corresponds to what MciStatus returns
        NoFile 'the default value
        Ready
        Playing
        Paused
        PlayingFromPause
        Stopped
        RewoundToStart
    End Enum
#End Region
#Region " Sub PlaylWave, Sub LoopWav and StopLoopWav"
    Public Sub New()
        m_WavPlayStatus = WavePlayingStatus.NotPlaying
    End Sub
    ''' <summary>
    ''' Returns at once, and the file keeps repeating until StopLoopWave replaces it.
    ''' </summary>
    Public Sub LoopWave(ByVal Soundfile As String)
        sndPlaySound(Soundfile, SND_LOOP Or SND_ASYNC)
        m_WavPlayStatus = WavePlayingStatus.Playing
    End Sub
    Public Sub LoopWave()
        ' Loops the "tada" sound, as the overload above loops its file.
        sndPlaySound("tada", SND_LOOP Or SND_ASYNC)
        m_WavPlayStatus = WavePlayingStatus.Playing
    End Sub
    Public Sub StopLoopWave()
        ' Playing a one-space name replaces the looping sound and so stops it, and SND_NODEFAULT
        ' keeps the system default sound from playing in its place when that name is not found.
        sndPlaySound(" ", SND_SYNC Or SND_NODEFAULT)
        m_WavPlayStatus = WavePlayingStatus.NotPlaying
    End Sub
    ''' <summary>
    ''' For MaxLoops = 3, passes 1 and 2 block the caller and pass 3 returns at once. A MaxLoops of
    ''' 0 or less runs the loop zero times, so nothing plays.
    ''' </summary>
    Public Sub PlayAWave(ByVal Soundfile As String, Optional ByVal MaxLoops As Integer = 1)
        'this will play a wave file once only or loop it  MaxLoops times 
        'default is play once...
        Dim i As Integer 'for counter
        For i = 1 To MaxLoops
            ' Each play but the last waits for its end, so it isn't cut off by the next one.
            sndPlaySound(Soundfile, If(i < MaxLoops, SND_SYNC, SND_ASYNC))
            m_WavPlayStatus = WavePlayingStatus.Playing
        Next
        m_WavPlayStatus = WavePlayingStatus.NotPlaying
    End Sub
    ''' <summary>
    ''' Gives True only for Playing and False for NotPlaying.
    ''' </summary>
    Public ReadOnly Property WaveIsLooping() As Boolean
        Get
            If m_WavPlayStatus = WavePlayingStatus.Playing Then
                Return True
            ElseIf m_WavPlayStatus = WavePlayingStatus.NotPlaying Then
                Return False
            End If
        End Get
    End Property
#End Region
#Region " Private Function TestIfExists.  Sub PlayMCI,PauseMCI, ContinueMCI, Close MCI"
    ''' <summary>
    ''' Returns True only when the name is non-empty and the file exists; the other branches fall
    ''' through to the default False. When ShowMsg is set, each outcome shows its own message box.
    ''' </summary>
    Private Function TestIfExists(ByVal filename As String, ByVal ShowMsg As Boolean) As Boolean
        'other variables and error messages used in function
        If filename = "" Then
            If ShowMsg Then MessageBox.Show("No file name passed")
        ElseIf Not System.IO.File.Exists(filename) Then
            If ShowMsg Then MessageBox.Show("Programming Error.  " & vbCrLf & "The file does not exist at that location")
        Else
            If ShowMsg Then MessageBox.Show("OK so far - File Exists at that location.")
            Return True
        End If
    End Function
    ''' <summary>
    ''' Checks the file, maps its extension to an MCI device type, opens it under MedAls and plays
    ''' it. Returns True only once Play has been sent, and False for a missing file, a failed Open
    ''' or an unknown extension.
    ''' </summary>
    Public Function PlayMCI(ByVal filename As String, Optional ByVal ShowMsg As Boolean = False) As Boolean
        If TestIfExists(filename, ShowMsg) Then
            'the following sub section would be required if changing 
            'to a different file i.e. previous file had already been played in the class
            If SoundFormat(filename) <> "NotSoundFile" Then
                ' Releases any device left open by an earlier call, so the alias MedAls can be
                ' opened again.
                mciSendString("Close all", 0, 0, 0)
                ' The quotes keep paths with spaces intact; for example, C:\a b\x.mp3 becomes:
                ' Open "C:\a b\x.mp3" Type MPEGVideo Alias MedAls.
                If mciSendString("Open """ & filename & """" & " Type " & _
                          SoundFormat(filename) & " Alias MedAls", 0, 0, 0) <> 0 Then
                    intMCIStatus = eMCIStatus.NoFile
                    Exit Function
                End If
                intMCIStatus = eMCIStatus.Ready
            End If
            ' An unknown extension returns without changing intMCIStatus.
            If SoundFormat(filename) = "NotSoundFile" Then
                If ShowMsg Then MessageBox.Show("Whoops!  Not a playable sound file.")
                Exit Function
            End If
        Else
            intMCIStatus = eMCIStatus.NoFile
            Exit Function
        End If
        mciSendString("Play MedAls", 0, 0, 0)
        intMCIStatus = eMCIStatus.Playing
        Return True
    End Function
    Public Sub PauseMCI()
        With Me
            ' Acts only from the two playing states.
            If intMCIStatus = eMCIStatus.Playing Or intMCIStatus = eMCIStatus.PlayingFromPause Then
                'if aleady paused when called, nothing will happen
                mciSendString("Pause MedAls", 0, 0, 0)
                intMCIStatus = eMCIStatus.Paused
            End If
        End With
    End Sub
    Public Sub ContinueMCI()
        With Me
            If intMCIStatus = eMCIStatus.Paused Or intMCIStatus = eMCIStatus.Stopped Then
                ' After StopMCI the alias is closed, so Play fails and the state stays Stopped.
                If mciSendString("Play MedAls", 0, 0, 0) = 0 Then intMCIStatus = eMCIStatus.PlayingFromPause
            End If
        End With
    End Sub
    ''' <summary>
    ''' Reports the last command issued here, not a state queried from MCI.
    ''' </summary>
    Public Function CheckIfPlaying() As Boolean
        With Me
            If intMCIStatus = eMCIStatus.Playing Or intMCIStatus = eMCIStatus.PlayingFromPause Then
                Return True
            Else
                Return False
            End If
        End With
    End Function
    Public Function CheckMCIStatus(Optional ByVal ShowMsg As Boolean = False) As String
        With Me
            If ShowMsg = False Then
                ' intMCIStatus is an Integer, so this gives its number, such as "3" for Paused.
                Return intMCIStatus.ToString
            Else
                Dim sMsg As String = "Your current MCIStatus is :  " & vbCrLf
                Select Case intMCIStatus
                    Case eMCIStatus.NoFile
                        Return sMsg & "No filename yet given to MCI" & _
                               " or invalid path or file used."
                    Case eMCIStatus.Ready
                        Return sMsg & "MCI Player has been passed a" & _
                               " valid filename and is Ready to Play"
                    Case eMCIStatus.Playing
                        Return sMsg & "A file is currently playing."
                    Case eMCIStatus.Paused
                        Return sMsg & "The player is currently Paused."
                    Case eMCIStatus.PlayingFromPause
                        Return sMsg & "The file has been restarted from" & _
                               " a previous Pause action."
                    Case eMCIStatus.Stopped
                        Return sMsg & "The player has been stopped and" & _
                               " does not have a file to play."
                    Case eMCIStatus.RewoundToStart
                        Return sMsg & "The player has been Rewound to the start of the file."
                    Case 7
                        Return sMsg & "The player has reached the end of the file."
                    Case Else
                        Return sMsg & "Status Not Known."
                End Select
            End If
        End With
    End Function
    ''' <summary>
    ''' Stop and then Close release the device. The Stopped state lets ContinueMCI try a Play, and
    ''' PlayMCI can open a new file.
    ''' </summary>
    Public Sub StopMCI()
        With Me
            If intMCIStatus = eMCIStatus.Playing Or intMCIStatus = eMCIStatus.PlayingFromPause Then
                mciSendString("Stop MedAls", 0, 0, 0)
                mciSendString("Close MedAls", 0, 0, 0)
                intMCIStatus = eMCIStatus.Stopped
            End If
        End With
    End Sub
    ''' <summary>
    ''' Sends the seek in any state. RewoundToStart passes none of the Pause, Continue or Stop
    ''' checks, so Replay or PlayMCI must come next.
    ''' </summary>
    Public Sub RewindToStart()
        With Me
            mciSendString("seek MedAls to start", 0, 0, 0)
            intMCIStatus = eMCIStatus.RewoundToStart
        End With
    End Sub
    ''' <summary>
    ''' Has no state check, and sets Playing only when MCI returns 0 for Play.
    ''' </summary>
    Public Sub Replay()
        'can call playMCI(filename) again, 
        'but as file is still open can just seek to the 
        'start to begin playing from the start again without calling playMCI
        mciSendString("seek MedAls to start", 0, 0, 0)
        If mciSendString("Play MedAls", 0, 0, 0) = 0 Then intMCIStatus = eMCIStatus.Playing
    End Sub
#End Region
    ''' <summary>
    ''' Extension includes the dot and is lower-cased, so ".MP3" matches ".mp3"; a file with no
    ''' extension falls to NotSoundFile. Both mp3 and wma use the MPEGVideo device type.
    ''' </summary>
    Private Function SoundFormat(ByVal FullPath As String) As String
        Dim oInfo As New System.IO.FileInfo(FullPath)
        Select Case oInfo.Extension.ToLower
            Case ".wav"
                Return "Waveaudio"
            Case ".mid"
                Return "Sequencer"
            Case ".mp3"
                Return "MPEGVideo"
            Case ".cda"
                Return "CDAudio"
            Case ".wma" 'M$ Sponsored Windows Media(tm) format
                Return "MPEGVideo"
            Case Else 'anything else causes an error
                Return "NotSoundFile"
        End Select
    End Function
End Class
