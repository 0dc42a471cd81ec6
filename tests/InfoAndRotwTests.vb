Imports EvdeLix

Public Class InfoAndRotwTests
    <Fact>
    Public Sub SelectedDetailsRowsAreCopied()
        ProgramEngine.LoadClanTags()
        Dim Info As frmInfo = ReplayEngine.ShowReplayInfo(ReplayFile.Write(ReplayFile.NewFolder(), "a.rep"))
        ' Copy stays disabled until a row is selected; selecting rows 0 and 2 enables it.
        Assert.False(Info.cmdCopy.Enabled)
        Info.lvInfo.Items(0).Selected = True
        Info.lvInfo.Items(2).Selected = True
        Assert.True(Info.cmdCopy.Enabled)
        Info.cmdCopy.PerformClick()
        ' Only the selected rows 0 and 2 are copied. Each is written as its name, a tab and its
        ' value, and each ends with a newline.
        Assert.Equal("Версия игры" & vbTab & "1.04" & vbCrLf & "Имя карты" & vbTab & "Alpine Assault (2)" & vbCrLf, Clipboard.GetText())
        Info.Close()
    End Sub

    <Fact>
    Public Sub LoadListViewGroupsReplaysByOwner()
        Dim Week As New frmROTW
        Week.LoadListView({New clsReplay With {.Owner = "Alpha", .GameInfo = "Game1"}, New clsReplay With {.Owner = "Bravo", .GameInfo = "Game2"},
                           New clsReplay With {.Owner = "Alpha", .GameInfo = "Game3"}})
        ' Three replays from two owners give two groups. The groups follow the order in which
        ' owners first appear, so the second Alpha replay joins the existing group.
        Assert.Equal({"Повторы Alpha", "Повторы Bravo"}, Week.lvReplays.Groups.Cast(Of ListViewGroup)().Select(Function(Group) Group.Header))
        ' The group is found by the owner name as its key, and its rows keep the input order.
        Assert.Equal({"Game1", "Game3"}, Week.lvReplays.Groups("Alpha").Items.Cast(Of ListViewItem)().Select(Function(Row) Row.Text))
        Week.Dispose()
    End Sub
End Class
