' A small form that plays one replay file given to its constructor. On play, it writes a mod
' archive from the app resources into the user's game data folder under My Documents. It then
' copies the replay into that folder's Replays subfolder under a fixed name and starts the game
' executable found through the registry install path. The stop button, a polled Ctrl+Alt+X hotkey
' and closing the form all call CloseTheGame, which kills the game processes by name. Three
' picture boxes act as round buttons, shaded by drawing straight onto them.
Imports System.IO, System.Text, System.Drawing.Drawing2D
Imports Microsoft.Win32

Public Class frmPlayer
    Dim ReplayPath As String
    Const ModName As String = "ReplayPlayer.big", CommandLine As String = "-quickstart -mod ReplayPlayer.big", TheFirstReplay As String = "!.rep"
    Public Sub New(ByVal ReplayPath As String)
        InitializeComponent()

        Me.Text = "Replay Player® > " & Path.GetFileName(ReplayPath)

        Me.ReplayPath = ReplayPath

        lblStatus.Text = "Ready"
        Me.Left = 25
        ' Keeps the bottom edge 55 pixels above the screen bottom; on a 1080-pixel screen a
        ' 200-pixel-high form gets Top = 825.
        Me.Top = Screen.PrimaryScreen.Bounds.Height - Me.Height - 25 - 30
    End Sub
    Private Sub frmPlayer_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Passing True stops CloseTheGame from calling Me.Close again on a form that is already
        ' closing.
        CloseTheGame(True)
    End Sub

    Private Sub frmPlayer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Each pixel row gets its own pen whose green and blue rise with the row index, giving a
        ' vertical gradient.
        For I As Integer = 0 To Me.Height
            Using LinePen As New Pen(Color.FromArgb(0, I, 50 + I))
                e.Graphics.DrawLine(LinePen, 0, I, Me.Width, I)
            End Using
        Next
    End Sub
    Private Sub PlayReplay(ByVal ReplaySrcPath As String)
        Try
            'alloc paths
            Dim ModPath As String = Path.Combine(My.Computer.FileSystem.SpecialDirectories.MyDocuments, "Command and Conquer Generals Zero Hour Data")
            If ModPath Is Nothing Then Throw New Exception("Cannot allocate My Documents folder. Tell John Doe about that")

            Dim InstPath As String
            ' The ?. operator yields Nothing when a key is missing, so If falls back to the
            ' Wow6432Node key, which 32-bit installs on 64-bit Windows use.
            InstPath = If(My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Electronic Arts\EA Games\Command and Conquer Generals Zero Hour", False)?.GetValue("InstallPath"), My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\Electronic Arts\EA Games\Command and Conquer Generals Zero Hour", False)?.GetValue("InstallPath"))
            If InstPath Is Nothing Then Throw New Exception("Cannot allocate ZH game folder. Tell John Doe about that")

            'writing the menu
            File.WriteAllBytes(Path.Combine(ModPath, ModName), My.Resources.ReplayPlayer)

            'copying the replay
            ModPath = Path.Combine(ModPath, "Replays")
            If Not Directory.Exists(ModPath) Then Directory.CreateDirectory(ModPath)

            ' A fixed target name means each play overwrites the last copied replay instead of
            ' piling up files.
            ModPath = Path.Combine(ModPath, TheFirstReplay)
            File.Copy(ReplaySrcPath, ModPath, True)

            'run zero hour
            InstPath = Path.Combine(InstPath, "generals.exe")

            lblStatus.Text = "Playing"
            ' " -win" is appended to the fixed switches only when the windowed-mode setting is on.
            Process.Start(InstPath, CommandLine & If(My.Settings.Player_RunGameInWindow, " -win", ""))
        Catch ex As Exception
            ShowMessage(ex.Message, "Playback error", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
        End Try
    End Sub
    Private Sub tmrPlayerHotkeys_Tick(sender As System.Object, e As System.EventArgs) Handles tmrPlayerHotkeys.Tick
        'press ctrl, alt and X to close game
        If GetAsyncKeyState(Keys.X) And GetAsyncKeyState(Keys.ControlKey) And GetAsyncKeyState(Keys.Menu) And My.Settings.Player_UseCloseHotkey Then CloseTheGame()
    End Sub
    Public Sub CloseTheGame(Optional ByVal Closing As Boolean = False)
        lblStatus.Text = "Closing the game"
        Try
            ' GetProcessesByName takes names without the .exe extension; finding no match just
            ' gives an empty array.
            For Each proc As Process In Process.GetProcessesByName("game.dat")
                proc.Kill()
                proc.Dispose()
            Next
            For Each proc As Process In Process.GetProcessesByName("generals")
                proc.Kill()
                proc.Dispose()
            Next

            ' A window that is already closing is not closed again.
            If My.Settings.Player_CloseAfterStop And Not Closing Then Me.Close()
            lblStatus.Text = "Ready"
        Catch ex As Exception
            ShowMessage(ex.Message, "Closing game error", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
        End Try
    End Sub

    Private Sub NiceButton_MouseDown(ByVal sender As PictureBox, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStop.MouseDown, picPlay.MouseDown, picInfo.MouseDown
        ''nice graphics
        sender.Refresh()
        ' Hit test for a round button: shade only if the press lies within the mean radius of the
        ' centre. On a 40x40 box the radius is 20, so a press at (35,35), about 21.2 away, is not
        ' shaded.
        If (Math.Sqrt((e.X - sender.Width / 2) ^ 2 + (e.Y - sender.Height / 2) ^ 2)) <= (sender.Width + sender.Height) / 4 Then
            ' Drawing through CreateGraphics does not last; the next Refresh or repaint wipes it,
            ' which is how MouseUp and MouseLeave remove the shading.
            Using g As Graphics = sender.CreateGraphics, Shade As New SolidBrush(Color.FromArgb(120, Color.Black))
                g.FillEllipse(Shade, New Rectangle(2, 0, sender.Width - 4, sender.Height - 2))
            End Using
        End If
    End Sub
    Private Sub NiceButton_MouseEnter(ByVal sender As PictureBox, ByVal e As System.EventArgs) Handles picStop.MouseEnter, picPlay.MouseEnter, picInfo.MouseEnter
        sender.Refresh()
        Using g As Graphics = sender.CreateGraphics, Shade As New SolidBrush(Color.FromArgb(80, Color.White))
            g.FillEllipse(Shade, New Rectangle(2, 0, sender.Width - 4, sender.Height - 2))
        End Using
    End Sub
    Private Sub NiceButton_MouseLeave(ByVal sender As PictureBox, ByVal e As System.EventArgs) Handles picStop.MouseLeave, picPlay.MouseLeave, picInfo.MouseLeave
        sender.Refresh()
    End Sub
    Private Sub NiceButton_MouseUp(ByVal sender As PictureBox, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStop.MouseUp, picPlay.MouseUp, picInfo.MouseUp
        sender.Refresh()
    End Sub
    Private Sub NiceButton_Click(ByVal sender As PictureBox, ByVal e As System.EventArgs) Handles picStop.Click, picPlay.Click, picInfo.Click
        If sender Is picStop Then CloseTheGame()
        If sender Is picInfo Then ShowReplayInfo(ReplayPath)
        If sender Is picPlay Then
            lblStatus.Text = "Loading"
            PlayReplay(ReplayPath)
            ' The hotkey timer starts polling only after the first play request.
            tmrPlayerHotkeys.Enabled = True
        End If
    End Sub

    Private Sub frmPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Reuses the click handler to start playback at once; the handler never reads e, so
        ' Nothing is accepted.
        If My.Settings.Player_StartPlayImmediatly Then NiceButton_Click(picPlay, Nothing)
    End Sub

    Private Sub picInfo_MouseMove(sender As System.Windows.Forms.PictureBox, e As System.Windows.Forms.MouseEventArgs) Handles picInfo.MouseMove, picStop.MouseMove, picPlay.MouseMove
    End Sub
End Class
