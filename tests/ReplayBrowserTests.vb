Imports EvdeLix

Public Class ReplayBrowserTests
    Private ReadOnly Folder As String = ReplayFile.NewFolder()

    Public Sub New()
        ProgramEngine.LoadClanTags()
        ReplayFile.Write(Folder, "Game one.rep")
        ' The second replay has another map and only two human slots, so its map column differs
        ' from the first.
        ReplayFile.Write(Folder, "Game two.rep", "maps/tournament desert", "HAlpha,C0A80001,8088,FT,3,2,-1,0,1:HDelta,C0A80002,8088,FT,4,4,-1,1,1:X")
    End Sub

    ''' <summary>
    ''' The browser as "Обзор реплеев" opens it, on the replay folder typed in the main window.
    ''' </summary>
    Private Function OpenBrowser() As frmReplays
        ' The browser takes its starting folder from the main window's replay folder box, so the
        ' box is filled before the browser is created.
        EvdeLix.My.MyProject.Forms.frmMain.txtReplayDir.Text = Folder
        ' Clearing the default instance makes the next access build a new browser whose Load opens
        ' on this test's folder.
        EvdeLix.My.MyProject.Forms.frmReplays = Nothing
        Dim Browser As frmReplays = EvdeLix.My.MyProject.Forms.frmReplays
        Browser.Show()
        Return Browser
    End Function

    Private Shared Function Item(ByVal Browser As frmReplays, ByVal Name As String) As ListViewItem
        ' Single throws when no row, or more than one row, has the name, so a missing or
        ' duplicated listing fails here.
        Return Browser.lvReplays.Items.Cast(Of ListViewItem)().Single(Function(Row) Row.Text = Name)
    End Function

    <Fact>
    Public Sub OpensOnTheReplayFolderAndShowsTheSelectedReplay()
        Dim Browser As frmReplays = OpenBrowser()
        Assert.Equal(Folder, Browser.tvFolders.SelectedNode.FullPath)
        Assert.Equal(2, Browser.lvReplays.Items.Count)
        ' SubItems(1) holds the factions line and SubItems(2) the title-cased map name with its
        ' player count in parentheses.
        Assert.Equal("AFG vs Tox vChina", Item(Browser, "Game one").SubItems(1).Text)
        Assert.Equal("Tournament Desert (2)", Item(Browser, "Game two").SubItems(2).Text)
        Item(Browser, "Game one").Selected = True
        Assert.Equal({"[Clan1]Alpha", "Bravo", "Easy Bot"}, Browser.lvPlayers.Items.Cast(Of ListViewItem)().Select(Function(Row) Row.SubItems(1).Text))
        Assert.Equal("1v2", Browser.tsLabelGameType.Text)
        ' The written end time is 754 seconds after the start, which is 12 minutes and 34 seconds.
        Assert.Equal("Время игры: 12 минут, 34 секунды", Browser.tsLabelGameTime.Text)
        ' A path with a trailing separator must still select the same node, whose FullPath has no
        ' separator at the end.
        Browser.RefreshExplorer(Folder & Path.DirectorySeparatorChar)
        Assert.Equal(Folder, Browser.tvFolders.SelectedNode.FullPath)
        Browser.Close()
    End Sub

    <Fact>
    Public Sub RenamesDistributesAndPastesReplays()
        Dim Sorted As String = ReplayFile.NewFolder(), Other As String = ReplayFile.NewFolder()
        With EvdeLix.My.MySettings.Default
            .Autosave_Mask = "%mn% %gt%"
            .MoveTo_UseAdvanced_Flag = True
            .MoveTo_TheFolder_Path = Sorted
            .MoveTo_AdvFolders_Flag = True
            .MoveTo_AdvFolders_Mask = "%gt%"
        End With
        Dim Browser As frmReplays = OpenBrowser()
        Item(Browser, "Game one").Selected = True
        ' With the mask "%mn% %gt%" the replay becomes "Alpine Assault 1v2", and its row is
        ' renamed in place and stays selected.
        Browser.mnuRenameAutomatic.PerformClick()
        ' The browser's rename keeps the replay in its folder, whatever the move settings say.
        Assert.True(File.Exists(Path.Combine(Folder, "Alpine Assault 1v2.rep")))
        Assert.Equal("Alpine Assault 1v2", Browser.lvReplays.SelectedItems(0).Text)
        ' Distributing moves it, into a folder named by the folder mask.
        Browser.mnuAdvMove.PerformClick()
        ' The folder mask "%gt%" gives the "1v2" subfolder under Sorted; the moved replay leaves
        ' the list while the tree stays on Folder.
        Assert.True(File.Exists(Path.Combine(Sorted, "1v2", "Alpine Assault 1v2.rep")))
        Assert.Equal(Folder, Browser.tvFolders.SelectedNode.FullPath)
        Assert.Equal({"Game two"}, Browser.lvReplays.Items.Cast(Of ListViewItem)().Select(Function(Row) Row.Text))

        Item(Browser, "Game two").Selected = True
        Browser.mnuCopy.PerformClick()
        ' After the copy, the browser moves to the other folder, so the paste lands there and the
        ' list then shows only the pasted replay.
        Browser.RefreshExplorer(Other)
        Browser.mnuPaste.PerformClick()
        Assert.True(File.Exists(Path.Combine(Other, "Game two.rep")))
        Assert.Equal({"Game two"}, Browser.lvReplays.Items.Cast(Of ListViewItem)().Select(Function(Row) Row.Text))
        Browser.Close()
    End Sub
End Class
