Partial Public Class frmReplays
    Inherits System.Windows.Forms.Form

    Private Sub AddRootDirectories()
        Dim Root() As IO.DriveInfo = IO.DriveInfo.GetDrives

        For I = 0 To UBound(Root)
            ' Each drive is handled in its own Try, so a drive that throws does not stop the rest.
            Try
                ' Drive nodes are keyed and labelled by the root without its backslash, e.g. "C:\"
                ' becomes "C:"; the label of "/" is empty. FullPath then joins nodes with the directory
                ' separator into real paths, such as "/home/a", and
                ' RefreshExplorer finds drives by this key. Drives already present are skipped, so
                ' repeated calls only add new ones.
                If Me.tvFolders.Nodes.Item(Root(I).RootDirectory.FullName.Replace("\", "")) Is Nothing Then
                    Dim Folder As TreeNode = Me.tvFolders.Nodes.Add(Root(I).RootDirectory.FullName.Replace("\", ""), Root(I).RootDirectory.FullName.Replace("\", "").TrimEnd(IO.Path.DirectorySeparatorChar))
                    Select Case Root(I).DriveType
                        Case IO.DriveType.CDRom, IO.DriveType.Ram
                            Folder.ImageKey = "DVD_DRIVE.png"
                            Folder.SelectedImageKey = "DVD_DRIVE.png"
                        Case IO.DriveType.Fixed
                            Folder.ImageKey = "HARD_DRIVE.png"
                            Folder.SelectedImageKey = "HARD_DRIVE.png"
                        Case IO.DriveType.Removable
                            Folder.ImageKey = "35_DRIVE.png"
                            Folder.SelectedImageKey = "35_DRIVE.png"
                        Case IO.DriveType.Network
                            Folder.ImageKey = "NetworkDrive.png"
                            Folder.SelectedImageKey = "NetworkDrive.png"
                        Case Else
                            Folder.ImageKey = "HARD_DRIVE.png"
                            Folder.SelectedImageKey = "HARD_DRIVE.png"
                    End Select
                    ' A drive that is not ready still gets a node, but no children.
                    If Root(I).IsReady Then
                        Dim FolderList() As String = IO.Directory.GetDirectories(Root(I).RootDirectory.FullName, "*", IO.SearchOption.TopDirectoryOnly)
                        If FolderList IsNot Nothing Then
                            For O = 0 To UBound(FolderList)
                                Dim ChildDirectory As New IO.DirectoryInfo(FolderList(O))
                                ' Hidden folders are left out only at this top level. Deeper
                                ' levels filled on expand do not check the attribute.
                                If (ChildDirectory.Attributes And IO.FileAttributes.Hidden) = 0 Then
                                    Dim SubFolder As TreeNode = Folder.Nodes.Add(IO.Path.GetFileName(FolderList(O)), IO.Path.GetFileName(FolderList(O)))
                                    SubFolder.ImageKey = "ClosedFolder"
                                    SubFolder.SelectedImageKey = "OpenedFolder"
                                End If
                            Next
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    Public Sub FillTheListView(ByVal FolderPath As String)
        ' AfterSelect skips refilling while this is True, so selection changes made during the
        ' fill do not start a nested fill. It must be reset at ResetWorking on every path.
        IsWorking = True ' чтобы не дергало при переименовании папки

        Dim ReplaysCount As Long = 0 'Счетчик файлов реплеев
        Dim Temp_ReplayInfo As clsGameInfo 'временная информация об игре
        Dim Temp_LVItem As ListViewItem 'временный указатель на элемент ListView

        Dim RenamingRules As New clsRenameRules
        With RenamingRules
            .DayOfWeek = False
            .Factions = True
            .FullMonthName = False
            .OnlyClanTag = False
            .PlayersNicks = False
            .ReplaceSpaceWithPlus = False
            .TagOfClan = False
        End With

        Me.lvReplays.Items.Clear()

        With tsLabelFolderName
            .Text = "Открываю папку..." 'этот текст будет меняться по мере открытия файлов
        End With

        Try
            With Me.tsLabelFolderName
                .Text = IO.Path.GetFileName(FolderPath)  'в название формы выводим имя текущей папки
            End With

            Dim FileArray() As String ' временный массив, куда попадает весь список файлов в выбранном каталоге
            Try
                FileArray = IO.Directory.GetFiles(FolderPath, "*.rep", IO.SearchOption.TopDirectoryOnly)
            Catch ex As Exception
                ' An unreadable folder jumps straight to the reset of IsWorking and leaves the
                ' list empty. Skipping that reset would stop every later folder selection from
                ' refilling the list.
                GoTo ResetWorking
            End Try

            ' пошел перебор файлов реплеев в поисках незакомментированных массивов
            For I As Long = 0 To UBound(FileArray)
                With Me.tsProgressBar
                    .Maximum = 100 'врядли здесь что-то изменится, но и так сойдет
                    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                    .Value = (I + 1) / (UBound(FileArray) + 1) * 100 'строка кода, которая вычислит, сколько % должен занимать индикатор в строке состояния
                    .ProgressBar.PerformStep() 'явно увеличиваем % в строке состояния
                    '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
                End With

                Temp_ReplayInfo = ReplayEngine.ParseReplay(FileArray(I))
                ' Files that ParseReplay returns Nothing for are left out of the list and the
                ' count.
                If (Not Temp_ReplayInfo Is Nothing) Then  'если файл действительно реплей и его таки получилось разобрать
                    ReplaysCount += 1 'увеличиваем счетчик файлов реплеев
                    'делаем добавление в ListView
                    Temp_LVItem = Me.lvReplays.Items.Add(IO.Path.GetFileNameWithoutExtension(FileArray(I)))
                    Temp_LVItem.ImageKey = "ReplayIcon"
                    ' Fixed local rules and the "%ar%" mask give a short name for the second
                    ' column, independent of the user's renaming settings used in
                    ' RenameSelectedReplay.
                    Dim LittleName As String = ReplayEngine.GenerateReplayName(Temp_ReplayInfo, RenamingRules, "%ar%") 'получаем название, в котором будет отображаться подизогнанный файл ^^
                    ' The last four characters, the length of ".rep", are cut, e.g. "abc.rep"
                    ' becomes "abc". Names of four characters or fewer are kept whole.
                    If LittleName.Length > 4 Then LittleName = LittleName.Substring(0, LittleName.Length - 4)
                    ' A PlayersMax of -1 is shown as "(unknown)" instead of "(-1)".
                    Temp_LVItem.SubItems.AddRange(New String() {LittleName, Temp_ReplayInfo.Map.Name & " (" & Temp_ReplayInfo.Map.PlayersMax.ToString.Replace("-1", "unknown") & ")"}, Color.Gray, Color.Transparent, Me.Font)  ' первый подэлемент – маленькое название, в которое минимизируем файл реп

                    With Me.tsLabelFolderName
                        ' I + 1 counts every file looked at so far, including ones that failed to
                        ' parse, not ReplaysCount.
                        .Text = IO.Path.GetFileName(FolderPath) & " (" & CStr(I + 1) & " файлов найдено)" 'в название формы выводим имя текущей папки
                    End With
                End If
            Next
            For Each ColumnHeader As ColumnHeader In Me.lvReplays.Columns
                ColumnHeader.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Next
        Catch ex As Exception
            ' IsWorking is still True here, so the selection made by the fallback refresh does not
            ' refill the list through AfterSelect.
            TryRefreshToDefault()
        End Try

ResetWorking:
        IsWorking = False

        ' The progress bar is cleared when the fill ends, whichever path was taken.
        With Me.tsProgressBar
            .Value = 0
        End With
    End Sub

    Private Sub mnuCloseWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCloseWindow.Click
        Me.Close()
    End Sub

    Private Sub mnuToolBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReplayViewToolBar.Click
        CheckOutToggles()
    End Sub

    Private Sub mnuStatusBar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStatusBar.Click
        CheckOutToggles()
    End Sub

    Private Sub CheckOutToggles()
        ' All three toggles are re-applied from the menu check states, so any one of the handlers
        ' brings every panel in line.
        Me.spltMain.Panel1Collapsed = Not Me.mnuTreeFolders.Checked

        Me.ssMain.Visible = Me.mnuStatusBar.Checked

        If Me.mnuReplayViewToolBar.Checked Then
            Me.tsFolderName.Visible = True
        Else
            Me.tsFolderName.Visible = False
        End If
    End Sub

    Private Sub mnuTreeFolders_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTreeFolders.Click
        CheckOutToggles()
    End Sub

    Private Sub SetCardsView()

    End Sub

    Private Sub SetView(ByVal View As String)
        ' All view buttons are cleared before one is checked, so at most one stays checked. An
        ' unknown name falls back to Tile with none checked.
        tsLargeIconsView.Checked = False
        tsTableNew.Checked = False
        tsCardsView.Checked = False
        tsTileView.Checked = False

        Select Case View
            Case "Details"
                Me.lvReplays.View = System.Windows.Forms.View.Details
                tsTableNew.Checked = True
            Case "LargeIcon"
                Me.lvReplays.View = System.Windows.Forms.View.LargeIcon
                tsLargeIconsView.Checked = True
            Case "Tile"
                Me.lvReplays.View = System.Windows.Forms.View.Tile
                tsTileView.Checked = True
            Case "Cards"
                SetCardsView()
                tsCardsView.Checked = True
            Case Else
                Me.lvReplays.View = System.Windows.Forms.View.Tile
        End Select

        If tvFolders.SelectedNode Is Nothing Then

        Else
            ' After the view changes, the list is refilled for the selected folder.
            FillTheListView(tvFolders.SelectedNode.FullPath & "\")
        End If
    End Sub

    Private Sub tsTableNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsTableNew.Click
        SetView("Details")
    End Sub

    Private Sub tsLargeIconsView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsLargeIconsView.Click
        SetView("LargeIcon")
    End Sub

    Private Sub tsTileView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsTileView.Click
        SetView("Tile")
    End Sub

    Private Sub tsCardsView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsCardsView.Click, ReplayListViewSeparator.Click
        SetView("Cards")
    End Sub

    Public Sub RefreshExplorer(ByVal Path As String)
        ' Drives attached since the last call are added first so the Find below can locate the
        ' path's drive. The first path segment must match a drive node key, or the Find throws.
        AddRootDirectories() ' добавляем новые корневые папки

        ' сначала обновляем корневые папки
        Dim SerialFolders() As String = Split(Path.TrimEnd(IO.Path.DirectorySeparatorChar), IO.Path.DirectorySeparatorChar) ' этот массив, состоящий из папок, позволяет отследить по пути цепочку папок, которые раскрывает после обновления. по сути, сюда входит каждый из членов пути, без "\" в конце
        ' Splitting "C:\a\b" gives {"C:", "a", "b"}, and "/a/b" {"", "a", "b"}, a trailing separator
        ' left out, so a drive root gives its drive alone; the drive node is keyed
        ' by the path's root less "\", as AddRootDirectories adds it.
        Dim CurrentPartFolderNode As TreeNode = Me.tvFolders.Nodes.Find(IO.Path.GetPathRoot(Path).Replace("\", ""), False)(0) 'это у нас тип переменная, которая в данный момент будет ссылаться на каждую из папок по очереди

        For I = 1 To SerialFolders.GetUpperBound(0) - 1 'этим циклом обновляем все дочерние папки до параноидальной последней
            If CurrentPartFolderNode.Nodes(SerialFolders(I)) Is Nothing Then
                CurrentPartFolderNode.Nodes.Add(SerialFolders(I), SerialFolders(I))
            End If
            CurrentPartFolderNode = CurrentPartFolderNode.Nodes(SerialFolders(I))
            If CurrentPartFolderNode.Nodes(SerialFolders(I + 1)) Is Nothing Then
                CurrentPartFolderNode.Nodes.Add(SerialFolders(I + 1), SerialFolders(I + 1))
            End If
        Next

        If SerialFolders.GetUpperBound(0) = 0 Then Me.tvFolders.SelectedNode = CurrentPartFolderNode : Exit Sub
        CurrentPartFolderNode.Nodes(SerialFolders(SerialFolders.GetUpperBound(0))).EnsureVisible() 'выделяем и обеспечиваем видимость крайней раскрываемой
        ' Selecting the node raises AfterSelect, which refills the list unless IsWorking is True.
        Me.tvFolders.SelectedNode = CurrentPartFolderNode.Nodes(SerialFolders(SerialFolders.GetUpperBound(0)))
    End Sub

    ' обновляем папку перед раскрытием. т.е. если у нее полностью сменили список поддиректорий, то..
    Private Sub tvFolders_AfterExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterExpand
        Dim StartRefreshTime As Date = Now()
        Me.Cursor = Cursors.WaitCursor

        ' Children are filled one level ahead, so each child of the expanded node already shows an
        ' expand sign.
        For Each ChildNode As TreeNode In e.Node.Nodes ' ходим по дочерним нодам в этой папке
            Try
                If Not IO.Directory.Exists(ChildNode.FullPath) Then
                    ChildNode.Remove() 'это для того, что если при перечеркивании дочерины нужно проверять каждый из них на существование ^^
                    ' Leaving right after Remove avoids continuing the For Each over a collection
                    ' that has just changed.
                    Exit For
                End If

                Dim Directories() As String = IO.Directory.GetDirectories(ChildNode.FullPath, "*", IO.SearchOption.TopDirectoryOnly) 'получаем список дочерних папок
                ' теперь создаем недостающие. важно заметить, что после операции вокруг нода с раскрывающейся папкой будет появляться интенсивная пунктирная рамка. не напрягаемся)
                For O = 0 To Directories.GetUpperBound(0)
                    If (ChildNode.Nodes(IO.Path.GetFileName(Directories(O))) Is Nothing) Then
                        ChildNode.Nodes.Add(IO.Path.GetFileName(Directories(O)), IO.Path.GetFileName(Directories(O)))
                    End If
                Next

            Catch ex As Exception
                ' Folders that cannot be listed stay in the tree, marked dark red with a tooltip.
                ChildNode.ToolTipText = "Нет доступа к этой папке" ' если такой папки нет, а код уже ее вытаскивает (повезло, ага), то сопровождаем ее предупреждением и красим в "прокаапракаает сюда сбчо ^^"
                ChildNode.ForeColor = Color.DarkRed
            End Try
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub tvFolders_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvFolders.AfterLabelEdit
        Try
            ' e.Label is Nothing when the edit ends without a change. ToLower then throws, and the
            ' Catch cancels the edit.
            If Not (e.Node.Parent Is Nothing) Then
                Dim SiblingNode As TreeNode = e.Node.Parent.FirstNode
                Do Until SiblingNode Is Nothing
                    ' Sibling names are compared case-insensitively, and the edited node itself is
                    ' among them with its old text. A name matching an existing folder apart from
                    ' case is therefore refused, and editing restarts.
                    If SiblingNode.Text.ToLower = e.Label.ToLower.Trim Then
                        e.CancelEdit = True
                        e.Node.BeginEdit()
                        Exit Sub
                    End If
                    SiblingNode = SiblingNode.NextNode
                Loop
            End If

            Dim CurrentFolderName As String = e.Node.FullPath
            Dim NewFolderName As String = IO.Path.Combine(IO.Path.GetDirectoryName(CurrentFolderName), e.Label.Trim)
            ' If the move fails, the Catch cancels the label change, so the tree keeps matching
            ' the disk.
            IO.Directory.Move(CurrentFolderName, NewFolderName)
        Catch ex As Exception
            e.CancelEdit = True
        End Try
    End Sub

    Private Sub tvFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterSelect
        ' A node whose folder is missing is removed, except drive roots, which stay even when the
        ' drive is not ready.
        If (Not IO.Directory.Exists(e.Node.FullPath)) And (Not e.Node.Parent Is Nothing) Then
            e.Node.Remove()
            Exit Sub
        End If

        If Not IsWorking Then FillTheListView(e.Node.FullPath & "\")
    End Sub

    Private Sub cmtsRefreshAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmtsRefreshAll.Click
        ' The selected folder is kept when it still exists. Otherwise the view goes back to the
        ' default folder.
        If IO.Directory.Exists(tvFolders.SelectedNode.FullPath) Then
            RefreshExplorer(Me.tvFolders.SelectedNode.FullPath)
        Else
            TryRefreshToDefault()
        End If
    End Sub

    Private Sub cmtsReplaysFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmtsReplaysFolder.Click
        TryRefreshToDefault()
    End Sub

    Public Sub TryRefreshToDefault()
        ' The replay folder typed in frmMain is used when it exists. Otherwise the user's
        ' Documents folder is used.
        If IO.Directory.Exists(frmMain.txtReplayDir.Text) Then
            RefreshExplorer(frmMain.txtReplayDir.Text)
        Else
            RefreshExplorer(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
        End If
    End Sub

    Private Sub tvFolders_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles tvFolders.BeforeLabelEdit
        ' Drive roots cannot be renamed.
        If e.Node.Parent Is Nothing Then
            e.CancelEdit = True
        End If
    End Sub

    Private Sub tvFolders_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tvFolders.KeyUp
        ' KeyData includes modifiers, so only a plain F2 starts editing.
        If e.KeyData = Keys.F2 And Not tvFolders.SelectedNode Is Nothing Then
            tvFolders.SelectedNode.BeginEdit()
        End If
    End Sub

    Private Sub tvFolders_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvFolders.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If
        ' Right-click selects the node under the cursor. The context menu commands all act on
        ' SelectedNode, so they then target that node.
        If Not tvFolders.GetNodeAt(e.Location) Is Nothing Then
            Me.tvFolders.SelectedNode = tvFolders.GetNodeAt(e.Location)
        End If
    End Sub

    Private Sub cmtsNewFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmtsNewFolder.Click
        Dim NewFolderName As String = "Новая папка"
        Try
            If Not tvFolders.SelectedNode Is Nothing Then
                Dim SourceNode As TreeNode = Me.tvFolders.SelectedNode ' найдену исходную ноду

                ' Only the last segment of the path returned by GetUniqueFileName is used as the
                ' folder name.
                NewFolderName = IO.Path.GetFileName(ReplayEngine.GetUniqueFileName(IO.Path.Combine(SourceNode.FullPath, NewFolderName), True))

                IO.Directory.CreateDirectory(SourceNode.FullPath & "\" & NewFolderName) 'делаем пустую директорию
                SourceNode = tvFolders.SelectedNode.Nodes.Add(NewFolderName) ' делаем ноду
                ' Editing the label right away leads to tvFolders_AfterLabelEdit, which moves the
                ' new folder to the typed name.
                SourceNode.BeginEdit() 'переходим на редактирование названия
            End If
        Catch ex As Exception
            ProgramEngine.ShowMessage("Извините, система не дала доступ создать новую папку, возможно нет прав, а возможно, причина в другом ^^", "Ошибка создания", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
            Exit Sub
        End Try
    End Sub

    Public Sub ClearGameInfo()
        Me.picMapImage.Image = Me.picMapImage.ErrorImage
        Me.lvPlayers.Items.Clear()
        Me.tsLabelGamePlayed.Text = ""
        Me.tsLabelGamePlayed.ToolTipText = ""
        Me.tsLabelGameType.Text = ""
        Me.tsLabelGameTime.Text = ""
        Me.tsLabelGameRate.Text = ""
        Me.tsLabelGameMode.Text = ""
    End Sub

    Public Sub ShowGameInfo(ByVal ReplayPath As String)
        If Not IO.File.Exists(ReplayPath) Then Exit Sub
        Dim gameinfo As clsGameInfo = ReplayEngine.ParseReplay(ReplayPath)
        'получаем объект, который, как бы ни было, имеет в верхних свойствах и Map и Players

        Dim MapImage As Image = My.Resources.ResourceManager.GetObject(gameinfo.Map.Name.Replace(" ", "").ToLower) 'ищем локальный ресурс по названию карты
        ' Resource names are the map name without spaces in lower case, e.g. "Tournament Desert"
        ' looks up "tournamentdesert". When no such resource exists, the map's .tga in the game's
        ' Documents maps folder is tried, and any failure shows the error image.
        If MapImage Is Nothing Then
            Try
                Dim PicPath As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\Command and Conquer Generals Zero Hour Data\Maps\" & gameinfo.Map.Name & "\" & gameinfo.Map.Name & ".tga"

                Dim MapBitmap As New Bitmap(PicPath) 'лотим нельзя так просто

                Me.picMapImage.Image = Image.FromHbitmap(MapBitmap.GetHbitmap)
            Catch ex As Exception
                Me.picMapImage.Image = Me.picMapImage.ErrorImage
            End Try
        Else
            Me.picMapImage.Image = MapImage
        End If

        lvPlayers.Items.Clear() ' очищаем список игроков, дабы включить в него
        Dim PlayerItem As ListViewItem
        ' There are eight player slots. A slot with no nick becomes a ":пусто:" placeholder row,
        ' and an inactive player with a nick gets no row at all.
        For I As SByte = 0 To 7 ' это константа
            With gameinfo.Players(I) ' this тут ставится, чтобы каждый раз (8+ Х) раз ^^ gameinfo.Players(I). чаще не писать. то же самое, что and
                If Not gameinfo.Players(I).Nick Is Nothing Then ' проверка на NULL nick
                    If .IsActive Then  'проверка на бездельников
                        PlayerItem = lvPlayers.Items.Add(If(.IsHuman, "Человек", "Бот")) 'пунктик в таблице игроков
                        ' Team is zero-based, so team 0 is shown as "Команда 1". A negative team
                        ' means no team.
                        PlayerItem.SubItems.AddRange(New String() {.ClanTag & .Nick, ReplayEngine.GetFullFaction(.Faction), ReplayEngine.GetColorName(.Color), If(.Team >= 0, "Команда " & (.Team + 1).ToString, "Нет команды"), "[" & .IP & "] : " & .Port}) 'подэлементик
                        ' Without turning this off the list view draws subitems with the item's
                        ' colors and font, and the per-column colors below would not show.
                        PlayerItem.UseItemStyleForSubItems = False
                        PlayerItem.SubItems(1).ForeColor = .Color
                        PlayerItem.SubItems(3).ForeColor = .Color
                        PlayerItem.SubItems(3).Font = New Font(PlayerItem.Font, FontStyle.Bold) 'меняем шрифт для команд на решительно ^^
                    End If
                Else
                    PlayerItem = lvPlayers.Items.Add(":пусто:")
                End If
            End With
        Next

        Dim EmptySlotsCounter As SByte = 0
        ' Trailing empty slots are dropped first, so the next loop never counts them in
        ' EmptySlotsCounter.
        For I As SByte = lvPlayers.Items.Count - 1 To 0 Step -1
            If Not lvPlayers.Items(I).Text = ":пусто:" Then Exit For

            lvPlayers.Items(I).Remove()
        Next
        Dim RecorderPassed As Boolean
        ' Walks downward so removing a row never shifts rows not yet visited. RecorderPassed turns on
        ' at the recorder's slot, so only empty slots at or below it are counted.
        For I As SByte = lvPlayers.Items.Count - 1 To 0 Step -1
            If I = gameinfo.RecorderIndex Then RecorderPassed = True

            If lvPlayers.Items(I).Text = ":пусто:" Then
                'доступ к свойству IsActive не нужен, т.к. здесь только неактивные игроки
                If RecorderPassed Then EmptySlotsCounter += 1
                lvPlayers.Items(I).Remove()
            End If
        Next
        ' Empty placeholder rows at or before the recorder's slot have been removed, so the slot
        ' index shifts down by their count. For example, with RecorderIndex 4 and slots 1 and 3
        ' empty, the recorder's row is 4 - 2 = 2.
        lvPlayers.Items(gameinfo.RecorderIndex - EmptySlotsCounter).ForeColor = Color.Blue
        lvPlayers.Items(gameinfo.RecorderIndex - EmptySlotsCounter).ToolTipText = "Этот человек сохранил настоящий реплей"


        ' Games from today or the two days before get a relative word, and anything older shows
        ' the full date.
        If gameinfo.EndTime.Date = Now.Date Then
            Me.tsLabelGamePlayed.Text = Format(gameinfo.EndTime, "Игра сыграна: сегодня – HH:mm")
        ElseIf gameinfo.EndTime.Date = Now.Date.AddDays(-1) Then
            Me.tsLabelGamePlayed.Text = Format(gameinfo.EndTime, "Игра сыграна: вчера – HH:mm")
        ElseIf gameinfo.EndTime.Date = Now.Date.AddDays(-2) Then
            Me.tsLabelGamePlayed.Text = Format(gameinfo.EndTime, "Игра сыграна: позавчера – HH:mm")
        Else
            Me.tsLabelGamePlayed.Text = Format(gameinfo.EndTime, "Игра сыграна: dd.MM.yyyy – HH:mm")
        End If

        Me.tsLabelGamePlayed.ToolTipText = "Игра начата: " & Format(gameinfo.StartTime, "ddddd, dd MMMM yyyy – HH:mm:ss") & vbNewLine & "Игра окончена: " & Format(gameinfo.EndTime, "ddddd, dd MMMM yyyy – HH:mm:ss")
        Me.tsLabelGameType.Text = ReplayEngine.GetGameType(gameinfo.Players)
        Me.tsLabelGameTime.Text = "Время игры: " & ReplayEngine.GetFullTime(gameinfo.EndTime.Subtract(gameinfo.StartTime))

        ' A rating of 0 is shown as "нет".
        Me.tsLabelGameRate.Text = "Рейтинг: " & If(gameinfo.Rate = 0, "нет", gameinfo.Rate.ToString)
        Me.tsLabelGameMode.Text = gameinfo.GameMode
    End Sub

    Private Sub lvReplays_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvReplays.AfterLabelEdit
        Try
            ' A label with leading or trailing spaces is refused. When the label is unchanged,
            ' e.Label is Nothing, Trim throws and the Catch cancels.
            If e.Label.Trim <> e.Label Then
                e.CancelEdit = True
                Exit Try
            End If

            ' The item's Text still holds the old name at this point, so it gives the current file
            ' path.
            Dim CurrentReplayPath As String = IO.Path.Combine(Me.tvFolders.SelectedNode.FullPath & "\", Me.lvReplays.Items.Item(e.Item).Text & ".rep")
            Dim NewReplayName As String = IO.Path.Combine(Me.tvFolders.SelectedNode.FullPath & "\", e.Label & ".rep")
            IO.File.Move(CurrentReplayPath, NewReplayName)
        Catch ex As Exception
            e.CancelEdit = True
        End Try

        ' Reached on every path, including Exit Try, so the menu disabled in BeforeLabelEdit
        ' always comes back.
        Me.mnuEdit.Enabled = True
    End Sub

    Private Sub lvReplays_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles lvReplays.BeforeLabelEdit
        ' The Edit menu stays off while a label is being typed, and lvReplays_AfterLabelEdit turns
        ' it back on.
        Me.mnuEdit.Enabled = False
    End Sub

    Private Sub lvReplays_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvReplays.DoubleClick
        Me.mnuPlayReplay_Click(sender, e)
    End Sub

    Private Sub lvReplays_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvReplays.KeyUp
        If e.KeyCode = Keys.Back AndAlso Not Me.tvFolders.SelectedNode.Parent Is Nothing Then
            Me.tvFolders.SelectedNode.Collapse() ' сворачиваем текущую ноду
            Me.tvFolders.SelectedNode = Me.tvFolders.SelectedNode.Parent ' переназначаем избранной ноду-парент
            Me.tvFolders.SelectedNode.Expand() 'раскрываем, чтобы увидеть сестринские ноды
        End If
    End Sub

    Private Sub lvReplays_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvReplays.SelectedIndexChanged
        Dim SelectedReplays As Boolean = False ' сетел ли юзер на элемент во вьюшасе
        If Me.lvReplays.SelectedItems.Count > 0 Then SelectedReplays = True

        Dim OneReplaySelected As Boolean ' выбран только один элемент во вьюшасе
        If Me.lvReplays.SelectedItems.Count = 1 Then OneReplaySelected = True

        ' операции с элементами на основе показателей
        If OneReplaySelected Then
            ' Game details are shown only when exactly one replay is selected. Otherwise they are
            ' cleared.
            ShowGameInfo(IO.Path.Combine(Me.tvFolders.SelectedNode.FullPath & "\", Me.lvReplays.SelectedItems(0).Text & ".rep"))
        Else
            ClearGameInfo()
        End If


        ' общие коррекции
        Me.mnuCopy.Enabled = SelectedReplays
        Me.mnuDelete.Enabled = SelectedReplays
        Me.mnuRenameAutomatic.Enabled = SelectedReplays
        Me.mnuPlayReplay.Enabled = OneReplaySelected


        'это отдельно, потому что переменная слишком изменяется
        Me.mnuContextCopy.Enabled = SelectedReplays
        Me.mnuContextDelete.Enabled = SelectedReplays
        Me.mnuContextRenameAutomatic.Enabled = SelectedReplays
        Me.mnuContextPlayReplay.Enabled = OneReplaySelected

        'ранги и т.д. тоже отдельно
        Me.mnuRenameManual.Enabled = OneReplaySelected
        Me.mnuContextRenameManual.Enabled = OneReplaySelected
        Me.mnuAdvMove.Enabled = SelectedReplays
        Me.mnuContextAdvMove.Enabled = SelectedReplays


        For Each MenuItem As ToolStripMenuItem In Me.mnuRating.DropDownItems
            MenuItem.Enabled = Me.lvReplays.SelectedItems.Count > 0
        Next
        For Each MenuItem As ToolStripMenuItem In Me.mnuContextRating.DropDownItems
            MenuItem.Enabled = Me.lvReplays.SelectedItems.Count > 0
        Next

        Me.mnuContextInfo.Enabled = SelectedReplays
    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        For I = 0 To Me.lvReplays.Items.Count - 1
            Me.lvReplays.Items(I).Selected = True
        Next
        Me.lvReplays.Focus()
    End Sub

    Private Sub mnuRenameAutomatic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContextRenameAutomatic.Click, mnuRenameAutomatic.Click
        ' RenamingInProgess blocks a second run while one is in progress.
        If RenamingInProgess Or Me.lvReplays.SelectedItems.Count = 0 Then Exit Sub

        Dim LastFolderName As String = tsLabelFolderName.Text

        tsLabelFolderName.Text = "Переименовывание..."
        RenamingInProgess = True
        For I = 0 To Me.lvReplays.SelectedItems.Count - 1
            RenameSelectedReplay(Me.lvReplays.SelectedItems(I))
            ' A failed rename refreshes the list, which leaves nothing selected.
            If Me.lvReplays.SelectedItems.Count <= I Then Exit For
            'перемещение прогрессбара
            With Me.tsProgressBar
                ' For example, the 2nd of 8 selected replays gives 25.
                .Value = (I + 1) / Me.lvReplays.SelectedItems.Count * 100 '% * длину = %
                .ProgressBar.PerformStep()
            End With
        Next
        ' The folder label text saved before the loop is put back.
        tsLabelFolderName.Text = LastFolderName
        Try
            Me.lvReplays.Focus()
        Catch ex As Exception

        End Try
        With Me.tsProgressBar
            .Value = 0
        End With

        ' Renamed items change length, so the name column is resized.
        Me.lvReplays.Columns.Item(0).AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
        RenamingInProgess = False
        ProgramEngine.ItsDoneSound()
    End Sub
    Public Sub RenameSelectedReplay(ByVal ReplayViewItem As ListViewItem)
        If ReplayViewItem Is Nothing Then Exit Sub
        Try
            Dim CurrentFilePath As String = IO.Path.Combine(Me.tvFolders.SelectedNode.FullPath & "\", ReplayViewItem.Text & ".rep")

            Dim ReplayInfo As clsGameInfo = ReplayEngine.ParseReplay(CurrentFilePath)
            ' A replay whose file name already equals the generated name is left alone.
            If IO.Path.GetFileName(CurrentFilePath) = ReplayEngine.GenerateReplayName(ReplayInfo, ProgramEngine.GetRenamingRules, frmMain.txtRenameMask.Text) Then Exit Sub
            If ReplayInfo Is Nothing Then Exit Sub
            ' The path returned by RenameReplay is kept in settings, and its name without
            ' extension becomes the item text.
            My.Settings.LastRenamedReplay = ReplayEngine.RenameReplay(CurrentFilePath, ReplayInfo, True)
            ReplayViewItem.Text = IO.Path.GetFileNameWithoutExtension(My.Settings.LastRenamedReplay)

        Catch ex As Exception
            ' Any failure falls back to the default replay folder.
            TryRefreshToDefault()
        End Try
    End Sub

    Private Sub mnuRenameManual_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContextRenameManual.Click, mnuRenameManual.Click
        If Me.lvReplays.SelectedItems.Count <> 1 Then Exit Sub
        Try
            Me.SaveFileDialog.FileName = lvReplays.SelectedItems(0).Text & ".rep"
            Me.SaveFileDialog.DefaultExt = ".rep"
            Me.SaveFileDialog.Title = "Переименовать реплей как"
            Me.SaveFileDialog.Filter = "Файлы реплеев (*.rep)|*.rep"
            Me.SaveFileDialog.AddExtension = True
            Me.SaveFileDialog.AutoUpgradeEnabled = True
            Me.SaveFileDialog.CheckPathExists = True
            Me.SaveFileDialog.InitialDirectory = tvFolders.SelectedNode.FullPath
            If SaveFileDialog.ShowDialog = DialogResult.Cancel Then Exit Sub

            If SaveFileDialog.FileName = IO.Path.Combine(tvFolders.SelectedNode.FullPath, lvReplays.SelectedItems(0).Text & ".rep") Then Exit Sub 'чтобы не тормошить сразу, если переименовал под таким же названи

            IO.File.Move(IO.Path.Combine(tvFolders.SelectedNode.FullPath & "\", Me.lvReplays.SelectedItems.Item(0).Text & ".rep"), SaveFileDialog.FileName)

            ' A replay moved into another folder no longer belongs in this list and is removed.
            ' One kept in the same folder just gets its new name.
            If IO.Path.GetDirectoryName(SaveFileDialog.FileName) = tvFolders.SelectedNode.FullPath Then
                lvReplays.SelectedItems(0).Text = IO.Path.GetFileNameWithoutExtension(SaveFileDialog.FileName)
            Else
                lvReplays.SelectedItems(0).Remove()
            End If
        Catch ex As Exception
            ProgramEngine.ShowMessage("Не удалось переименовать реплей. Причина:" & vbNewLine & ex.Message, "Ошибка переименования", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
            Exit Sub
        End Try

    End Sub

End Class
