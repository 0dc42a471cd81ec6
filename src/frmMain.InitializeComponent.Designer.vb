Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: Для MS Visual Studio нужна следующая процедура
    'Ее можно изменять, используя редактор MS Visual Studio.
    'Не следует изменять с помощью редактора исходного кода
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        ListViewItem1 = New System.Windows.Forms.ListViewItem(New String() {"Текущая версия программы", ""}, -1)
        ListViewItem2 = New System.Windows.Forms.ListViewItem(New String() {"Общее количество сохраненных реплеев", ""}, -1)
        Me.lblExample = New System.Windows.Forms.Label
        Me.txtNameExample = New System.Windows.Forms.TextBox
        Me.chkRunMinimized = New System.Windows.Forms.CheckBox
        Me.chkAutoRun = New System.Windows.Forms.CheckBox
        Me.chkTrayIcon = New System.Windows.Forms.CheckBox
        Me.BrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        Me.tmrCheckReplay = New System.Windows.Forms.Timer(Me.components)
        Me.mnuContext = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuShowHide = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuViewReplays = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
        Me.niTrayIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.cmdMinimize = New System.Windows.Forms.Button
        Me.cmdAbout = New System.Windows.Forms.Button
        Me.cmdViewReplayes = New System.Windows.Forms.Button
        Me.cmdROTW = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.chkRepFiles = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdPlay = New System.Windows.Forms.Button
        Me.cmdBrowseForSound = New System.Windows.Forms.Button
        Me.txtNotifySound = New System.Windows.Forms.TextBox
        Me.chkPlayAutosaveChange = New System.Windows.Forms.CheckBox
        Me.chkUseStandartNotifySound = New System.Windows.Forms.CheckBox
        Me.chkNotifyWhenDone = New System.Windows.Forms.CheckBox
        Me.cmdDefaultRules = New System.Windows.Forms.Button
        Me.lblRulesDescription = New System.Windows.Forms.Label
        Me.BrowserFile = New System.Windows.Forms.OpenFileDialog
        Me.picMenu = New System.Windows.Forms.PictureBox
        Me.pnlAutosave = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.picRenameEnabled = New System.Windows.Forms.PictureBox
        Me.udMinReplaySize = New System.Windows.Forms.NumericUpDown
        Me.lblMinReplaySizeHelper = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkRenameSizeCheck = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkEnableAutoSave = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkCopyPath = New System.Windows.Forms.CheckBox
        Me.gbCopyPath = New System.Windows.Forms.GroupBox
        Me.pbWhatIdWhat = New System.Windows.Forms.PictureBox
        Me.optCopyFilePath = New System.Windows.Forms.RadioButton
        Me.optCopyTextPath = New System.Windows.Forms.RadioButton
        Me.chkWhatIsWhat = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmdShowFolder = New System.Windows.Forms.Button
        Me.cmdBrowseReplayDir = New System.Windows.Forms.Button
        Me.cmdAutoDetectReplayDir = New System.Windows.Forms.Button
        Me.txtReplayDir = New System.Windows.Forms.TextBox
        Me.chkUseAdvancedMove = New System.Windows.Forms.CheckBox
        Me.txtMoveAfterSave = New System.Windows.Forms.TextBox
        Me.cmdBrowseMoveAfterToDir = New System.Windows.Forms.Button
        Me.gbHotkey = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.optSaveOnHotkey = New System.Windows.Forms.RadioButton
        Me.gbSaveOnHotkey = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtHotkey = New System.Windows.Forms.TextBox
        Me.chkHotkeyAlt = New System.Windows.Forms.CheckBox
        Me.chkHotkeyShift = New System.Windows.Forms.CheckBox
        Me.chkHotkeyControl = New System.Windows.Forms.CheckBox
        Me.chkRenameEvenIfSize = New System.Windows.Forms.CheckBox
        Me.optSaveAutomatic = New System.Windows.Forms.RadioButton
        Me.pnlHotkeys = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlDirectories = New System.Windows.Forms.Panel
        Me.lblCurrectMenuTitle = New System.Windows.Forms.Label
        Me.pnlRenameRules = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tvRenameOptions = New System.Windows.Forms.TreeView
        Me.txtRenameMask = New System.Windows.Forms.TextBox
        Me.cmdTags = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.pnlNotify = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.pnlSettings = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lvInfo = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.chkAlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.tmrGlobalHotkeys = New System.Windows.Forms.Timer(Me.components)
        Me.pnlReplayPlayer = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.lblResolution = New System.Windows.Forms.Label
        Me.cboResolution = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkRunInWindow = New System.Windows.Forms.CheckBox
        Me.chkUseCloseHotkey = New System.Windows.Forms.CheckBox
        Me.chkCloseAfterStop = New System.Windows.Forms.CheckBox
        Me.chkStartPlayImmediatly = New System.Windows.Forms.CheckBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pnlAdvancedMove = New System.Windows.Forms.Panel
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.pnlUseSecondaryMove = New System.Windows.Forms.Panel
        Me.chkMoveToAdvFolders = New System.Windows.Forms.CheckBox
        Me.pnlMoveAfterSave2 = New System.Windows.Forms.Panel
        Me.txtMoveAfterSaveMask = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cmdTagsForFolders = New System.Windows.Forms.Button
        Me.picMoreInfoMoveAfterSave = New System.Windows.Forms.PictureBox
        Me.pnlMoveAfterSave1 = New System.Windows.Forms.Panel
        Me.Label22 = New System.Windows.Forms.Label
        Me.cmdLikeTheReplays = New System.Windows.Forms.Button
        Me.cmdOpenMoveFolder = New System.Windows.Forms.Button
        Me.cmdInfoAboutMove = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.mnuContext.SuspendLayout()
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAutosave.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.picRenameEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.udMinReplaySize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.gbCopyPath.SuspendLayout()
        CType(Me.pbWhatIdWhat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbHotkey.SuspendLayout()
        Me.gbSaveOnHotkey.SuspendLayout()
        Me.pnlHotkeys.SuspendLayout()
        Me.pnlDirectories.SuspendLayout()
        Me.pnlRenameRules.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.pnlNotify.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.pnlSettings.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.pnlReplayPlayer.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.pnlAdvancedMove.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.pnlUseSecondaryMove.SuspendLayout()
        Me.pnlMoveAfterSave2.SuspendLayout()
        CType(Me.picMoreInfoMoveAfterSave, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMoveAfterSave1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblExample
        '
        Me.lblExample.AutoSize = True
        Me.lblExample.Location = New System.Drawing.Point(8, 240)
        Me.lblExample.Name = "lblExample"
        Me.lblExample.Size = New System.Drawing.Size(182, 13)
        Me.lblExample.TabIndex = 2
        Me.lblExample.Text = "Пример сгенерированного имени:"
        '
        'txtNameExample
        '
        Me.txtNameExample.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNameExample.Location = New System.Drawing.Point(8, 264)
        Me.txtNameExample.Multiline = True
        Me.txtNameExample.Name = "txtNameExample"
        Me.txtNameExample.ReadOnly = True
        Me.txtNameExample.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNameExample.Size = New System.Drawing.Size(472, 40)
        Me.txtNameExample.TabIndex = 1
        Me.txtNameExample.Text = "1v1 Player1(AFG)+Player2(AFG) vs Player3(AFG)+Player4(AFG) on Fallen Empire (4)" & _
            " at 15'е Июля 2008, 20:43"
        Me.txtNameExample.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtNameExample.WordWrap = False
        '
        'chkRunMinimized
        '
        Me.chkRunMinimized.AutoSize = True
        Me.chkRunMinimized.Location = New System.Drawing.Point(24, 104)
        Me.chkRunMinimized.Name = "chkRunMinimized"
        Me.chkRunMinimized.Size = New System.Drawing.Size(134, 17)
        Me.chkRunMinimized.TabIndex = 0
        Me.chkRunMinimized.Text = "Запускать свернутой"
        Me.chkRunMinimized.UseVisualStyleBackColor = True
        '
        'chkAutoRun
        '
        Me.chkAutoRun.AutoSize = True
        Me.chkAutoRun.Location = New System.Drawing.Point(24, 72)
        Me.chkAutoRun.Name = "chkAutoRun"
        Me.chkAutoRun.Size = New System.Drawing.Size(166, 17)
        Me.chkAutoRun.TabIndex = 0
        Me.chkAutoRun.Text = "Записаться в автозагрузку"
        Me.chkAutoRun.UseVisualStyleBackColor = True
        '
        'chkTrayIcon
        '
        Me.chkTrayIcon.AutoSize = True
        Me.chkTrayIcon.Location = New System.Drawing.Point(24, 40)
        Me.chkTrayIcon.Name = "chkTrayIcon"
        Me.chkTrayIcon.Size = New System.Drawing.Size(161, 17)
        Me.chkTrayIcon.TabIndex = 0
        Me.chkTrayIcon.Text = "Иконка программы в трее"
        Me.chkTrayIcon.UseVisualStyleBackColor = True
        '
        'tmrCheckReplay
        '
        Me.tmrCheckReplay.Interval = 500
        '
        'mnuContext
        '
        Me.mnuContext.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuShowHide, Me.mnuViewReplays, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuContext.Name = "mnuContext"
        Me.mnuContext.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.mnuContext.Size = New System.Drawing.Size(308, 76)
        '
        'mnuShowHide
        '
        Me.mnuShowHide.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.mnuShowHide.Image = CType(resources.GetObject("mnuShowHide.Image"), System.Drawing.Image)
        Me.mnuShowHide.Name = "mnuShowHide"
        Me.mnuShowHide.ShortcutKeyDisplayString = "Shift+F12, DblClick"
        Me.mnuShowHide.Size = New System.Drawing.Size(307, 22)
        Me.mnuShowHide.Text = "Свернуть EvdeLix .NET"
        '
        'mnuViewReplays
        '
        Me.mnuViewReplays.Image = CType(resources.GetObject("mnuViewReplays.Image"), System.Drawing.Image)
        Me.mnuViewReplays.Name = "mnuViewReplays"
        Me.mnuViewReplays.ShortcutKeyDisplayString = "Shift+F11"
        Me.mnuViewReplays.Size = New System.Drawing.Size(307, 22)
        Me.mnuViewReplays.Text = "Обзор реплеев"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(304, 6)
        '
        'mnuExit
        '
        Me.mnuExit.Image = CType(resources.GetObject("mnuExit.Image"), System.Drawing.Image)
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.ShortcutKeyDisplayString = ""
        Me.mnuExit.Size = New System.Drawing.Size(307, 22)
        Me.mnuExit.Text = "Выйти из программы"
        '
        'niTrayIcon
        '
        Me.niTrayIcon.ContextMenuStrip = Me.mnuContext
        Me.niTrayIcon.Icon = CType(resources.GetObject("niTrayIcon.Icon"), System.Drawing.Icon)
        Me.niTrayIcon.Text = "EvdeLix .NET"
        '
        'cmdMinimize
        '
        Me.cmdMinimize.Location = New System.Drawing.Point(312, 184)
        Me.cmdMinimize.Name = "cmdMinimize"
        Me.cmdMinimize.Size = New System.Drawing.Size(76, 22)
        Me.cmdMinimize.TabIndex = 8
        Me.cmdMinimize.Text = "Свернуть"
        Me.cmdMinimize.UseVisualStyleBackColor = True
        '
        'cmdAbout
        '
        Me.cmdAbout.Location = New System.Drawing.Point(312, 160)
        Me.cmdAbout.Name = "cmdAbout"
        Me.cmdAbout.Size = New System.Drawing.Size(164, 22)
        Me.cmdAbout.TabIndex = 5
        Me.cmdAbout.Text = "О программе"
        Me.cmdAbout.UseVisualStyleBackColor = True
        '
        'cmdViewReplayes
        '
        Me.cmdViewReplayes.Location = New System.Drawing.Point(312, 32)
        Me.cmdViewReplayes.Name = "cmdViewReplayes"
        Me.cmdViewReplayes.Size = New System.Drawing.Size(164, 22)
        Me.cmdViewReplayes.TabIndex = 3
        Me.cmdViewReplayes.Text = "Обзор реплеев (Shift-F11)"
        Me.cmdViewReplayes.UseVisualStyleBackColor = True
        '
        'cmdROTW
        '
        Me.cmdROTW.Enabled = False
        Me.cmdROTW.Location = New System.Drawing.Point(312, 56)
        Me.cmdROTW.Name = "cmdROTW"
        Me.cmdROTW.Size = New System.Drawing.Size(164, 22)
        Me.cmdROTW.TabIndex = 8
        Me.cmdROTW.Text = "Ч.П.О.К."
        Me.cmdROTW.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(312, 136)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(164, 22)
        Me.cmdUpdate.TabIndex = 2
        Me.cmdUpdate.Text = "Проверить обновления"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(400, 184)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(76, 22)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "Выход"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'chkRepFiles
        '
        Me.chkRepFiles.AutoSize = True
        Me.chkRepFiles.Location = New System.Drawing.Point(24, 136)
        Me.chkRepFiles.Name = "chkRepFiles"
        Me.chkRepFiles.Size = New System.Drawing.Size(187, 17)
        Me.chkRepFiles.TabIndex = 0
        Me.chkRepFiles.Text = "Ассоциировать с *.rep файлами"
        Me.chkRepFiles.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(189, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Путь к звуковому файлу в системе:"
        '
        'cmdPlay
        '
        Me.cmdPlay.Location = New System.Drawing.Point(24, 176)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.Size = New System.Drawing.Size(120, 22)
        Me.cmdPlay.TabIndex = 4
        Me.cmdPlay.Text = "Прослушать"
        Me.cmdPlay.UseVisualStyleBackColor = True
        '
        'cmdBrowseForSound
        '
        Me.cmdBrowseForSound.Location = New System.Drawing.Point(376, 176)
        Me.cmdBrowseForSound.Name = "cmdBrowseForSound"
        Me.cmdBrowseForSound.Size = New System.Drawing.Size(91, 22)
        Me.cmdBrowseForSound.TabIndex = 4
        Me.cmdBrowseForSound.Text = "Обзор..."
        Me.cmdBrowseForSound.UseVisualStyleBackColor = True
        '
        'txtNotifySound
        '
        Me.txtNotifySound.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.txtNotifySound.Location = New System.Drawing.Point(16, 144)
        Me.txtNotifySound.Name = "txtNotifySound"
        Me.txtNotifySound.ReadOnly = True
        Me.txtNotifySound.Size = New System.Drawing.Size(456, 20)
        Me.txtNotifySound.TabIndex = 2
        '
        'chkPlayAutosaveChange
        '
        Me.chkPlayAutosaveChange.AutoSize = True
        Me.chkPlayAutosaveChange.Location = New System.Drawing.Point(24, 272)
        Me.chkPlayAutosaveChange.Name = "chkPlayAutosaveChange"
        Me.chkPlayAutosaveChange.Size = New System.Drawing.Size(244, 17)
        Me.chkPlayAutosaveChange.TabIndex = 3
        Me.chkPlayAutosaveChange.Text = "Оповещение о изменении автосохранения"
        Me.chkPlayAutosaveChange.UseVisualStyleBackColor = True
        '
        'chkUseStandartNotifySound
        '
        Me.chkUseStandartNotifySound.AutoSize = True
        Me.chkUseStandartNotifySound.Location = New System.Drawing.Point(48, 72)
        Me.chkUseStandartNotifySound.Name = "chkUseStandartNotifySound"
        Me.chkUseStandartNotifySound.Size = New System.Drawing.Size(232, 17)
        Me.chkUseStandartNotifySound.TabIndex = 3
        Me.chkUseStandartNotifySound.Text = "Использовать встроенный нотификатор"
        Me.chkUseStandartNotifySound.UseVisualStyleBackColor = True
        '
        'chkNotifyWhenDone
        '
        Me.chkNotifyWhenDone.AutoSize = True
        Me.chkNotifyWhenDone.Location = New System.Drawing.Point(24, 40)
        Me.chkNotifyWhenDone.Name = "chkNotifyWhenDone"
        Me.chkNotifyWhenDone.Size = New System.Drawing.Size(305, 17)
        Me.chkNotifyWhenDone.TabIndex = 3
        Me.chkNotifyWhenDone.Text = "Оповещать о сохранении повтора звуковым сигналом"
        Me.chkNotifyWhenDone.UseVisualStyleBackColor = True
        '
        'cmdDefaultRules
        '
        Me.cmdDefaultRules.Location = New System.Drawing.Point(8, 136)
        Me.cmdDefaultRules.Name = "cmdDefaultRules"
        Me.cmdDefaultRules.Size = New System.Drawing.Size(152, 22)
        Me.cmdDefaultRules.TabIndex = 3
        Me.cmdDefaultRules.Text = "Значения по умолчанию"
        Me.cmdDefaultRules.UseVisualStyleBackColor = True
        '
        'lblRulesDescription
        '
        Me.lblRulesDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblRulesDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRulesDescription.Location = New System.Drawing.Point(240, 24)
        Me.lblRulesDescription.Name = "lblRulesDescription"
        Me.lblRulesDescription.Size = New System.Drawing.Size(240, 136)
        Me.lblRulesDescription.TabIndex = 2
        Me.lblRulesDescription.Text = resources.GetString("lblRulesDescription.Text")
        '
        'BrowserFile
        '
        Me.BrowserFile.Filter = "Sound files (*.wav)|*.wav"
        Me.BrowserFile.Title = "Выберите звуковой файл"
        '
        'picMenu
        '
        Me.picMenu.BackColor = System.Drawing.Color.White
        Me.picMenu.Location = New System.Drawing.Point(8, 64)
        Me.picMenu.Name = "picMenu"
        Me.picMenu.Size = New System.Drawing.Size(232, 312)
        Me.picMenu.TabIndex = 3
        Me.picMenu.TabStop = False
        '
        'pnlAutosave
        '
        Me.pnlAutosave.Controls.Add(Me.Label4)
        Me.pnlAutosave.Controls.Add(Me.GroupBox2)
        Me.pnlAutosave.Location = New System.Drawing.Point(248, 64)
        Me.pnlAutosave.Name = "pnlAutosave"
        Me.pnlAutosave.Size = New System.Drawing.Size(488, 312)
        Me.pnlAutosave.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label4.Image = My.Resources.Resources.MenuItemTitle
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(488, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Активатор автосохранения"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.picRenameEnabled)
        Me.GroupBox2.Controls.Add(Me.udMinReplaySize)
        Me.GroupBox2.Controls.Add(Me.lblMinReplaySizeHelper)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.chkRenameSizeCheck)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.chkEnableAutoSave)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(488, 312)
        Me.GroupBox2.TabIndex = 14
        Me.GroupBox2.TabStop = False
        '
        'picRenameEnabled
        '
        Me.picRenameEnabled.Image = My.Resources.Resources.ArmourYellow
        Me.picRenameEnabled.Location = New System.Drawing.Point(416, 32)
        Me.picRenameEnabled.Name = "picRenameEnabled"
        Me.picRenameEnabled.Size = New System.Drawing.Size(48, 48)
        Me.picRenameEnabled.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRenameEnabled.TabIndex = 15
        Me.picRenameEnabled.TabStop = False
        '
        'udMinReplaySize
        '
        Me.udMinReplaySize.Location = New System.Drawing.Point(280, 142)
        Me.udMinReplaySize.Maximum = New Decimal(New Integer() {4096, 0, 0, 0})
        Me.udMinReplaySize.Name = "udMinReplaySize"
        Me.udMinReplaySize.Size = New System.Drawing.Size(56, 20)
        Me.udMinReplaySize.TabIndex = 14
        Me.udMinReplaySize.ThousandsSeparator = True
        Me.udMinReplaySize.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lblMinReplaySizeHelper
        '
        Me.lblMinReplaySizeHelper.AutoSize = True
        Me.lblMinReplaySizeHelper.Location = New System.Drawing.Point(336, 146)
        Me.lblMinReplaySizeHelper.Name = "lblMinReplaySizeHelper"
        Me.lblMinReplaySizeHelper.Size = New System.Drawing.Size(54, 13)
        Me.lblMinReplaySizeHelper.TabIndex = 5
        Me.lblMinReplaySizeHelper.Text = "килобайт"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label12.Image = My.Resources.Resources.MenuItemTitle
        Me.Label12.Location = New System.Drawing.Point(0, 192)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(488, 17)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Информация"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label11.Image = My.Resources.Resources.MenuItemTitle
        Me.Label11.Location = New System.Drawing.Point(0, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(488, 17)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "О размерах реплея"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkRenameSizeCheck
        '
        Me.chkRenameSizeCheck.AutoSize = True
        Me.chkRenameSizeCheck.Location = New System.Drawing.Point(24, 144)
        Me.chkRenameSizeCheck.Name = "chkRenameSizeCheck"
        Me.chkRenameSizeCheck.Size = New System.Drawing.Size(211, 17)
        Me.chkRenameSizeCheck.TabIndex = 10
        Me.chkRenameSizeCheck.Text = "Не сохранять реплей, меньший чем:"
        Me.chkRenameSizeCheck.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(8, 216)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(472, 88)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = resources.GetString("Label7.Text")
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.UseMnemonic = False
        '
        'chkEnableAutoSave
        '
        Me.chkEnableAutoSave.AutoSize = True
        Me.chkEnableAutoSave.Location = New System.Drawing.Point(24, 48)
        Me.chkEnableAutoSave.Name = "chkEnableAutoSave"
        Me.chkEnableAutoSave.Size = New System.Drawing.Size(245, 17)
        Me.chkEnableAutoSave.TabIndex = 10
        Me.chkEnableAutoSave.Text = "Активировать автоматическое сохранение"
        Me.chkEnableAutoSave.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.chkCopyPath)
        Me.GroupBox1.Controls.Add(Me.gbCopyPath)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.cmdShowFolder)
        Me.GroupBox1.Controls.Add(Me.cmdBrowseReplayDir)
        Me.GroupBox1.Controls.Add(Me.cmdAutoDetectReplayDir)
        Me.GroupBox1.Controls.Add(Me.txtReplayDir)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(488, 312)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(16, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(305, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Путь к папке реплеев по умолчанию. Используется игрой:"
        '
        'chkCopyPath
        '
        Me.chkCopyPath.AutoSize = True
        Me.chkCopyPath.Checked = True
        Me.chkCopyPath.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCopyPath.Location = New System.Drawing.Point(16, 199)
        Me.chkCopyPath.Name = "chkCopyPath"
        Me.chkCopyPath.Size = New System.Drawing.Size(315, 17)
        Me.chkCopyPath.TabIndex = 10
        Me.chkCopyPath.Text = "Скопировать в буфер обмена путь к последнему реплею"
        Me.chkCopyPath.UseVisualStyleBackColor = True
        '
        'gbCopyPath
        '
        Me.gbCopyPath.Controls.Add(Me.pbWhatIdWhat)
        Me.gbCopyPath.Controls.Add(Me.optCopyFilePath)
        Me.gbCopyPath.Controls.Add(Me.optCopyTextPath)
        Me.gbCopyPath.Controls.Add(Me.chkWhatIsWhat)
        Me.gbCopyPath.Location = New System.Drawing.Point(8, 200)
        Me.gbCopyPath.Name = "gbCopyPath"
        Me.gbCopyPath.Size = New System.Drawing.Size(472, 96)
        Me.gbCopyPath.TabIndex = 15
        Me.gbCopyPath.TabStop = False
        '
        'pbWhatIdWhat
        '
        Me.pbWhatIdWhat.Image = CType(resources.GetObject("pbWhatIdWhat.Image"), System.Drawing.Image)
        Me.pbWhatIdWhat.Location = New System.Drawing.Point(288, 24)
        Me.pbWhatIdWhat.Name = "pbWhatIdWhat"
        Me.pbWhatIdWhat.Size = New System.Drawing.Size(48, 48)
        Me.pbWhatIdWhat.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbWhatIdWhat.TabIndex = 15
        Me.pbWhatIdWhat.TabStop = False
        '
        'optCopyFilePath
        '
        Me.optCopyFilePath.AutoSize = True
        Me.optCopyFilePath.Location = New System.Drawing.Point(32, 32)
        Me.optCopyFilePath.Name = "optCopyFilePath"
        Me.optCopyFilePath.Size = New System.Drawing.Size(165, 17)
        Me.optCopyFilePath.TabIndex = 14
        Me.optCopyFilePath.TabStop = True
        Me.optCopyFilePath.Text = "Копировать файловый путь"
        Me.optCopyFilePath.UseVisualStyleBackColor = True
        '
        'optCopyTextPath
        '
        Me.optCopyTextPath.AutoSize = True
        Me.optCopyTextPath.Checked = True
        Me.optCopyTextPath.Location = New System.Drawing.Point(32, 64)
        Me.optCopyTextPath.Name = "optCopyTextPath"
        Me.optCopyTextPath.Size = New System.Drawing.Size(167, 17)
        Me.optCopyTextPath.TabIndex = 14
        Me.optCopyTextPath.TabStop = True
        Me.optCopyTextPath.Text = "Копировать текстовый путь"
        Me.optCopyTextPath.UseVisualStyleBackColor = True
        '
        'chkWhatIsWhat
        '
        Me.chkWhatIsWhat.Location = New System.Drawing.Point(352, 37)
        Me.chkWhatIsWhat.Name = "chkWhatIsWhat"
        Me.chkWhatIsWhat.Size = New System.Drawing.Size(107, 22)
        Me.chkWhatIsWhat.TabIndex = 9
        Me.chkWhatIsWhat.Text = "Что есть что?"
        Me.chkWhatIsWhat.UseVisualStyleBackColor = True
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label25.Image = My.Resources.Resources.MenuItemTitle
        Me.Label25.Location = New System.Drawing.Point(0, 168)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(488, 17)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "Действие после сохранения"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label5.Image = My.Resources.Resources.MenuItemTitle
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(488, 17)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Папка реплеев"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdShowFolder
        '
        Me.cmdShowFolder.Location = New System.Drawing.Point(168, 128)
        Me.cmdShowFolder.Name = "cmdShowFolder"
        Me.cmdShowFolder.Size = New System.Drawing.Size(120, 22)
        Me.cmdShowFolder.TabIndex = 1
        Me.cmdShowFolder.Text = "Открыть папку"
        Me.cmdShowFolder.UseVisualStyleBackColor = True
        '
        'cmdBrowseReplayDir
        '
        Me.cmdBrowseReplayDir.Location = New System.Drawing.Point(24, 128)
        Me.cmdBrowseReplayDir.Name = "cmdBrowseReplayDir"
        Me.cmdBrowseReplayDir.Size = New System.Drawing.Size(120, 22)
        Me.cmdBrowseReplayDir.TabIndex = 1
        Me.cmdBrowseReplayDir.Text = "Установить ..."
        Me.cmdBrowseReplayDir.UseVisualStyleBackColor = True
        '
        'cmdAutoDetectReplayDir
        '
        Me.cmdAutoDetectReplayDir.Location = New System.Drawing.Point(376, 128)
        Me.cmdAutoDetectReplayDir.Name = "cmdAutoDetectReplayDir"
        Me.cmdAutoDetectReplayDir.Size = New System.Drawing.Size(88, 22)
        Me.cmdAutoDetectReplayDir.TabIndex = 1
        Me.cmdAutoDetectReplayDir.Text = "Автодетект"
        Me.cmdAutoDetectReplayDir.UseVisualStyleBackColor = True
        '
        'txtReplayDir
        '
        Me.txtReplayDir.Font = New System.Drawing.Font("Trebuchet MS", 8.0!)
        Me.txtReplayDir.Location = New System.Drawing.Point(16, 56)
        Me.txtReplayDir.Multiline = True
        Me.txtReplayDir.Name = "txtReplayDir"
        Me.txtReplayDir.ReadOnly = True
        Me.txtReplayDir.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtReplayDir.Size = New System.Drawing.Size(456, 56)
        Me.txtReplayDir.TabIndex = 0
        Me.txtReplayDir.Text = "C:\Documents and Settings\Администратор\Мои документы\Command and Conquer Generals" & _
            " Zero Hour Data\Replays"
        '
        'chkUseAdvancedMove
        '
        Me.chkUseAdvancedMove.AutoSize = True
        Me.chkUseAdvancedMove.Checked = True
        Me.chkUseAdvancedMove.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseAdvancedMove.Location = New System.Drawing.Point(16, 24)
        Me.chkUseAdvancedMove.Name = "chkUseAdvancedMove"
        Me.chkUseAdvancedMove.Size = New System.Drawing.Size(269, 17)
        Me.chkUseAdvancedMove.TabIndex = 8
        Me.chkUseAdvancedMove.Text = "Перемещать каждый реплей после сохранения"
        Me.chkUseAdvancedMove.UseVisualStyleBackColor = True
        '
        'txtMoveAfterSave
        '
        Me.txtMoveAfterSave.Font = New System.Drawing.Font("Trebuchet MS", 8.0!)
        Me.txtMoveAfterSave.Location = New System.Drawing.Point(0, 40)
        Me.txtMoveAfterSave.Multiline = True
        Me.txtMoveAfterSave.Name = "txtMoveAfterSave"
        Me.txtMoveAfterSave.ReadOnly = True
        Me.txtMoveAfterSave.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMoveAfterSave.Size = New System.Drawing.Size(472, 40)
        Me.txtMoveAfterSave.TabIndex = 0
        '
        'cmdBrowseMoveAfterToDir
        '
        Me.cmdBrowseMoveAfterToDir.Location = New System.Drawing.Point(368, 8)
        Me.cmdBrowseMoveAfterToDir.Name = "cmdBrowseMoveAfterToDir"
        Me.cmdBrowseMoveAfterToDir.Size = New System.Drawing.Size(104, 22)
        Me.cmdBrowseMoveAfterToDir.TabIndex = 9
        Me.cmdBrowseMoveAfterToDir.Text = "Установить..."
        Me.cmdBrowseMoveAfterToDir.UseVisualStyleBackColor = True
        '
        'gbHotkey
        '
        Me.gbHotkey.Controls.Add(Me.Label8)
        Me.gbHotkey.Controls.Add(Me.optSaveOnHotkey)
        Me.gbHotkey.Controls.Add(Me.gbSaveOnHotkey)
        Me.gbHotkey.Controls.Add(Me.optSaveAutomatic)
        Me.gbHotkey.Location = New System.Drawing.Point(0, 0)
        Me.gbHotkey.Name = "gbHotkey"
        Me.gbHotkey.Size = New System.Drawing.Size(488, 312)
        Me.gbHotkey.TabIndex = 11
        Me.gbHotkey.TabStop = False
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(16, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(456, 64)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Программы отслеживает нажатие определенных клавиш на клавиатуре в любое время, и," & _
            " как только засечет это событие, пытается переименовать файл последнего реплея " & _
            "(00000000.rep)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optSaveOnHotkey
        '
        Me.optSaveOnHotkey.AutoSize = True
        Me.optSaveOnHotkey.Location = New System.Drawing.Point(16, 61)
        Me.optSaveOnHotkey.Name = "optSaveOnHotkey"
        Me.optSaveOnHotkey.Size = New System.Drawing.Size(332, 17)
        Me.optSaveOnHotkey.TabIndex = 4
        Me.optSaveOnHotkey.Text = "Сохранять реплей при нажатии на хоткей (горячую клавишу)"
        Me.optSaveOnHotkey.UseVisualStyleBackColor = True
        '
        'gbSaveOnHotkey
        '
        Me.gbSaveOnHotkey.Controls.Add(Me.Label9)
        Me.gbSaveOnHotkey.Controls.Add(Me.Label6)
        Me.gbSaveOnHotkey.Controls.Add(Me.txtHotkey)
        Me.gbSaveOnHotkey.Controls.Add(Me.chkHotkeyAlt)
        Me.gbSaveOnHotkey.Controls.Add(Me.chkHotkeyShift)
        Me.gbSaveOnHotkey.Controls.Add(Me.chkHotkeyControl)
        Me.gbSaveOnHotkey.Controls.Add(Me.chkRenameEvenIfSize)
        Me.gbSaveOnHotkey.Location = New System.Drawing.Point(8, 64)
        Me.gbSaveOnHotkey.Name = "gbSaveOnHotkey"
        Me.gbSaveOnHotkey.Size = New System.Drawing.Size(472, 160)
        Me.gbSaveOnHotkey.TabIndex = 6
        Me.gbSaveOnHotkey.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Модификаторы:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(92, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Текущий хоткей:"
        '
        'txtHotkey
        '
        Me.txtHotkey.BackColor = System.Drawing.SystemColors.Window
        Me.txtHotkey.Location = New System.Drawing.Point(256, 32)
        Me.txtHotkey.Name = "txtHotkey"
        Me.txtHotkey.ReadOnly = True
        Me.txtHotkey.Size = New System.Drawing.Size(192, 20)
        Me.txtHotkey.TabIndex = 0
        '
        'chkHotkeyAlt
        '
        Me.chkHotkeyAlt.AutoSize = True
        Me.chkHotkeyAlt.Location = New System.Drawing.Point(344, 72)
        Me.chkHotkeyAlt.Name = "chkHotkeyAlt"
        Me.chkHotkeyAlt.Size = New System.Drawing.Size(38, 17)
        Me.chkHotkeyAlt.TabIndex = 8
        Me.chkHotkeyAlt.Text = "Alt"
        Me.chkHotkeyAlt.UseVisualStyleBackColor = True
        '
        'chkHotkeyShift
        '
        Me.chkHotkeyShift.AutoSize = True
        Me.chkHotkeyShift.Location = New System.Drawing.Point(408, 72)
        Me.chkHotkeyShift.Name = "chkHotkeyShift"
        Me.chkHotkeyShift.Size = New System.Drawing.Size(47, 17)
        Me.chkHotkeyShift.TabIndex = 8
        Me.chkHotkeyShift.Text = "Shift"
        Me.chkHotkeyShift.UseVisualStyleBackColor = True
        '
        'chkHotkeyControl
        '
        Me.chkHotkeyControl.AutoSize = True
        Me.chkHotkeyControl.Location = New System.Drawing.Point(256, 72)
        Me.chkHotkeyControl.Name = "chkHotkeyControl"
        Me.chkHotkeyControl.Size = New System.Drawing.Size(59, 17)
        Me.chkHotkeyControl.TabIndex = 8
        Me.chkHotkeyControl.Text = "Control"
        Me.chkHotkeyControl.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.chkHotkeyControl.UseVisualStyleBackColor = True
        '
        'chkRenameEvenIfSize
        '
        Me.chkRenameEvenIfSize.AutoSize = True
        Me.chkRenameEvenIfSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.chkRenameEvenIfSize.Location = New System.Drawing.Point(24, 120)
        Me.chkRenameEvenIfSize.Name = "chkRenameEvenIfSize"
        Me.chkRenameEvenIfSize.Size = New System.Drawing.Size(390, 17)
        Me.chkRenameEvenIfSize.TabIndex = 10
        Me.chkRenameEvenIfSize.Text = "Сохранять даже в том случае, если размер реплея меньше указанного"
        Me.chkRenameEvenIfSize.UseVisualStyleBackColor = True
        '
        'optSaveAutomatic
        '
        Me.optSaveAutomatic.AutoSize = True
        Me.optSaveAutomatic.Location = New System.Drawing.Point(16, 40)
        Me.optSaveAutomatic.Name = "optSaveAutomatic"
        Me.optSaveAutomatic.Size = New System.Drawing.Size(288, 17)
        Me.optSaveAutomatic.TabIndex = 4
        Me.optSaveAutomatic.Text = "Не использовать хоткей, сохранять автоматически"
        Me.optSaveAutomatic.UseVisualStyleBackColor = True
        '
        'pnlHotkeys
        '
        Me.pnlHotkeys.Controls.Add(Me.Label2)
        Me.pnlHotkeys.Controls.Add(Me.gbHotkey)
        Me.pnlHotkeys.Location = New System.Drawing.Point(248, 64)
        Me.pnlHotkeys.Name = "pnlHotkeys"
        Me.pnlHotkeys.Size = New System.Drawing.Size(488, 312)
        Me.pnlHotkeys.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label2.Image = My.Resources.Resources.MenuItemTitle
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(488, 17)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Автосохранение"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlDirectories
        '
        Me.pnlDirectories.Controls.Add(Me.GroupBox1)
        Me.pnlDirectories.Location = New System.Drawing.Point(248, 64)
        Me.pnlDirectories.Name = "pnlDirectories"
        Me.pnlDirectories.Size = New System.Drawing.Size(488, 312)
        Me.pnlDirectories.TabIndex = 4
        '
        'lblCurrectMenuTitle
        '
        Me.lblCurrectMenuTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblCurrectMenuTitle.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.lblCurrectMenuTitle.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.lblCurrectMenuTitle.Image = My.Resources.Resources.MainTitle
        Me.lblCurrectMenuTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblCurrectMenuTitle.Name = "lblCurrectMenuTitle"
        Me.lblCurrectMenuTitle.Size = New System.Drawing.Size(744, 60)
        Me.lblCurrectMenuTitle.TabIndex = 5
        Me.lblCurrectMenuTitle.Text = "lblCurrentMenuTitle "
        Me.lblCurrectMenuTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlRenameRules
        '
        Me.pnlRenameRules.Controls.Add(Me.GroupBox3)
        Me.pnlRenameRules.Location = New System.Drawing.Point(248, 64)
        Me.pnlRenameRules.Name = "pnlRenameRules"
        Me.pnlRenameRules.Size = New System.Drawing.Size(488, 312)
        Me.pnlRenameRules.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.tvRenameOptions)
        Me.GroupBox3.Controls.Add(Me.txtRenameMask)
        Me.GroupBox3.Controls.Add(Me.txtNameExample)
        Me.GroupBox3.Controls.Add(Me.cmdTags)
        Me.GroupBox3.Controls.Add(Me.cmdDefaultRules)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.lblRulesDescription)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.lblExample)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(488, 312)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        '
        'tvRenameOptions
        '
        Me.tvRenameOptions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tvRenameOptions.CheckBoxes = True
        Me.tvRenameOptions.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tvRenameOptions.HotTracking = True
        Me.tvRenameOptions.ItemHeight = 16
        Me.tvRenameOptions.LineColor = System.Drawing.Color.Blue
        Me.tvRenameOptions.Location = New System.Drawing.Point(8, 24)
        Me.tvRenameOptions.Name = "tvRenameOptions"
        Me.tvRenameOptions.Size = New System.Drawing.Size(224, 104)
        Me.tvRenameOptions.TabIndex = 1
        '
        'txtRenameMask
        '
        Me.txtRenameMask.Location = New System.Drawing.Point(8, 200)
        Me.txtRenameMask.Name = "txtRenameMask"
        Me.txtRenameMask.Size = New System.Drawing.Size(464, 20)
        Me.txtRenameMask.TabIndex = 14
        '
        'cmdTags
        '
        Me.cmdTags.Location = New System.Drawing.Point(376, 168)
        Me.cmdTags.Name = "cmdTags"
        Me.cmdTags.Size = New System.Drawing.Size(96, 22)
        Me.cmdTags.TabIndex = 3
        Me.cmdTags.Text = "Теги ..."
        Me.cmdTags.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label13.Image = My.Resources.Resources.MenuItemTitle
        Me.Label13.Location = New System.Drawing.Point(0, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(488, 17)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Правила автосохранения"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Маска для генерации:"
        '
        'pnlNotify
        '
        Me.pnlNotify.Controls.Add(Me.GroupBox4)
        Me.pnlNotify.Location = New System.Drawing.Point(248, 64)
        Me.pnlNotify.Name = "pnlNotify"
        Me.pnlNotify.Size = New System.Drawing.Size(488, 312)
        Me.pnlNotify.TabIndex = 7
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdBrowseForSound)
        Me.GroupBox4.Controls.Add(Me.cmdPlay)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.chkNotifyWhenDone)
        Me.GroupBox4.Controls.Add(Me.txtNotifySound)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.chkUseStandartNotifySound)
        Me.GroupBox4.Controls.Add(Me.chkPlayAutosaveChange)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(488, 312)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label15.Image = My.Resources.Resources.MenuItemTitle
        Me.Label15.Location = New System.Drawing.Point(0, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(488, 17)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "Оповещение о сохранении"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlSettings
        '
        Me.pnlSettings.Controls.Add(Me.GroupBox5)
        Me.pnlSettings.Location = New System.Drawing.Point(248, 64)
        Me.pnlSettings.Name = "pnlSettings"
        Me.pnlSettings.Size = New System.Drawing.Size(488, 312)
        Me.pnlSettings.TabIndex = 13
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lvInfo)
        Me.GroupBox5.Controls.Add(Me.cmdMinimize)
        Me.GroupBox5.Controls.Add(Me.cmdAbout)
        Me.GroupBox5.Controls.Add(Me.chkTrayIcon)
        Me.GroupBox5.Controls.Add(Me.cmdViewReplayes)
        Me.GroupBox5.Controls.Add(Me.chkAutoRun)
        Me.GroupBox5.Controls.Add(Me.cmdROTW)
        Me.GroupBox5.Controls.Add(Me.chkRunMinimized)
        Me.GroupBox5.Controls.Add(Me.cmdUpdate)
        Me.GroupBox5.Controls.Add(Me.chkAlwaysOnTop)
        Me.GroupBox5.Controls.Add(Me.chkRepFiles)
        Me.GroupBox5.Controls.Add(Me.cmdExit)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(488, 312)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        '
        'lvInfo
        '
        Me.lvInfo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvInfo.FullRowSelect = True
        Me.lvInfo.GridLines = True
        Me.lvInfo.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2})
        Me.lvInfo.Location = New System.Drawing.Point(8, 240)
        Me.lvInfo.MultiSelect = False
        Me.lvInfo.Name = "lvInfo"
        Me.lvInfo.Size = New System.Drawing.Size(472, 64)
        Me.lvInfo.TabIndex = 14
        Me.lvInfo.UseCompatibleStateImageBehavior = False
        Me.lvInfo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Параметр"
        Me.ColumnHeader1.Width = 300
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Значение"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 150
        '
        'chkAlwaysOnTop
        '
        Me.chkAlwaysOnTop.AutoSize = True
        Me.chkAlwaysOnTop.Location = New System.Drawing.Point(24, 168)
        Me.chkAlwaysOnTop.Name = "chkAlwaysOnTop"
        Me.chkAlwaysOnTop.Size = New System.Drawing.Size(116, 17)
        Me.chkAlwaysOnTop.TabIndex = 0
        Me.chkAlwaysOnTop.Text = "Поверх всех окон"
        Me.chkAlwaysOnTop.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label17.Image = My.Resources.Resources.MenuItemTitle
        Me.Label17.Location = New System.Drawing.Point(0, 216)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(488, 17)
        Me.Label17.TabIndex = 13
        Me.Label17.Text = "Статистика"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label16.Image = My.Resources.Resources.MenuItemTitle
        Me.Label16.Location = New System.Drawing.Point(0, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(488, 17)
        Me.Label16.TabIndex = 13
        Me.Label16.Text = "Настройки программы"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tmrGlobalHotkeys
        '
        Me.tmrGlobalHotkeys.Enabled = True
        Me.tmrGlobalHotkeys.Interval = 50
        '
        'pnlReplayPlayer
        '
        Me.pnlReplayPlayer.Controls.Add(Me.GroupBox6)
        Me.pnlReplayPlayer.Location = New System.Drawing.Point(248, 64)
        Me.pnlReplayPlayer.Name = "pnlReplayPlayer"
        Me.pnlReplayPlayer.Size = New System.Drawing.Size(488, 312)
        Me.pnlReplayPlayer.TabIndex = 14
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lblResolution)
        Me.GroupBox6.Controls.Add(Me.cboResolution)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.chkRunInWindow)
        Me.GroupBox6.Controls.Add(Me.chkUseCloseHotkey)
        Me.GroupBox6.Controls.Add(Me.chkCloseAfterStop)
        Me.GroupBox6.Controls.Add(Me.chkStartPlayImmediatly)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(488, 312)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'lblResolution
        '
        Me.lblResolution.AutoSize = True
        Me.lblResolution.Enabled = False
        Me.lblResolution.Location = New System.Drawing.Point(48, 160)
        Me.lblResolution.Name = "lblResolution"
        Me.lblResolution.Size = New System.Drawing.Size(87, 13)
        Me.lblResolution.TabIndex = 17
        Me.lblResolution.Text = "С разрешением"
        '
        'cboResolution
        '
        Me.cboResolution.Enabled = False
        Me.cboResolution.FormattingEnabled = True
        Me.cboResolution.Location = New System.Drawing.Point(160, 156)
        Me.cboResolution.Name = "cboResolution"
        Me.cboResolution.Size = New System.Drawing.Size(216, 21)
        Me.cboResolution.TabIndex = 16
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Location = New System.Drawing.Point(8, 216)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(472, 88)
        Me.Label18.TabIndex = 15
        Me.Label18.Text = resources.GetString("Label18.Text")
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRunInWindow
        '
        Me.chkRunInWindow.AutoSize = True
        Me.chkRunInWindow.Location = New System.Drawing.Point(24, 128)
        Me.chkRunInWindow.Name = "chkRunInWindow"
        Me.chkRunInWindow.Size = New System.Drawing.Size(140, 17)
        Me.chkRunInWindow.TabIndex = 14
        Me.chkRunInWindow.Text = "Запускать игру в окне"
        Me.chkRunInWindow.UseVisualStyleBackColor = True
        '
        'chkUseCloseHotkey
        '
        Me.chkUseCloseHotkey.AutoSize = True
        Me.chkUseCloseHotkey.Location = New System.Drawing.Point(24, 96)
        Me.chkUseCloseHotkey.Name = "chkUseCloseHotkey"
        Me.chkUseCloseHotkey.Size = New System.Drawing.Size(373, 17)
        Me.chkUseCloseHotkey.TabIndex = 14
        Me.chkUseCloseHotkey.Text = "Использовать горячую клавишу для остановки просмотра (Ctrl-Alt-X)"
        Me.chkUseCloseHotkey.UseVisualStyleBackColor = True
        '
        'chkCloseAfterStop
        '
        Me.chkCloseAfterStop.AutoSize = True
        Me.chkCloseAfterStop.Location = New System.Drawing.Point(24, 64)
        Me.chkCloseAfterStop.Name = "chkCloseAfterStop"
        Me.chkCloseAfterStop.Size = New System.Drawing.Size(253, 17)
        Me.chkCloseAfterStop.TabIndex = 14
        Me.chkCloseAfterStop.Text = "Закрыть окно после завершения просмотра"
        Me.chkCloseAfterStop.UseVisualStyleBackColor = True
        '
        'chkStartPlayImmediatly
        '
        Me.chkStartPlayImmediatly.AutoSize = True
        Me.chkStartPlayImmediatly.Location = New System.Drawing.Point(24, 32)
        Me.chkStartPlayImmediatly.Name = "chkStartPlayImmediatly"
        Me.chkStartPlayImmediatly.Size = New System.Drawing.Size(293, 17)
        Me.chkStartPlayImmediatly.TabIndex = 14
        Me.chkStartPlayImmediatly.Text = "Начинать проигрывание сразу после открытия окна"
        Me.chkStartPlayImmediatly.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label19.Image = My.Resources.Resources.MenuItemTitle
        Me.Label19.Location = New System.Drawing.Point(0, 192)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(488, 17)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Краткое описание"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label1.Image = My.Resources.Resources.MenuItemTitle
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(488, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Основные настройки"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlAdvancedMove
        '
        Me.pnlAdvancedMove.Controls.Add(Me.GroupBox7)
        Me.pnlAdvancedMove.Location = New System.Drawing.Point(248, 64)
        Me.pnlAdvancedMove.Name = "pnlAdvancedMove"
        Me.pnlAdvancedMove.Size = New System.Drawing.Size(488, 312)
        Me.pnlAdvancedMove.TabIndex = 15
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.chkUseAdvancedMove)
        Me.GroupBox7.Controls.Add(Me.pnlUseSecondaryMove)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(488, 312)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label23.Image = My.Resources.Resources.MenuItemTitle
        Me.Label23.Location = New System.Drawing.Point(0, 216)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(488, 17)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Опции дальнейшего перемещения"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label21.Image = My.Resources.Resources.MenuItemTitle
        Me.Label21.Location = New System.Drawing.Point(0, 104)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(488, 17)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Корневая папка хранения реплеев"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlUseSecondaryMove
        '
        Me.pnlUseSecondaryMove.Controls.Add(Me.chkMoveToAdvFolders)
        Me.pnlUseSecondaryMove.Controls.Add(Me.pnlMoveAfterSave2)
        Me.pnlUseSecondaryMove.Controls.Add(Me.picMoreInfoMoveAfterSave)
        Me.pnlUseSecondaryMove.Controls.Add(Me.pnlMoveAfterSave1)
        Me.pnlUseSecondaryMove.Controls.Add(Me.cmdInfoAboutMove)
        Me.pnlUseSecondaryMove.Location = New System.Drawing.Point(8, 40)
        Me.pnlUseSecondaryMove.Name = "pnlUseSecondaryMove"
        Me.pnlUseSecondaryMove.Size = New System.Drawing.Size(472, 264)
        Me.pnlUseSecondaryMove.TabIndex = 14
        '
        'chkMoveToAdvFolders
        '
        Me.chkMoveToAdvFolders.AutoSize = True
        Me.chkMoveToAdvFolders.Checked = True
        Me.chkMoveToAdvFolders.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMoveToAdvFolders.Location = New System.Drawing.Point(24, 24)
        Me.chkMoveToAdvFolders.Name = "chkMoveToAdvFolders"
        Me.chkMoveToAdvFolders.Size = New System.Drawing.Size(209, 17)
        Me.chkMoveToAdvFolders.TabIndex = 17
        Me.chkMoveToAdvFolders.Text = "Затем разбивать реплеи по папкам"
        Me.chkMoveToAdvFolders.UseVisualStyleBackColor = True
        '
        'pnlMoveAfterSave2
        '
        Me.pnlMoveAfterSave2.Controls.Add(Me.txtMoveAfterSaveMask)
        Me.pnlMoveAfterSave2.Controls.Add(Me.Label24)
        Me.pnlMoveAfterSave2.Controls.Add(Me.cmdTagsForFolders)
        Me.pnlMoveAfterSave2.Location = New System.Drawing.Point(0, 200)
        Me.pnlMoveAfterSave2.Name = "pnlMoveAfterSave2"
        Me.pnlMoveAfterSave2.Size = New System.Drawing.Size(472, 64)
        Me.pnlMoveAfterSave2.TabIndex = 17
        '
        'txtMoveAfterSaveMask
        '
        Me.txtMoveAfterSaveMask.Location = New System.Drawing.Point(0, 32)
        Me.txtMoveAfterSaveMask.Name = "txtMoveAfterSaveMask"
        Me.txtMoveAfterSaveMask.Size = New System.Drawing.Size(472, 20)
        Me.txtMoveAfterSaveMask.TabIndex = 16
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(0, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(97, 13)
        Me.Label24.TabIndex = 15
        Me.Label24.Text = "Маска для папок:"
        '
        'cmdTagsForFolders
        '
        Me.cmdTagsForFolders.Location = New System.Drawing.Point(392, 0)
        Me.cmdTagsForFolders.Name = "cmdTagsForFolders"
        Me.cmdTagsForFolders.Size = New System.Drawing.Size(80, 22)
        Me.cmdTagsForFolders.TabIndex = 9
        Me.cmdTagsForFolders.Text = "Теги..."
        Me.cmdTagsForFolders.UseVisualStyleBackColor = True
        '
        'picMoreInfoMoveAfterSave
        '
        Me.picMoreInfoMoveAfterSave.Image = CType(resources.GetObject("picMoreInfoMoveAfterSave.Image"), System.Drawing.Image)
        Me.picMoreInfoMoveAfterSave.Location = New System.Drawing.Point(328, 8)
        Me.picMoreInfoMoveAfterSave.Name = "picMoreInfoMoveAfterSave"
        Me.picMoreInfoMoveAfterSave.Size = New System.Drawing.Size(48, 48)
        Me.picMoreInfoMoveAfterSave.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMoreInfoMoveAfterSave.TabIndex = 16
        Me.picMoreInfoMoveAfterSave.TabStop = False
        '
        'pnlMoveAfterSave1
        '
        Me.pnlMoveAfterSave1.Controls.Add(Me.Label22)
        Me.pnlMoveAfterSave1.Controls.Add(Me.cmdBrowseMoveAfterToDir)
        Me.pnlMoveAfterSave1.Controls.Add(Me.cmdLikeTheReplays)
        Me.pnlMoveAfterSave1.Controls.Add(Me.cmdOpenMoveFolder)
        Me.pnlMoveAfterSave1.Controls.Add(Me.txtMoveAfterSave)
        Me.pnlMoveAfterSave1.Location = New System.Drawing.Point(0, 88)
        Me.pnlMoveAfterSave1.Name = "pnlMoveAfterSave1"
        Me.pnlMoveAfterSave1.Size = New System.Drawing.Size(472, 80)
        Me.pnlMoveAfterSave1.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(0, 13)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(122, 13)
        Me.Label22.TabIndex = 15
        Me.Label22.Text = "Укажите путь к папке:"
        '
        'cmdLikeTheReplays
        '
        Me.cmdLikeTheReplays.Location = New System.Drawing.Point(144, 8)
        Me.cmdLikeTheReplays.Name = "cmdLikeTheReplays"
        Me.cmdLikeTheReplays.Size = New System.Drawing.Size(104, 22)
        Me.cmdLikeTheReplays.TabIndex = 9
        Me.cmdLikeTheReplays.Text = "Как у реплеев"
        Me.cmdLikeTheReplays.UseVisualStyleBackColor = True
        '
        'cmdOpenMoveFolder
        '
        Me.cmdOpenMoveFolder.Location = New System.Drawing.Point(256, 8)
        Me.cmdOpenMoveFolder.Name = "cmdOpenMoveFolder"
        Me.cmdOpenMoveFolder.Size = New System.Drawing.Size(104, 22)
        Me.cmdOpenMoveFolder.TabIndex = 9
        Me.cmdOpenMoveFolder.Text = "Открыть папку..."
        Me.cmdOpenMoveFolder.UseVisualStyleBackColor = True
        '
        'cmdInfoAboutMove
        '
        Me.cmdInfoAboutMove.Location = New System.Drawing.Point(384, 21)
        Me.cmdInfoAboutMove.Name = "cmdInfoAboutMove"
        Me.cmdInfoAboutMove.Size = New System.Drawing.Size(80, 22)
        Me.cmdInfoAboutMove.TabIndex = 9
        Me.cmdInfoAboutMove.Text = "Подробнее..."
        Me.cmdInfoAboutMove.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label20.Image = My.Resources.Resources.MenuItemTitle
        Me.Label20.Location = New System.Drawing.Point(0, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(488, 17)
        Me.Label20.TabIndex = 13
        Me.Label20.Text = "Активатор перемещения"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(744, 385)
        Me.Controls.Add(Me.pnlAdvancedMove)
        Me.Controls.Add(Me.pnlDirectories)
        Me.Controls.Add(Me.pnlRenameRules)
        Me.Controls.Add(Me.pnlAutosave)
        Me.Controls.Add(Me.pnlSettings)
        Me.Controls.Add(Me.pnlHotkeys)
        Me.Controls.Add(Me.pnlReplayPlayer)
        Me.Controls.Add(Me.picMenu)
        Me.Controls.Add(Me.lblCurrectMenuTitle)
        Me.Controls.Add(Me.pnlNotify)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EvdeLix .NET"
        Me.mnuContext.ResumeLayout(False)
        CType(Me.picMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAutosave.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.picRenameEnabled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.udMinReplaySize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbCopyPath.ResumeLayout(False)
        Me.gbCopyPath.PerformLayout()
        CType(Me.pbWhatIdWhat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbHotkey.ResumeLayout(False)
        Me.gbHotkey.PerformLayout()
        Me.gbSaveOnHotkey.ResumeLayout(False)
        Me.gbSaveOnHotkey.PerformLayout()
        Me.pnlHotkeys.ResumeLayout(False)
        Me.pnlDirectories.ResumeLayout(False)
        Me.pnlRenameRules.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlNotify.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.pnlSettings.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.pnlReplayPlayer.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.pnlAdvancedMove.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.pnlUseSecondaryMove.ResumeLayout(False)
        Me.pnlUseSecondaryMove.PerformLayout()
        Me.pnlMoveAfterSave2.ResumeLayout(False)
        Me.pnlMoveAfterSave2.PerformLayout()
        CType(Me.picMoreInfoMoveAfterSave, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMoveAfterSave1.ResumeLayout(False)
        Me.pnlMoveAfterSave1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
