' Handles actions on the replays selected in lvReplays: copying, pasting, deleting, rating,
' playing, showing info, opening the folder in the shell, sorting files into folders, and a whois
' lookup for a player's IP. Every replay path is built from the selected tree node's FullPath, the
' item text and ".rep", so the node path must be the real directory and the item text the file
' name without its extension. After a change, handlers reload the view through ShowGameInfo,
' FillTheListView or RefreshExplorer. Errors are caught: several handlers drop them silently,
' while paste and sorting ask whether to retry.
Imports System.IO



Partial Public Class frmReplays
    Inherits System.Windows.Forms.Form

    '#################################################
    ' Этот раздел 'frmReplays.vb' содержит функции 
    ' окна просмотра реплеев
    '#################################################


    '----[ Переменные ]----


    Private Sub mnuCopy_Click(sender As Object, e As EventArgs) Handles mnuContextCopy.Click, mnuCopy.Click
        ' Builds one full path per selected item and places the list on the clipboard as a file
        ' drop; any failure, such as having no folder node selected, is dropped without a message.
        Try
            'Copy files to the clipboard
            Dim ReplayFiles As New Specialized.StringCollection

            For Each Replay As ListViewItem In lvReplays.SelectedItems
                ReplayFiles.Add(IO.Path.Combine(tvFolders.SelectedNode.FullPath, Replay.Text) & ".rep")
            Next

            Clipboard.SetFileDropList(ReplayFiles)

        Catch ex As Exception

        End Try

    End Sub


    Private Sub mnuPlayersIPLookUp_Click(sender As Object, e As EventArgs) Handles mnuPlayersIPLookUp.Click
        If lvPlayers.SelectedItems.Count = 0 Then Exit Sub

        Try
            Dim PlayerIP As String = lvPlayers.SelectedItems(0).SubItems(5).Text.Substring(1, lvPlayers.SelectedItems(0).SubItems(5).Text.LastIndexOf("]") - 1)

            If (PlayerIP.Substring(0, 1) = "5") AndAlso (ShowMessage("IP-адрес проверяемого игрока (" & PlayerIP & ") очень похож на локальный IP-адрес сетей хамачи (hamachi.cc) и, по сути, не может быть пробит." & vbCrLf & vbCrLf & "Желаете все равно продолжить?", "Предупреждение", MessageBoxButtons.YesNo, My.Resources.Question_Mark, My.Resources.Notify_Sound) = Windows.Forms.DialogResult.No) Then Exit Sub
            If (PlayerIP.Substring(0, 3) = "192") AndAlso (ShowMessage("IP-адрес проверяемого игрока (" & PlayerIP & ") очень похож на стандартный IP-адрес локальных сетей операционных систем Unix/Windows и, по сути, не может быть пробит." & vbCrLf & vbCrLf & "Желаете все равно продолжить?", "Предупреждение", MessageBoxButtons.YesNo, My.Resources.Question_Mark, My.Resources.Notify_Sound) = Windows.Forms.DialogResult.No) Then Exit Sub
            If (PlayerIP = "127.0.0.1") AndAlso (ShowMessage("IP-адрес проверяемого игрока (127.0.0.1) есть локальный IP-адрес одного комьютера и, по сути, не может быть пробит." & vbCrLf & vbCrLf & "Желаете все равно продолжить?", "Предупреждение", MessageBoxButtons.YesNo, My.Resources.Question_Mark, My.Resources.Notify_Sound) = Windows.Forms.DialogResult.No) Then Exit Sub

            ' The address is appended to a whois search query that is opened through the shell.
            OpenInShell("http://www.db.ripe.net/whois?searchtext=" & PlayerIP)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The lookup reads only the first selected player, so its menu entry is enabled for exactly
    ''' one selection.
    ''' </summary>
    Private Sub cmPlayersList_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cmPlayersList.Opening
        'lvPlayers контекст меню
        mnuPlayersIPLookUp.Enabled = (lvPlayers.SelectedItems.Count = 1)

    End Sub

    ''' <summary>
    ''' Reuses the lookup handler, which ignores its arguments, so Nothing is passed; it exits by
    ''' itself when no player is selected.
    ''' </summary>
    Private Sub lvPlayers_DoubleClick(sender As Object, e As EventArgs) Handles lvPlayers.DoubleClick
        mnuPlayersIPLookUp_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The rating handlers differ only in the number passed to RateReplay, 0 here up to 10 in
    ''' mnuRating10; each applies it to every selected replay and then refreshes the shown game
    ''' info.
    ''' </summary>
    Private Sub mnuNoRating_Click(sender As Object, e As EventArgs) Handles mnuContextNoRating.Click, mnuNoRating.Click
        'Rating by to no rate
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 0)
        Next
        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating1_Click(sender As Object, e As EventArgs) Handles mnuContextRating1.Click, mnuRating1.Click
        'Rating by to just friend
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 1)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating2_Click(sender As Object, e As EventArgs) Handles mnuContextRating2.Click, mnuRating2.Click
        'Rating as simply map
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 2)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating3_Click(sender As Object, e As EventArgs) Handles mnuContextRating3.Click, mnuRating3.Click
        'Rating as good map
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 3)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating4_Click(sender As Object, e As EventArgs) Handles mnuContextRating4.Click, mnuRating4.Click
        'Rating well unit
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 4)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating5_Click(sender As Object, e As EventArgs) Handles mnuContextRating5.Click, mnuRating5.Click
        'Rating best game
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 5)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating6_Click(sender As Object, e As EventArgs) Handles mnuContextRating6.Click, mnuRating6.Click
        'Rating worst game
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 6)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating7_Click(sender As Object, e As EventArgs) Handles mnuContextRating7.Click, mnuRating7.Click
        'Rating giganten-svolochь
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 7)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating8_Click(sender As Object, e As EventArgs) Handles mnuContextRating8.Click, mnuRating8.Click
        'Favorit of my collection
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 8)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating9_Click(sender As Object, e As EventArgs) Handles mnuContextRating9.Click, mnuRating9.Click
        'Muust play for any and importment
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 9)
        Next

        RefreshInfoOnRate()
    End Sub

    Private Sub mnuRating10_Click(sender As Object, e As EventArgs) Handles mnuContextRating10.Click, mnuRating10.Click
        'My game
        For Each Replay As ListViewItem In lvReplays.SelectedItems
            RateReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"), 10)
        Next

        RefreshInfoOnRate()
    End Sub

    ''' <summary>
    ''' Game info is reloaded only for a single selection, because ShowGameInfo takes one file; with
    ''' none or several selected, the ratings are written but nothing is redisplayed.
    ''' </summary>
    Sub RefreshInfoOnRate()
        'Код, повторяющийся после рейтинга
        If lvReplays.SelectedItems.Count <> 1 Then Exit Sub
        ShowGameInfo(Path.Combine(tvFolders.SelectedNode.FullPath & "\", lvReplays.SelectedItems(0).Text & ".rep"))

    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuContextDelete.Click, mnuDelete.Click
        ' The question names the count only for several replays, e.g. "(3 шт.)" for three.
        If ShowMessage("Вы действительно хотите удалить " & If(lvReplays.SelectedItems.Count = 1, "этот реплей?", "эти реплеи?" & vbCrLf & "(" & lvReplays.SelectedItems.Count & " шт.)"), "Подтверждение удаления", MessageBoxButtons.YesNo, My.Resources.Waste, My.Resources.Notify_Sound) = Windows.Forms.DialogResult.Yes Then
            'Удаляем выделенные реплеи
            For Each Replay As ListViewItem In lvReplays.SelectedItems
                ' Each file has its own Try, so one failed delete leaves that item in the list and
                ' the loop goes on to the next.
                Try
                    IO.File.Delete(Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep"))
                    Replay.Remove()
                Catch ex As Exception

                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copied keeps its value across GoTo Retry: with five files and a failure on the third, Copied
    ''' is 2 and the retry starts from the third file.
    ''' </summary>
    Private Sub mnuPaste_Click(sender As Object, e As EventArgs) Handles mnuPaste.Click
        Dim Files As Specialized.StringCollection
        Dim TargetFolder As String
        Dim Copied As Integer

' Every Retry goes on from the first file not yet copied, until it succeeds or the user cancels.
Retry:
        Try
            'Get the files to be pasted
            Files = Clipboard.GetFileDropList

            'Get the folder where the files are to be pasted
            TargetFolder = tvFolders.SelectedNode.FullPath

            'And copy the files
            For Each fName As String In Files.Cast(Of String).Skip(Copied)
                ' File.Copy without the overwrite flag throws when a file of that name already
                ' exists in the target folder, which leads to the retry question; the list is
                ' refreshed only after every file is copied.
                IO.File.Copy(fName, Path.Combine(TargetFolder & "\", Path.GetFileName(fName)))
                Copied += 1
            Next

            'Обновляем содержимое правой части экрана
            FillTheListView(TargetFolder)
        Catch ex As Exception
            If ShowMessage(String.Format("Не удалось скопировать файлы:{0}{0}Попробовать еще раз?", vbCrLf), "Ошибка", MessageBoxButtons.RetryCancel, My.Resources.Error_Mark, My.Resources.Error_Sound) = Windows.Forms.DialogResult.Retry Then GoTo Retry
        End Try
    End Sub

    Private Sub mnuPlayReplay_Click(sender As Object, e As EventArgs) Handles mnuContextPlayReplay.Click, mnuPlayReplay.Click
        'Шаблонный код, используемый для запуска реплея

        'Проверяем, что выделен лишь один реплей
        If lvReplays.SelectedItems.Count <> 1 Then Exit Sub

        'Запускаем его
        ReplayEngine.PlayReplay(Path.Combine(tvFolders.SelectedNode.FullPath & "\", lvReplays.SelectedItems(0).Text & ".rep"))

    End Sub

    ''' <summary>
    ''' Info is shown once per selected file, and nothing happens while a rename is in progress.
    ''' </summary>
    Private Sub mnuContextInfo_Click(sender As Object, e As EventArgs) Handles mnuContextInfo.Click
        'ПКМ в ListView -> Просмотр д-а реплеев
        If RenamingInProgess Or (lvReplays.SelectedItems.Count = 0) Then Exit Sub

        For Each Replay As ListViewItem In lvReplays.SelectedItems
            Dim ReplayFullPath As String = Path.Combine(tvFolders.SelectedNode.FullPath & "\", Replay.Text & ".rep")

            'Показываем инфу по файлу
            ReplayEngine.ShowReplayInfo(ReplayFullPath)

        Next
    End Sub

    ''' <summary>
    ''' Opens the selected node's folder through the shell; errors such as having no node selected
    ''' are ignored.
    ''' </summary>
    Private Sub mnuOpenFolder_Click(sender As Object, e As EventArgs) Handles mnuOpenFolder.Click
        'Открыть в проводнике
        Try
            OpenInShell(tvFolders.SelectedNode.FullPath)
        Catch ex As Exception

        End Try

    End Sub


    Private Sub mnuFindReplay_Click(sender As Object, e As EventArgs) Handles mnuFindReplay.Click
        'Меню найти в папке

    End Sub


    ''' <summary>
    ''' CurrentCatalog is captured before the loop so the view can return to that folder afterwards.
    ''' Retry jumps to Rescan and walks the whole selection again from its first item, unlike paste,
    ''' which tracks its progress. Afterwards, if the parent directory of MoveTo_TheFolder_Path
    ''' exists, it is refreshed and expanded and the tree is pointed back at CurrentCatalog;
    ''' otherwise TryRefreshToDefault runs. In both cases FillTheListView then relists
    ''' CurrentCatalog.
    ''' </summary>
    Private Sub mnuAdvMove_Click(sender As Object, e As EventArgs) Handles mnuContextAdvMove.Click, mnuAdvMove.Click
        'Расфасовываем
        Dim CurrentCatalog As String = tvFolders.SelectedNode.FullPath

Rescan:
        Try

            For Each Replay As ListViewItem In lvReplays.SelectedItems

                ' Each file is parsed first, and the result is handed to RenameReplay together
                ' with the file's current path.
                Dim ReplayFullPath As String = Path.Combine(CurrentCatalog & "\", Replay.Text & ".rep")

                'Расфасовываем повтор
                RenameReplay(ReplayFullPath, ParseReplay(ReplayFullPath), False)
            Next

        Catch ex As Exception
            Select Case ShowMessage("Ошибка при распределении" & vbCrLf & ex.Message, "Ошибка при распределении", MessageBoxButtons.RetryCancel, My.Resources.Exclamation_Mark, My.Resources.Error_Sound)
                Case Windows.Forms.DialogResult.Retry

                    GoTo Rescan

            End Select
        End Try

        'Обновляем папку, куда сбрасывали рейтинги
        If IO.Directory.Exists(IO.Path.GetDirectoryName(My.Settings.MoveTo_TheFolder_Path)) Then

            'Обновляем папку
            RefreshExplorer(IO.Path.GetDirectoryName(My.Settings.MoveTo_TheFolder_Path))
            'И разворачиваем ее до папок
            tvFolders_AfterExpand(sender, New TreeViewEventArgs(tvFolders.SelectedNode))

            'Возвращаем на прежнюю активную папку
            RefreshExplorer(CurrentCatalog)

        Else

            'Пробуем обновить
            TryRefreshToDefault()

        End If

        'Обновляем активную папку
        FillTheListView(CurrentCatalog)

    End Sub


End Class
