Partial Public Class frmReplays
    Inherits System.Windows.Forms.Form

    Private Sub frmReplays_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Save Replays State and Size; a minimized window keeps the ones saved before
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        My.Settings.ReplayViewer_State = Me.WindowState
        My.Settings.ReplayViewer_Size = Me.Size
    End Sub

    Private Sub frmReplays_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FullPath joins the folder nodes into a path of this platform.
        tvFolders.PathSeparator = IO.Path.DirectorySeparatorChar
        ' Restore Replays State and Size
        Me.WindowState = My.Settings.ReplayViewer_State
        Me.Size = My.Settings.ReplayViewer_Size
        ' When Loading Replays, Display the window
        Me.Show()
        ' The refresh runs before the toggle check and the selection update, so both of them work
        ' on the list as it stands after loading.
        TryRefreshToDefault()
        CheckOutToggles()
        ' Called directly once the list is filled, so anything shown for the selection matches the
        ' list from the start. It gets Nothing for both arguments, so that handler must never read
        ' sender or e.
        lvReplays_SelectedIndexChanged(Nothing, Nothing)
    End Sub


End Class
