Partial Class frmReplays
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReplays))
        Me.TreeNodeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ListViewLargeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ListViewSmallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuReplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFindReplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPlayReplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRenameManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRenameAutomatic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAdvMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNoRating = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRating10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuCloseWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPanels = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuReplayViewToolBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStatusBar = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTreeFolders = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel()
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel()
        Me.tvFolders = New System.Windows.Forms.TreeView()
        Me.cmFolders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmtsNewFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuOpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmtsReplaysFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmtsRefreshAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.spltMain = New System.Windows.Forms.SplitContainer()
        Me.lvReplays = New System.Windows.Forms.ListView()
        Me.chReplay = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chArmies = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chMapName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmReplays = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuContextPlayReplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuContextRenameAutomatic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRenameManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextAdvMove = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuContextRating = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextNoRating = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextRating10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuContextCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuContextDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuContextInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFolderName = New System.Windows.Forms.ToolStrip()
        Me.tsLabelFolderName = New System.Windows.Forms.ToolStripLabel()
        Me.sbtnListView = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsCardsView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReplayListViewSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.tsLargeIconsView = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTableNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTileView = New System.Windows.Forms.ToolStripMenuItem()
        Me.ssMain = New System.Windows.Forms.StatusStrip()
        Me.tsLabelGamePlayed = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelGameType = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelGameTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelGameRate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLabelGameMode = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsProgressBar = New System.Windows.Forms.ToolStripProgressBar()
        Me.LayoutPublic = New System.Windows.Forms.TableLayoutPanel()
        Me.Layout_TopSide = New System.Windows.Forms.TableLayoutPanel()
        Me.lvPlayers = New System.Windows.Forms.ListView()
        Me.chPlayer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chNick = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chFaction = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chColor = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chTeam = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chUID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmPlayersList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuPlayersIPLookUp = New System.Windows.Forms.ToolStripMenuItem()
        Me.picMapImage = New System.Windows.Forms.PictureBox()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuMain.SuspendLayout()
        Me.cmFolders.SuspendLayout()
        Me.spltMain.Panel1.SuspendLayout()
        Me.spltMain.Panel2.SuspendLayout()
        Me.spltMain.SuspendLayout()
        Me.cmReplays.SuspendLayout()
        Me.tsFolderName.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.LayoutPublic.SuspendLayout()
        Me.Layout_TopSide.SuspendLayout()
        Me.cmPlayersList.SuspendLayout()
        CType(Me.picMapImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TreeNodeImageList
        '
        Me.TreeNodeImageList.ImageStream = CType(resources.GetObject("TreeNodeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeNodeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeNodeImageList.Images.SetKeyName(0, "ClosedFolder")
        Me.TreeNodeImageList.Images.SetKeyName(1, "OpenFolder")
        Me.TreeNodeImageList.Images.SetKeyName(2, "HARD_DRIVE.png")
        Me.TreeNodeImageList.Images.SetKeyName(3, "35_DRIVE.png")
        Me.TreeNodeImageList.Images.SetKeyName(4, "DVD_DRIVE.png")
        Me.TreeNodeImageList.Images.SetKeyName(5, "NetworkDrive.png")
        '
        'ToolTip
        '
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip.ToolTipTitle = "Человек, сохранивший реплей"
        '
        'ListViewLargeImageList
        '
        Me.ListViewLargeImageList.ImageStream = CType(resources.GetObject("ListViewLargeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListViewLargeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ListViewLargeImageList.Images.SetKeyName(0, "ReplayIcon")
        '
        'ListViewSmallImageList
        '
        Me.ListViewSmallImageList.ImageStream = CType(resources.GetObject("ListViewSmallImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListViewSmallImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ListViewSmallImageList.Images.SetKeyName(0, "ReplayIcon")
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReplay, Me.mnuEdit, Me.mnuPanels})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(944, 24)
        Me.mnuMain.TabIndex = 2
        '
        'mnuReplay
        '
        Me.mnuReplay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFindReplay, Me.ToolStripSeparator4, Me.mnuPlayReplay, Me.ToolStripSeparator10, Me.mnuRenameManual, Me.mnuRenameAutomatic, Me.mnuAdvMove, Me.ToolStripSeparator9, Me.mnuRating, Me.ToolStripSeparator1, Me.mnuCloseWindow})
        Me.mnuReplay.Name = "mnuReplay"
        Me.mnuReplay.Size = New System.Drawing.Size(59, 20)
        Me.mnuReplay.Text = "Реплей"
        '
        'mnuFindReplay
        '
        Me.mnuFindReplay.Enabled = False
        Me.mnuFindReplay.Image = CType(resources.GetObject("mnuFindReplay.Image"), System.Drawing.Image)
        Me.mnuFindReplay.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuFindReplay.Name = "mnuFindReplay"
        Me.mnuFindReplay.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFindReplay.Size = New System.Drawing.Size(262, 22)
        Me.mnuFindReplay.Text = "Поиск реплеев..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(259, 6)
        '
        'mnuPlayReplay
        '
        Me.mnuPlayReplay.Image = CType(resources.GetObject("mnuPlayReplay.Image"), System.Drawing.Image)
        Me.mnuPlayReplay.Name = "mnuPlayReplay"
        Me.mnuPlayReplay.ShortcutKeyDisplayString = "Ctrl+Alt+P, DblClick"
        Me.mnuPlayReplay.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuPlayReplay.Size = New System.Drawing.Size(262, 22)
        Me.mnuPlayReplay.Text = "Просмотреть"
        '
        'mnuRenameManual
        '
        Me.mnuRenameManual.Image = CType(resources.GetObject("mnuRenameManual.Image"), System.Drawing.Image)
        Me.mnuRenameManual.Name = "mnuRenameManual"
        Me.mnuRenameManual.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuRenameManual.Size = New System.Drawing.Size(262, 22)
        Me.mnuRenameManual.Text = "Сохранить вручную"
        '
        'mnuRenameAutomatic
        '
        Me.mnuRenameAutomatic.Image = CType(resources.GetObject("mnuRenameAutomatic.Image"), System.Drawing.Image)
        Me.mnuRenameAutomatic.Name = "mnuRenameAutomatic"
        Me.mnuRenameAutomatic.ShortcutKeyDisplayString = ""
        Me.mnuRenameAutomatic.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuRenameAutomatic.Size = New System.Drawing.Size(262, 22)
        Me.mnuRenameAutomatic.Text = "Автопереименовать"
        '
        'mnuAdvMove
        '
        Me.mnuAdvMove.Image = CType(resources.GetObject("mnuAdvMove.Image"), System.Drawing.Image)
        Me.mnuAdvMove.Name = "mnuAdvMove"
        Me.mnuAdvMove.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuAdvMove.Size = New System.Drawing.Size(262, 22)
        Me.mnuAdvMove.Text = "Распределить"
        '
        'mnuRating
        '
        Me.mnuRating.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNoRating, Me.mnuRating1, Me.mnuRating2, Me.mnuRating3, Me.mnuRating4, Me.mnuRating5, Me.mnuRating6, Me.mnuRating7, Me.mnuRating8, Me.mnuRating9, Me.mnuRating10})
        Me.mnuRating.Image = CType(resources.GetObject("mnuRating.Image"), System.Drawing.Image)
        Me.mnuRating.Name = "mnuRating"
        Me.mnuRating.Size = New System.Drawing.Size(262, 22)
        Me.mnuRating.Text = "Рейтинг"
        '
        'mnuNoRating
        '
        Me.mnuNoRating.Name = "mnuNoRating"
        Me.mnuNoRating.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuNoRating.Size = New System.Drawing.Size(220, 22)
        Me.mnuNoRating.Text = "&Нет рейтинга"
        '
        'mnuRating1
        '
        Me.mnuRating1.Name = "mnuRating1"
        Me.mnuRating1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.mnuRating1.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating1.Text = "&1: Не интересный"
        '
        'mnuRating2
        '
        Me.mnuRating2.Name = "mnuRating2"
        Me.mnuRating2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.mnuRating2.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating2.Text = "&2: Нудный"
        '
        'mnuRating3
        '
        Me.mnuRating3.Name = "mnuRating3"
        Me.mnuRating3.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.mnuRating3.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating3.Text = "&3: Вялый"
        '
        'mnuRating4
        '
        Me.mnuRating4.Name = "mnuRating4"
        Me.mnuRating4.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.mnuRating4.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating4.Text = "&4: Что-то в нем есть"
        '
        'mnuRating5
        '
        Me.mnuRating5.Name = "mnuRating5"
        Me.mnuRating5.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.mnuRating5.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating5.Text = "&5: Фифти-фифти"
        '
        'mnuRating6
        '
        Me.mnuRating6.Name = "mnuRating6"
        Me.mnuRating6.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.mnuRating6.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating6.Text = "&6: Прикольный"
        '
        'mnuRating7
        '
        Me.mnuRating7.Name = "mnuRating7"
        Me.mnuRating7.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.mnuRating7.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating7.Text = "&7: Достойный"
        '
        'mnuRating8
        '
        Me.mnuRating8.Name = "mnuRating8"
        Me.mnuRating8.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.mnuRating8.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating8.Text = "&8: Интересный"
        '
        'mnuRating9
        '
        Me.mnuRating9.Name = "mnuRating9"
        Me.mnuRating9.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.mnuRating9.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating9.Text = "&9: Зверский"
        '
        'mnuRating10
        '
        Me.mnuRating10.Name = "mnuRating10"
        Me.mnuRating10.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.mnuRating10.Size = New System.Drawing.Size(220, 22)
        Me.mnuRating10.Text = "1&0: Тут играл Зорин"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(259, 6)
        '
        'mnuCloseWindow
        '
        Me.mnuCloseWindow.Name = "mnuCloseWindow"
        Me.mnuCloseWindow.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.mnuCloseWindow.Size = New System.Drawing.Size(262, 22)
        Me.mnuCloseWindow.Text = "Закрыть окно"
        '
        'mnuEdit
        '
        Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCopy, Me.mnuPaste, Me.mnuDelete, Me.ToolStripSeparator5, Me.mnuSelectAll})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(75, 20)
        Me.mnuEdit.Text = "Операции"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = CType(resources.GetObject("mnuCopy.Image"), System.Drawing.Image)
        Me.mnuCopy.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuCopy.Size = New System.Drawing.Size(190, 22)
        Me.mnuCopy.Text = "Скопировать"
        '
        'mnuPaste
        '
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnuPaste.Size = New System.Drawing.Size(190, 22)
        Me.mnuPaste.Text = "Вставить"
        '
        'mnuDelete
        '
        Me.mnuDelete.Image = CType(resources.GetObject("mnuDelete.Image"), System.Drawing.Image)
        Me.mnuDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuDelete.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeyDisplayString = ""
        Me.mnuDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuDelete.Size = New System.Drawing.Size(190, 22)
        Me.mnuDelete.Text = "Удалить реплей"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(187, 6)
        '
        'mnuSelectAll
        '
        Me.mnuSelectAll.Image = CType(resources.GetObject("mnuSelectAll.Image"), System.Drawing.Image)
        Me.mnuSelectAll.Name = "mnuSelectAll"
        Me.mnuSelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.mnuSelectAll.Size = New System.Drawing.Size(190, 22)
        Me.mnuSelectAll.Text = "Выделить все"
        '
        'mnuPanels
        '
        Me.mnuPanels.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReplayViewToolBar, Me.mnuStatusBar, Me.mnuTreeFolders})
        Me.mnuPanels.Name = "mnuPanels"
        Me.mnuPanels.Size = New System.Drawing.Size(61, 20)
        Me.mnuPanels.Text = "Панели"
        '
        'mnuReplayViewToolBar
        '
        Me.mnuReplayViewToolBar.Checked = True
        Me.mnuReplayViewToolBar.CheckOnClick = True
        Me.mnuReplayViewToolBar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuReplayViewToolBar.Name = "mnuReplayViewToolBar"
        Me.mnuReplayViewToolBar.Size = New System.Drawing.Size(217, 22)
        Me.mnuReplayViewToolBar.Text = "Информационная панель"
        '
        'mnuStatusBar
        '
        Me.mnuStatusBar.Checked = True
        Me.mnuStatusBar.CheckOnClick = True
        Me.mnuStatusBar.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuStatusBar.Name = "mnuStatusBar"
        Me.mnuStatusBar.Size = New System.Drawing.Size(217, 22)
        Me.mnuStatusBar.Text = "Строка состояния"
        '
        'mnuTreeFolders
        '
        Me.mnuTreeFolders.Checked = True
        Me.mnuTreeFolders.CheckOnClick = True
        Me.mnuTreeFolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnuTreeFolders.Name = "mnuTreeFolders"
        Me.mnuTreeFolders.Size = New System.Drawing.Size(217, 22)
        Me.mnuTreeFolders.Text = "Дерево папок"
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(0, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(891, 527)
        '
        'tvFolders
        '
        Me.tvFolders.ContextMenuStrip = Me.cmFolders
        Me.tvFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFolders.HotTracking = True
        Me.tvFolders.ImageIndex = 0
        Me.tvFolders.ImageList = Me.TreeNodeImageList
        Me.tvFolders.LabelEdit = True
        Me.tvFolders.Location = New System.Drawing.Point(0, 0)
        Me.tvFolders.Name = "tvFolders"
        Me.tvFolders.SelectedImageIndex = 1
        Me.tvFolders.ShowNodeToolTips = True
        Me.tvFolders.Size = New System.Drawing.Size(318, 407)
        Me.tvFolders.TabIndex = 0
        '
        'cmFolders
        '
        Me.cmFolders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmtsNewFolder, Me.ToolStripSeparator7, Me.mnuOpenFolder, Me.cmtsReplaysFolder, Me.ToolStripSeparator6, Me.cmtsRefreshAll})
        Me.cmFolders.Name = "cmFolders"
        Me.cmFolders.Size = New System.Drawing.Size(214, 104)
        '
        'cmtsNewFolder
        '
        Me.cmtsNewFolder.Image = CType(resources.GetObject("cmtsNewFolder.Image"), System.Drawing.Image)
        Me.cmtsNewFolder.Name = "cmtsNewFolder"
        Me.cmtsNewFolder.Size = New System.Drawing.Size(213, 22)
        Me.cmtsNewFolder.Text = "Создать новую папку"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(210, 6)
        '
        'mnuOpenFolder
        '
        Me.mnuOpenFolder.Image = CType(resources.GetObject("mnuOpenFolder.Image"), System.Drawing.Image)
        Me.mnuOpenFolder.Name = "mnuOpenFolder"
        Me.mnuOpenFolder.Size = New System.Drawing.Size(213, 22)
        Me.mnuOpenFolder.Text = "Открыть в проводнике"
        '
        'cmtsReplaysFolder
        '
        Me.cmtsReplaysFolder.Image = CType(resources.GetObject("cmtsReplaysFolder.Image"), System.Drawing.Image)
        Me.cmtsReplaysFolder.Name = "cmtsReplaysFolder"
        Me.cmtsReplaysFolder.Size = New System.Drawing.Size(213, 22)
        Me.cmtsReplaysFolder.Text = "Перейти к папке реплеев"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(210, 6)
        '
        'cmtsRefreshAll
        '
        Me.cmtsRefreshAll.Image = CType(resources.GetObject("cmtsRefreshAll.Image"), System.Drawing.Image)
        Me.cmtsRefreshAll.Name = "cmtsRefreshAll"
        Me.cmtsRefreshAll.Size = New System.Drawing.Size(213, 22)
        Me.cmtsRefreshAll.Text = "Обновить дерево"
        '
        'spltMain
        '
        Me.spltMain.BackColor = System.Drawing.SystemColors.Control
        Me.spltMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spltMain.Location = New System.Drawing.Point(3, 173)
        Me.spltMain.Name = "spltMain"
        '
        'spltMain.Panel1
        '
        Me.spltMain.Panel1.Controls.Add(Me.tvFolders)
        '
        'spltMain.Panel2
        '
        Me.spltMain.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.spltMain.Panel2.Controls.Add(Me.lvReplays)
        Me.spltMain.Panel2.Controls.Add(Me.tsFolderName)
        Me.spltMain.Size = New System.Drawing.Size(938, 407)
        Me.spltMain.SplitterDistance = 318
        Me.spltMain.SplitterWidth = 5
        Me.spltMain.TabIndex = 1
        '
        'lvReplays
        '
        Me.lvReplays.AllowColumnReorder = True
        Me.lvReplays.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chReplay, Me.chArmies, Me.chMapName})
        Me.lvReplays.ContextMenuStrip = Me.cmReplays
        Me.lvReplays.Cursor = System.Windows.Forms.Cursors.Default
        Me.lvReplays.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvReplays.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lvReplays.LabelEdit = True
        Me.lvReplays.LargeImageList = Me.ListViewLargeImageList
        Me.lvReplays.Location = New System.Drawing.Point(0, 22)
        Me.lvReplays.Margin = New System.Windows.Forms.Padding(0)
        Me.lvReplays.Name = "lvReplays"
        Me.lvReplays.Size = New System.Drawing.Size(615, 385)
        Me.lvReplays.SmallImageList = Me.ListViewSmallImageList
        Me.lvReplays.TabIndex = 2
        Me.lvReplays.TileSize = New System.Drawing.Size(300, 50)
        Me.lvReplays.UseCompatibleStateImageBehavior = False
        Me.lvReplays.View = System.Windows.Forms.View.Details
        '
        'chReplay
        '
        Me.chReplay.Text = "Реплей"
        Me.chReplay.Width = 297
        '
        'chArmies
        '
        Me.chArmies.Text = "Армии игроков"
        Me.chArmies.Width = 175
        '
        'chMapName
        '
        Me.chMapName.Text = "Карта"
        Me.chMapName.Width = 130
        '
        'cmReplays
        '
        Me.cmReplays.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContextPlayReplay, Me.ToolStripMenuItem1, Me.mnuContextRenameAutomatic, Me.mnuContextRenameManual, Me.mnuContextAdvMove, Me.ToolStripSeparator8, Me.mnuContextRating, Me.ToolStripSeparator2, Me.mnuContextCopy, Me.mnuContextDelete, Me.ToolStripSeparator3, Me.mnuContextInfo})
        Me.cmReplays.Name = "cmReplays"
        Me.cmReplays.Size = New System.Drawing.Size(263, 204)
        '
        'mnuContextPlayReplay
        '
        Me.mnuContextPlayReplay.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.mnuContextPlayReplay.Image = CType(resources.GetObject("mnuContextPlayReplay.Image"), System.Drawing.Image)
        Me.mnuContextPlayReplay.Name = "mnuContextPlayReplay"
        Me.mnuContextPlayReplay.ShortcutKeyDisplayString = "Ctrl+Alt+P, DblClick"
        Me.mnuContextPlayReplay.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuContextPlayReplay.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextPlayReplay.Text = "&Просмотреть"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(259, 6)
        '
        'mnuContextRenameAutomatic
        '
        Me.mnuContextRenameAutomatic.Image = CType(resources.GetObject("mnuContextRenameAutomatic.Image"), System.Drawing.Image)
        Me.mnuContextRenameAutomatic.Name = "mnuContextRenameAutomatic"
        Me.mnuContextRenameAutomatic.ShortcutKeyDisplayString = ""
        Me.mnuContextRenameAutomatic.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
                    Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.mnuContextRenameAutomatic.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextRenameAutomatic.Text = "&Автопереименовать"
        '
        'mnuContextRenameManual
        '
        Me.mnuContextRenameManual.Image = CType(resources.GetObject("mnuContextRenameManual.Image"), System.Drawing.Image)
        Me.mnuContextRenameManual.Name = "mnuContextRenameManual"
        Me.mnuContextRenameManual.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuContextRenameManual.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextRenameManual.Text = "&Сохранить вручную"
        '
        'mnuContextAdvMove
        '
        Me.mnuContextAdvMove.Image = CType(resources.GetObject("mnuContextAdvMove.Image"), System.Drawing.Image)
        Me.mnuContextAdvMove.Name = "mnuContextAdvMove"
        Me.mnuContextAdvMove.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnuContextAdvMove.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextAdvMove.Text = "Распределить"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(259, 6)
        '
        'mnuContextRating
        '
        Me.mnuContextRating.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuContextNoRating, Me.mnuContextRating1, Me.mnuContextRating2, Me.mnuContextRating3, Me.mnuContextRating4, Me.mnuContextRating5, Me.mnuContextRating6, Me.mnuContextRating7, Me.mnuContextRating8, Me.mnuContextRating9, Me.mnuContextRating10})
        Me.mnuContextRating.Image = CType(resources.GetObject("mnuContextRating.Image"), System.Drawing.Image)
        Me.mnuContextRating.Name = "mnuContextRating"
        Me.mnuContextRating.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextRating.Text = "&Рейтинг"
        '
        'mnuContextNoRating
        '
        Me.mnuContextNoRating.Name = "mnuContextNoRating"
        Me.mnuContextNoRating.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuContextNoRating.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextNoRating.Text = "&Нет рейтинга"
        '
        'mnuContextRating1
        '
        Me.mnuContextRating1.Name = "mnuContextRating1"
        Me.mnuContextRating1.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.mnuContextRating1.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating1.Text = "&1: Не интересный"
        '
        'mnuContextRating2
        '
        Me.mnuContextRating2.Name = "mnuContextRating2"
        Me.mnuContextRating2.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.mnuContextRating2.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating2.Text = "&2: Нудный"
        '
        'mnuContextRating3
        '
        Me.mnuContextRating3.Name = "mnuContextRating3"
        Me.mnuContextRating3.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.mnuContextRating3.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating3.Text = "&3: Вялый"
        '
        'mnuContextRating4
        '
        Me.mnuContextRating4.Name = "mnuContextRating4"
        Me.mnuContextRating4.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.mnuContextRating4.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating4.Text = "&4: Что-то в нем есть"
        '
        'mnuContextRating5
        '
        Me.mnuContextRating5.Name = "mnuContextRating5"
        Me.mnuContextRating5.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.mnuContextRating5.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating5.Text = "&5: Фифти-фифти"
        '
        'mnuContextRating6
        '
        Me.mnuContextRating6.Name = "mnuContextRating6"
        Me.mnuContextRating6.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.mnuContextRating6.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating6.Text = "&6: Прикольный"
        '
        'mnuContextRating7
        '
        Me.mnuContextRating7.Name = "mnuContextRating7"
        Me.mnuContextRating7.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.mnuContextRating7.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating7.Text = "&7: Достойный"
        '
        'mnuContextRating8
        '
        Me.mnuContextRating8.Name = "mnuContextRating8"
        Me.mnuContextRating8.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.mnuContextRating8.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating8.Text = "&8: Интересный"
        '
        'mnuContextRating9
        '
        Me.mnuContextRating9.Name = "mnuContextRating9"
        Me.mnuContextRating9.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.mnuContextRating9.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating9.Text = "&9: Зверский"
        '
        'mnuContextRating10
        '
        Me.mnuContextRating10.Name = "mnuContextRating10"
        Me.mnuContextRating10.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D0), System.Windows.Forms.Keys)
        Me.mnuContextRating10.Size = New System.Drawing.Size(220, 22)
        Me.mnuContextRating10.Text = "1&0: Тут играл Зорин"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(259, 6)
        '
        'mnuContextCopy
        '
        Me.mnuContextCopy.Enabled = False
        Me.mnuContextCopy.Image = CType(resources.GetObject("mnuContextCopy.Image"), System.Drawing.Image)
        Me.mnuContextCopy.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuContextCopy.Name = "mnuContextCopy"
        Me.mnuContextCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnuContextCopy.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextCopy.Text = "&Скопировать"
        '
        'mnuContextDelete
        '
        Me.mnuContextDelete.Image = CType(resources.GetObject("mnuContextDelete.Image"), System.Drawing.Image)
        Me.mnuContextDelete.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.mnuContextDelete.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuContextDelete.Name = "mnuContextDelete"
        Me.mnuContextDelete.ShortcutKeyDisplayString = "Del"
        Me.mnuContextDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuContextDelete.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextDelete.Text = "&Удалить реплей"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(259, 6)
        '
        'mnuContextInfo
        '
        Me.mnuContextInfo.Image = CType(resources.GetObject("mnuContextInfo.Image"), System.Drawing.Image)
        Me.mnuContextInfo.Name = "mnuContextInfo"
        Me.mnuContextInfo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuContextInfo.Size = New System.Drawing.Size(262, 22)
        Me.mnuContextInfo.Text = "П&одробная информация"
        '
        'tsFolderName
        '
        Me.tsFolderName.AutoSize = False
        Me.tsFolderName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tsFolderName.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tsFolderName.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLabelFolderName, Me.sbtnListView})
        Me.tsFolderName.Location = New System.Drawing.Point(0, 0)
        Me.tsFolderName.Name = "tsFolderName"
        Me.tsFolderName.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.tsFolderName.Size = New System.Drawing.Size(615, 22)
        Me.tsFolderName.TabIndex = 0
        '
        'tsLabelFolderName
        '
        Me.tsLabelFolderName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.tsLabelFolderName.Name = "tsLabelFolderName"
        Me.tsLabelFolderName.Size = New System.Drawing.Size(77, 19)
        Me.tsLabelFolderName.Text = "<foldername>"
        '
        'sbtnListView
        '
        Me.sbtnListView.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.sbtnListView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCardsView, Me.ReplayListViewSeparator, Me.tsLargeIconsView, Me.tsTableNew, Me.tsTileView})
        Me.sbtnListView.Image = CType(resources.GetObject("sbtnListView.Image"), System.Drawing.Image)
        Me.sbtnListView.ImageTransparentColor = System.Drawing.Color.Black
        Me.sbtnListView.Name = "sbtnListView"
        Me.sbtnListView.Size = New System.Drawing.Size(56, 19)
        Me.sbtnListView.Text = "Вид"
        '
        'tsCardsView
        '
        Me.tsCardsView.Enabled = False
        Me.tsCardsView.Name = "tsCardsView"
        Me.tsCardsView.Size = New System.Drawing.Size(168, 22)
        Me.tsCardsView.Text = "Карточки"
        '
        'ReplayListViewSeparator
        '
        Me.ReplayListViewSeparator.Name = "ReplayListViewSeparator"
        Me.ReplayListViewSeparator.Size = New System.Drawing.Size(165, 6)
        '
        'tsLargeIconsView
        '
        Me.tsLargeIconsView.Name = "tsLargeIconsView"
        Me.tsLargeIconsView.Size = New System.Drawing.Size(168, 22)
        Me.tsLargeIconsView.Text = "Большие иконки"
        '
        'tsTableNew
        '
        Me.tsTableNew.Checked = True
        Me.tsTableNew.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsTableNew.Name = "tsTableNew"
        Me.tsTableNew.Size = New System.Drawing.Size(168, 22)
        Me.tsTableNew.Text = "Таблица"
        '
        'tsTileView
        '
        Me.tsTileView.Name = "tsTileView"
        Me.tsTileView.Size = New System.Drawing.Size(168, 22)
        Me.tsTileView.Text = "Плитка"
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsLabelGamePlayed, Me.tsLabelGameType, Me.tsLabelGameTime, Me.tsLabelGameRate, Me.tsLabelGameMode, Me.tsProgressBar})
        Me.ssMain.Location = New System.Drawing.Point(0, 607)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ssMain.ShowItemToolTips = True
        Me.ssMain.Size = New System.Drawing.Size(944, 22)
        Me.ssMain.TabIndex = 2
        '
        'tsLabelGamePlayed
        '
        Me.tsLabelGamePlayed.AutoSize = False
        Me.tsLabelGamePlayed.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tsLabelGamePlayed.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsLabelGamePlayed.Name = "tsLabelGamePlayed"
        Me.tsLabelGamePlayed.Size = New System.Drawing.Size(200, 17)
        '
        'tsLabelGameType
        '
        Me.tsLabelGameType.AutoSize = False
        Me.tsLabelGameType.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tsLabelGameType.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsLabelGameType.Name = "tsLabelGameType"
        Me.tsLabelGameType.Size = New System.Drawing.Size(125, 17)
        '
        'tsLabelGameTime
        '
        Me.tsLabelGameTime.AutoSize = False
        Me.tsLabelGameTime.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tsLabelGameTime.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsLabelGameTime.Name = "tsLabelGameTime"
        Me.tsLabelGameTime.Size = New System.Drawing.Size(250, 17)
        '
        'tsLabelGameRate
        '
        Me.tsLabelGameRate.AutoSize = False
        Me.tsLabelGameRate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tsLabelGameRate.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsLabelGameRate.Name = "tsLabelGameRate"
        Me.tsLabelGameRate.Size = New System.Drawing.Size(80, 17)
        '
        'tsLabelGameMode
        '
        Me.tsLabelGameMode.AutoSize = False
        Me.tsLabelGameMode.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.tsLabelGameMode.BorderStyle = System.Windows.Forms.Border3DStyle.Etched
        Me.tsLabelGameMode.Name = "tsLabelGameMode"
        Me.tsLabelGameMode.Size = New System.Drawing.Size(75, 17)
        '
        'tsProgressBar
        '
        Me.tsProgressBar.Name = "tsProgressBar"
        Me.tsProgressBar.Size = New System.Drawing.Size(100, 16)
        '
        'LayoutPublic
        '
        Me.LayoutPublic.ColumnCount = 1
        Me.LayoutPublic.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutPublic.Controls.Add(Me.Layout_TopSide, 0, 0)
        Me.LayoutPublic.Controls.Add(Me.spltMain, 0, 1)
        Me.LayoutPublic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutPublic.Location = New System.Drawing.Point(0, 24)
        Me.LayoutPublic.Name = "LayoutPublic"
        Me.LayoutPublic.RowCount = 2
        Me.LayoutPublic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 170.0!))
        Me.LayoutPublic.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.LayoutPublic.Size = New System.Drawing.Size(944, 583)
        Me.LayoutPublic.TabIndex = 2
        '
        'Layout_TopSide
        '
        Me.Layout_TopSide.ColumnCount = 2
        Me.Layout_TopSide.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 155.0!))
        Me.Layout_TopSide.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.Layout_TopSide.Controls.Add(Me.lvPlayers, 1, 0)
        Me.Layout_TopSide.Controls.Add(Me.picMapImage, 0, 0)
        Me.Layout_TopSide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Layout_TopSide.Location = New System.Drawing.Point(3, 3)
        Me.Layout_TopSide.Name = "Layout_TopSide"
        Me.Layout_TopSide.RowCount = 1
        Me.Layout_TopSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.Layout_TopSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.Layout_TopSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.Layout_TopSide.Size = New System.Drawing.Size(938, 164)
        Me.Layout_TopSide.TabIndex = 3
        '
        'lvPlayers
        '
        Me.lvPlayers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chPlayer, Me.chNick, Me.chFaction, Me.chColor, Me.chTeam, Me.chUID})
        Me.lvPlayers.ContextMenuStrip = Me.cmPlayersList
        Me.lvPlayers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvPlayers.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lvPlayers.FullRowSelect = True
        Me.lvPlayers.LabelWrap = False
        Me.lvPlayers.Location = New System.Drawing.Point(158, 0)
        Me.lvPlayers.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.lvPlayers.MultiSelect = False
        Me.lvPlayers.Name = "lvPlayers"
        Me.lvPlayers.ShowGroups = False
        Me.lvPlayers.ShowItemToolTips = True
        Me.lvPlayers.Size = New System.Drawing.Size(888, 164)
        Me.lvPlayers.TabIndex = 3
        Me.lvPlayers.UseCompatibleStateImageBehavior = False
        Me.lvPlayers.View = System.Windows.Forms.View.Details
        '
        'chPlayer
        '
        Me.chPlayer.Text = "Игрок"
        Me.chPlayer.Width = 64
        '
        'chNick
        '
        Me.chNick.Text = "Ник"
        Me.chNick.Width = 146
        '
        'chFaction
        '
        Me.chFaction.Text = "Фракция"
        Me.chFaction.Width = 215
        '
        'chColor
        '
        Me.chColor.Text = "Цвет"
        Me.chColor.Width = 100
        '
        'chTeam
        '
        Me.chTeam.Text = "Команда"
        Me.chTeam.Width = 90
        '
        'chUID
        '
        Me.chUID.Text = "UID"
        Me.chUID.Width = 170
        '
        'cmPlayersList
        '
        Me.cmPlayersList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPlayersIPLookUp})
        Me.cmPlayersList.Name = "cmPlayersList"
        Me.cmPlayersList.Size = New System.Drawing.Size(343, 26)
        '
        'mnuPlayersIPLookUp
        '
        Me.mnuPlayersIPLookUp.Image = CType(resources.GetObject("mnuPlayersIPLookUp.Image"), System.Drawing.Image)
        Me.mnuPlayersIPLookUp.Name = "mnuPlayersIPLookUp"
        Me.mnuPlayersIPLookUp.ShortcutKeyDisplayString = "Alt+I, DblClick"
        Me.mnuPlayersIPLookUp.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnuPlayersIPLookUp.Size = New System.Drawing.Size(342, 22)
        Me.mnuPlayersIPLookUp.Text = "Информация по IP адресу игрока"
        '
        'picMapImage
        '
        Me.picMapImage.ErrorImage = My.Resources.NoMapImage
        Me.picMapImage.Image = My.Resources.NoMapImage
        Me.picMapImage.InitialImage = Nothing
        Me.picMapImage.Location = New System.Drawing.Point(3, 3)
        Me.picMapImage.Name = "picMapImage"
        Me.picMapImage.Size = New System.Drawing.Size(149, 150)
        Me.picMapImage.TabIndex = 4
        Me.picMapImage.TabStop = False
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(259, 6)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(259, 6)
        '
        'frmReplays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 629)
        Me.Controls.Add(Me.LayoutPublic)
        Me.Controls.Add(Me.mnuMain)
        Me.Controls.Add(Me.ssMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmReplays"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Обзор реплеев"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.cmFolders.ResumeLayout(False)
        Me.spltMain.Panel1.ResumeLayout(False)
        Me.spltMain.Panel2.ResumeLayout(False)
        Me.spltMain.ResumeLayout(False)
        Me.cmReplays.ResumeLayout(False)
        Me.tsFolderName.ResumeLayout(False)
        Me.tsFolderName.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.LayoutPublic.ResumeLayout(False)
        Me.Layout_TopSide.ResumeLayout(False)
        Me.cmPlayersList.ResumeLayout(False)
        CType(Me.picMapImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
