Imports EvdeLix

Public Class PlayerTests
    <Fact>
    Public Sub PlayStartsTheGameWithTheReplayAndStopEndsIt()
        ' The game stand-in registers itself as the installed game, as the game's installer would.
        Dim Game As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/generals/bin/generals.exe"))
        ' Waiting for the "-install" run to exit ensures that step is finished before PlayReplay
        ' looks for the game.
        Process.Start(Game, "-install").WaitForExit()
        Dim Replay As String = ReplayFile.Write(ReplayFile.NewFolder(), "a.rep")
        ' The "Playing" check right after PlayReplay depends on immediate start, and turning off
        ' close-after-stop keeps the window open for the "Ready" check.
        EvdeLix.My.MySettings.Default.Player_StartPlayImmediatly = True
        EvdeLix.My.MySettings.Default.Player_CloseAfterStop = False

        Dim Player As frmPlayer = ReplayEngine.PlayReplay(Replay)
        Assert.Equal("Playing", Player.lblStatus.Text)
        Dim Copy As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Command and Conquer Generals Zero Hour Data", "Replays", "!.rep")
        ' Comparing bytes shows the copy under "!.rep" in the game's replay folder is exact.
        Assert.Equal(File.ReadAllBytes(Replay), File.ReadAllBytes(Copy))
        ' The game process starts in the background, so the test polls by process name until it
        ' appears and, after CloseTheGame, until none is left.
        Assert.True(ReplayFile.WaitFor(Function() Process.GetProcessesByName("generals").Length > 0))
        Player.CloseTheGame()
        Assert.True(ReplayFile.WaitFor(Function() Process.GetProcessesByName("generals").Length = 0))
        Assert.Equal("Ready", Player.lblStatus.Text)
        Player.Close()
    End Sub
End Class
