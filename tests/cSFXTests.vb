''' <summary>
''' Checks the sound helper's state flags against a wave file copied beside the test assembly. xUnit
''' gives each test a fresh instance, so each test starts from a new cSFX. Inside a test the calls
''' are order-dependent, because each assertion reads the state the previous call left behind. MCI
''' state is checked three ways at once: the status code, the playing flag and the status sentence.
''' </summary>
Public Class cSFXTests

    Private ReadOnly sfx As New cSFX()
    Private ReadOnly wav As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "DRUMROLL.wav")

    <Fact>
    Public Sub LoopingFollowsTheWaveCalls()
        sfx.LoopWave(wav)
        Assert.True(sfx.WaveIsLooping)
        sfx.StopLoopWave()
        Assert.False(sfx.WaveIsLooping)
        sfx.LoopWave(wav)
        sfx.PlayAWave(wav)
        Assert.False(sfx.WaveIsLooping)
    End Sub

    <Fact>
    Public Sub PlayMCIWithoutAFileGivesNoFile()
        ' Each pass first plays the real file, so the failing call must overwrite a live playing
        ' state. Both an empty path and a nonexistent one have to fall back to code 0.
        For Each missing As String In {"", wav & ".missing"}
            sfx.PlayMCI(wav)
            Assert.False(sfx.PlayMCI(missing))
            AssertMCI("0", False, "No filename yet given to MCI or invalid path or file used.")
        Next
    End Sub

    <Fact>
    Public Sub MCICallsFollowThePlayerState()
        Assert.True(sfx.PlayMCI(wav))
        AssertMCI("2", True, "A file is currently playing.")
        sfx.PauseMCI()
        AssertMCI("3", False, "The player is currently Paused.")
        ' Stopping from a pause leaves the status at 3 rather than 5, so only a stop from a
        ' playing or continued state reaches the stopped code.
        sfx.StopMCI()
        AssertMCI("3", False, "The player is currently Paused.")
        sfx.ContinueMCI()
        AssertMCI("4", True, "The file has been restarted from a previous Pause action.")
        sfx.StopMCI()
        AssertMCI("5", False, "The player has been stopped and does not have a file to play.")
        ' The alias is closed now, so neither can play.
        sfx.ContinueMCI()
        sfx.Replay()
        AssertMCI("5", False, "The player has been stopped and does not have a file to play.")
        ' Rewinding still moves the status to 6 after the alias is closed.
        sfx.RewindToStart()
        AssertMCI("6", False, "The player has been Rewound to the start of the file.")
        sfx.PlayMCI(wav)
        sfx.PauseMCI()
        ' Replay from a pause goes straight back to code 2 and reports playing.
        sfx.Replay()
        AssertMCI("2", True, "A file is currently playing.")
    End Sub

    ''' <summary>
    ''' The verbose form is a fixed prefix, a CRLF, then the sentence matching the code.
    ''' </summary>
    Private Sub AssertMCI(ByVal status As String, ByVal playing As Boolean, ByVal sentence As String)
        Assert.Equal(status, sfx.CheckMCIStatus())
        Assert.Equal(playing, sfx.CheckIfPlaying())
        Assert.Equal("Your current MCIStatus is :  " & vbCrLf & sentence, sfx.CheckMCIStatus(True))
    End Sub

End Class
