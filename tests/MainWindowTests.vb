Imports EvdeLix
Imports Microsoft.Win32

Public Class MainWindowTests
    ''' <summary>
    ''' Each test class instance gets its own new temporary folder from NewFolder, so replays
    ''' written by one test never appear in a folder another test is watching.
    ''' </summary>
    Private ReadOnly Folder As String = ReplayFile.NewFolder()
    Private ReadOnly Replays As String = Path.Combine(Folder, "Replays")

    Public Sub New()
        ' Clan tags are loaded before any form reads a replay, since nick splitting depends on
        ' them; the Replays subfolder must exist before a test points txtReplayDir at it.
        ProgramEngine.LoadClanTags()
        Directory.CreateDirectory(Replays)
    End Sub

    ''' <summary>
    ''' The main window as the program opens it: the default instance, after its Load.
    ''' </summary>
    Private Shared Function OpenMainWindow() As frmMain
        ' Reading the My.Forms default instance creates the form on first use, and Show then runs
        ' its Load, which is where the reopened window in SettingsAreKeptForTheNextStart gets its
        ' saved values.
        Dim Window As frmMain = EvdeLix.My.MyProject.Forms.frmMain
        Window.Show()
        Return Window
    End Function

    <Fact>
    Public Sub SettingsAreKeptForTheNextStart()
        Dim Window As frmMain = OpenMainWindow()
        ' Both options are read first and then flipped, so the test works from either starting
        ' state and still proves a change was kept.
        Dim DayOfWeek As Boolean = Window.tvRenameOptions.Nodes("ndDayOfWeek").Checked
        Dim AddPlus As Boolean = Window.tvRenameOptions.Nodes("ndPlayersNicks").Nodes("ndAddPlus").Checked
        Window.tvRenameOptions.Nodes("ndDayOfWeek").Checked = Not DayOfWeek
        Window.tvRenameOptions.Nodes("ndPlayersNicks").Nodes("ndAddPlus").Checked = Not AddPlus
        Window.txtRenameMask.Text = "%mn% %gt%"
        Window.udMinReplaySize.Value = 33
        Window.optSaveOnHotkey.Checked = True
        ' The hotkey is stored through Tag; only after the reload is Text checked, where "F9"
        ' shows the stored key is shown again by name.
        Window.txtHotkey.Tag = Keys.F9
        Window.chkAutoRun.Checked = True
        Window.chkRepFiles.Checked = True
        ' Closing the window is the step that stores the settings and applies the autorun and .rep
        ' association choices, as the two registry asserts that follow show.
        Window.Close()
        Assert.Equal("""" & Application.ExecutablePath & """", Registry.GetValue("HKEY_CURRENT_USER\" & ProgramEngine.AutorunKey, "EvdeLix .NET", Nothing))
        Assert.Equal("EvdeLix File Assoc", Registry.GetValue("HKEY_CLASSES_ROOT\.rep", "", Nothing))

        ' Reload drops the cached setting values, so the reopened window shows what was persisted
        ' rather than what is still in memory.
        EvdeLix.My.MySettings.Default.Reload()
        Window = OpenMainWindow()
        Assert.Equal(Not DayOfWeek, Window.tvRenameOptions.Nodes("ndDayOfWeek").Checked)
        Assert.Equal(Not AddPlus, Window.tvRenameOptions.Nodes("ndPlayersNicks").Nodes("ndAddPlus").Checked)
        Assert.Equal("%mn% %gt%", Window.txtRenameMask.Text)
        Assert.Equal(33D, Window.udMinReplaySize.Value)
        Assert.True(Window.optSaveOnHotkey.Checked And Not Window.optSaveAutomatic.Checked)
        Assert.Equal("F9", Window.txtHotkey.Text)
        Assert.True(Window.chkAutoRun.Checked And Window.chkRepFiles.Checked)
        ' Unchecking both and closing again must remove the autorun value and the whole .rep key,
        ' which the two Null asserts check.
        Window.chkAutoRun.Checked = False
        Window.chkRepFiles.Checked = False
        Window.Close()
        Assert.Null(Registry.GetValue("HKEY_CURRENT_USER\" & ProgramEngine.AutorunKey, "EvdeLix .NET", Nothing))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(".rep"))
    End Sub

    <Fact>
    Public Sub AutosaveRenamesAndMovesANewReplay()
        Dim Sorted As String = Path.Combine(Folder, "Sorted")
        Directory.CreateDirectory(Sorted)
        Dim Window As frmMain = OpenMainWindow()
        Window.chkEnableAutoSave.Checked = True
        Window.optSaveAutomatic.Checked = True
        Window.txtReplayDir.Text = Replays
        Window.txtRenameMask.Text = "%gt% %mn%"
        Window.chkRenameSizeCheck.Checked = True
        ' The first replay, written with the default padding, must stay below this limit, while
        ' the one written with Padding 2000 passes it.
        Window.udMinReplaySize.Value = 1
        Window.chkUseAdvancedMove.Checked = True
        Window.txtMoveAfterSave.Text = Sorted
        Window.chkMoveToAdvFolders.Checked = True
        Window.txtMoveAfterSaveMask.Text = "%mn%"
        Window.chkCopyPath.Checked = True
        Window.optCopyTextPath.Checked = True
        Window.chkNotifyWhenDone.Checked = False
        Window.cmdMinimize.PerformClick()

        Dim NewReplay As String = ReplayFile.Write(Replays, ProgramEngine.DefaultReplayName)
        ' WaitFor returns False when the file still exists after 1.5 seconds, so this assert shows
        ' the small replay was left in place.
        Assert.False(ReplayFile.WaitFor(Function() Not File.Exists(NewReplay), 1.5), "a replay under the size limit stays")
        ' Writing the same name again replaces the small replay with a larger one, which is then
        ' picked up.
        ReplayFile.Write(Replays, ProgramEngine.DefaultReplayName, Padding:=2000)
        ' The folder mask "%mn%" gives the "Alpine Assault" subfolder, and the rename mask "%gt%
        ' %mn%" gives "1v2 Alpine Assault" for two humans against one bot.
        Dim Renamed As String = Path.Combine(Sorted, "Alpine Assault", "1v2 Alpine Assault.rep")
        Assert.True(ReplayFile.WaitFor(Function() File.Exists(Renamed), 2))
        Assert.False(File.Exists(NewReplay))
        ' With the text option of copy-path chosen, the clipboard holds the full final path of the
        ' moved replay.
        Assert.Equal(Renamed, Clipboard.GetText())
        Window.Close()
    End Sub

    <Fact>
    Public Sub HotkeyModeRenamesOnlyWhileTheKeyIsHeld()
        ' The form is taken without Show, and TimerEvent is called by the test itself, so each
        ' tick happens exactly where the test needs it.
        Dim Window As frmMain = EvdeLix.My.MyProject.Forms.frmMain
        Window.txtReplayDir.Text = Replays
        Window.txtRenameMask.Text = "%mn%"
        Window.optSaveOnHotkey.Checked = True
        Window.txtHotkey.Tag = Keys.NumPad0
        Window.chkHotkeyAlt.Checked = False
        Window.chkHotkeyControl.Checked = False
        Window.chkHotkeyShift.Checked = False
        Window.chkUseAdvancedMove.Checked = False
        Window.chkNotifyWhenDone.Checked = False
        ProgramEngine.SaveSettings()

        Dim NewReplay As String = ReplayFile.Write(Replays, ProgramEngine.DefaultReplayName, Padding:=20000)
        ' On a tick while the key is not held, the replay must stay as it is.
        ProgramEngine.TimerEvent()
        Assert.True(File.Exists(NewReplay))
        ' The key press runs in an external process and is awaited, so the key is down before the
        ' next tick; Finally releases it even if TimerEvent throws, so no key stays pressed for
        ' later tests.
        Process.Start("xdotool", "keydown KP_0").WaitForExit()
        Try
            ProgramEngine.TimerEvent()
        Finally
            Process.Start("xdotool", "keyup KP_0").WaitForExit()
        End Try
        Assert.False(File.Exists(NewReplay))
        ' With advanced move off, the renamed replay stays in Replays, named by the "%mn%" mask.
        Assert.True(File.Exists(Path.Combine(Replays, "Alpine Assault.rep")))
    End Sub
End Class
