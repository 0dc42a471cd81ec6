''' <summary>
''' The settings window. ProgramEngine fills and reads its controls; this file only joins them.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Load fills the menu, settings and mask example first, then the info rows; the replay timer
    ''' starts last, after every other step, so no tick runs against a half-filled form.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        InitializeMenu()
        ShowSettings()
        GenerateExample()
        ' Row 0 holds the program version and row 1 the rename counter, so lvInfo needs at least
        ' two items with a second column.
        lvInfo.Items(0).SubItems(1).Text = ProgramVersion
        lvInfo.Items(1).SubItems(1).Text = My.Settings.ReplaysRenamedCounter
        niTrayIcon.Visible = My.Settings.UseTrayIcon
        Me.TopMost = My.Settings.MainWindowAlwaysOnTop
        ' Starting minimized only sets the window state; whether the tray icon shows is decided
        ' separately above.
        If My.Settings.StartMinimized Then Me.WindowState = FormWindowState.Minimized
        tmrCheckReplay.Start()
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SaveSettings()
        ' Settings are saved before the form goes, and the tray icon is hidden so it does not
        ' linger in the notification area after exit.
        niTrayIcon.Visible = False
    End Sub

    Private Sub picMenu_Paint(sender As Object, e As PaintEventArgs) Handles picMenu.Paint
        DrawMainMenu(e.Graphics)
    End Sub

    Private Sub picMenu_MouseDown(sender As Object, e As MouseEventArgs) Handles picMenu.MouseDown
        ' Rows are ItemHeight pixels high from the top; the space below the last row selects nothing.
        Dim Row As Integer = e.Y \ MainMenu.ItemHeight
        If Row > MainMenu.Items.GetUpperBound(0) Then Exit Sub
        ' Every item is cleared before one is set, so exactly one row stays selected.
        For Each Item As clsMenuItem In MainMenu.Items
            Item.Selected = False
        Next
        MainMenu.Items(Row).Selected = True
        MainMenu.Items(Row).Panel.BringToFront()
        ' Invalidate raises Paint, where DrawMainMenu redraws the new highlight.
        picMenu.Invalidate()
    End Sub

    Private Sub tmrCheckReplay_Tick(sender As Object, e As EventArgs) Handles tmrCheckReplay.Tick
        ' TimerEvent runs only while auto-save is checked, but the counter is refreshed on every
        ' tick, so renames made from frmReplays show up here too.
        If chkEnableAutoSave.Checked Then TimerEvent()
        lvInfo.Items(1).SubItems(1).Text = My.Settings.ReplaysRenamedCounter
    End Sub

    Private Sub tmrGlobalHotkeys_Tick(sender As Object, e As EventArgs) Handles tmrGlobalHotkeys.Tick
        ' Both keys are polled on every tick, and And evaluates both calls; holding the keys
        ' across ticks only re-activates the already open window.
        If GetAsyncKeyState(Keys.ShiftKey) <> 0 And GetAsyncKeyState(Keys.F11) <> 0 Then ShowReplays()
    End Sub

    ''' <summary>
    ''' Handles two different click events with no parameters; opening again just brings the
    ''' existing replay window forward.
    ''' </summary>
    Private Sub ShowReplays() Handles cmdViewReplayes.Click, mnuViewReplays.Click
        frmReplays.Show()
        frmReplays.Activate()
    End Sub

    Private Sub cmdMinimize_Click(sender As Object, e As EventArgs) Handles cmdMinimize.Click
        ' Settings are saved first, and the tray choice is then read from My.Settings; with the
        ' tray, the form is hidden and comes back only through mnuShowHide.
        SaveSettings()
        niTrayIcon.Visible = My.Settings.UseTrayIcon
        If My.Settings.UseTrayIcon Then
            Me.Hide()
        Else
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    Private Sub mnuShowHide_Click(sender As Object, e As EventArgs) Handles mnuShowHide.Click
        If Me.Visible Then
            Me.Hide()
        Else
            Me.Show()
            ' The state is reset to Normal so a form that was hidden while minimized comes back
            ' usable.
            Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click, mnuExit.Click
        ' Application.Exit raises FormClosing on open forms, so settings are still saved through
        ' frmMain_FormClosing.
        Application.Exit()
    End Sub

    Private Sub cmdAbout_Click(sender As Object, e As EventArgs) Handles cmdAbout.Click
        frmAbout.ShowDialog(Me)
    End Sub

    Private Sub cmdUpdate_Click(sender As Object, e As EventArgs) Handles cmdUpdate.Click
        frmUpdater.Show()
    End Sub

    Private Sub cmdROTW_Click(sender As Object, e As EventArgs) Handles cmdROTW.Click
        frmROTW.Show()
    End Sub

    Private Sub cmdDefaultRules_Click(sender As Object, e As EventArgs) Handles cmdDefaultRules.Click
        ' GenerateExample runs after the mask is reset so the example matches it.
        txtRenameMask.Text = DefaultRenameMask
        GenerateExample()
    End Sub

    Private Sub cmdTags_Click(sender As Object, e As EventArgs) Handles cmdTags.Click
        ShowMessage("Теги маски (полная и краткая форма):" & vbCrLf & vbCrLf &
                    "%armies%, %ar% – игроки по командам (ники, теги кланов и фракции по правилам)" & vbCrLf &
                    "%gametype%, %gt% – тип игры, например 2v2" & vbCrLf &
                    "%fullgametype%, %ft% – тип игры словами, например Two vs Two" & vbCrLf &
                    "%mapname%, %mn% – название карты" & vbCrLf &
                    "%maxplayers%, %mp% – число игроков на карте" & vbCrLf &
                    "%startingcash%, %sc% – начальный капитал" & vbCrLf &
                    "%gametime%, %gm% – время окончания игры (ЧЧ-ММ)" & vbCrLf &
                    "%gamedate%, %gd% – дата игры" & vbCrLf &
                    "%mapcrc%, %mc% – CRC32 файла карты" & vbCrLf &
                    "%mapsize%, %ms% – размер файла карты" & vbCrLf &
                    "%mapofficialflag%, %mo% – Офф или Неофф" & vbCrLf &
                    "%ingamename%, %in% – внутреннее имя реплея" & vbCrLf &
                    "%patchname%, %pn% – версия игры" & vbCrLf &
                    "%patchdate%, %pd% – дата выпуска патча" & vbCrLf &
                    "%gamerate%, %gr% – рейтинг реплея" & vbCrLf &
                    "%gamemode%, %md% – режим подключения" & vbCrLf &
                    "%parsetime%, %pt% – время разбора реплея, мс" & vbCrLf &
                    "%systemuptime%, %su% – system uptime хоста",
                    "Теги", MessageBoxButtons.OK, My.Resources.Information_Mark)
    End Sub

    Private Sub chkWhatIsWhat_Click(sender As Object, e As EventArgs) Handles chkWhatIsWhat.Click
        ShowMessage("Файловый путь кладет в буфер обмена сам реплей: вставка в папке (Ctrl-V) скопирует туда файл." & vbCrLf & vbCrLf &
                    "Текстовый путь кладет в буфер только строку с путем к реплею: вставить ее можно лишь как текст.",
                    "Что есть что?", MessageBoxButtons.OK, My.Resources.Information_Mark)
    End Sub

    Private Sub cmdBrowseReplayDir_Click(sender As Object, e As EventArgs) Handles cmdBrowseReplayDir.Click
        ' On Cancel the text box keeps its previous path.
        If BrowserDialog.ShowDialog(Me) = DialogResult.OK Then txtReplayDir.Text = BrowserDialog.SelectedPath
    End Sub

    Private Sub cmdBrowseMoveAfterToDir_Click(sender As Object, e As EventArgs) Handles cmdBrowseMoveAfterToDir.Click
        If BrowserDialog.ShowDialog(Me) = DialogResult.OK Then txtMoveAfterSave.Text = BrowserDialog.SelectedPath
    End Sub

    Private Sub cmdAutoDetectReplayDir_Click(sender As Object, e As EventArgs) Handles cmdAutoDetectReplayDir.Click
        ' This overwrites whatever path was typed, without asking.
        txtReplayDir.Text = GetDefaultReplayFolder()
    End Sub

    Private Sub cmdBrowseForSound_Click(sender As Object, e As EventArgs) Handles cmdBrowseForSound.Click
        If BrowserFile.ShowDialog(Me) = DialogResult.OK Then txtNotifySound.Text = BrowserFile.FileName
    End Sub

    Private Sub cmdShowFolder_Click(sender As Object, e As EventArgs) Handles cmdShowFolder.Click
        OpenFolder(txtReplayDir.Text)
    End Sub

    Private Sub cmdOpenMoveFolder_Click(sender As Object, e As EventArgs) Handles cmdOpenMoveFolder.Click
        OpenFolder(txtMoveAfterSave.Text)
    End Sub

    Private Sub OpenFolder(ByVal FolderPath As String)
        ' A missing folder, or no file manager to open it, leaves nothing to show.
        Try
            OpenInShell(FolderPath)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmdPlay_Click(sender As Object, e As EventArgs) Handles cmdPlay.Click
        ' Plays the same completion sound that follows automatic renaming in frmReplays, as a
        ' preview.
        ItsDoneSound()
    End Sub

End Class
