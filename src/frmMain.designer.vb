<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtNameExample As System.Windows.Forms.TextBox
    Friend WithEvents lblExample As System.Windows.Forms.Label
    Friend WithEvents chkAutoRun As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrayIcon As System.Windows.Forms.CheckBox
    Friend WithEvents chkRunMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents BrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents tmrCheckReplay As System.Windows.Forms.Timer
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents niTrayIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents mnuShowHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblRulesDescription As System.Windows.Forms.Label
    Friend WithEvents cmdDefaultRules As System.Windows.Forms.Button
    Friend WithEvents cmdBrowseForSound As System.Windows.Forms.Button
    Friend WithEvents txtNotifySound As System.Windows.Forms.TextBox
    Friend WithEvents chkNotifyWhenDone As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseStandartNotifySound As System.Windows.Forms.CheckBox
    Friend WithEvents BrowserFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdPlay As System.Windows.Forms.Button
    Friend WithEvents cmdAbout As System.Windows.Forms.Button
    Friend WithEvents cmdViewReplayes As System.Windows.Forms.Button
    Friend WithEvents cmdMinimize As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents chkRepFiles As System.Windows.Forms.CheckBox
    Friend WithEvents cmdROTW As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents mnuViewReplays As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkPlayAutosaveChange As System.Windows.Forms.CheckBox
    Friend WithEvents picMenu As System.Windows.Forms.PictureBox
    Friend WithEvents pnlAutosave As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdBrowseReplayDir As System.Windows.Forms.Button
    Friend WithEvents cmdAutoDetectReplayDir As System.Windows.Forms.Button
    Friend WithEvents txtReplayDir As System.Windows.Forms.TextBox
    Friend WithEvents chkEnableAutoSave As System.Windows.Forms.CheckBox
    Friend WithEvents gbHotkey As System.Windows.Forms.GroupBox
    Friend WithEvents txtHotkey As System.Windows.Forms.TextBox
    Friend WithEvents optSaveOnHotkey As System.Windows.Forms.RadioButton
    Friend WithEvents optSaveAutomatic As System.Windows.Forms.RadioButton
    Friend WithEvents cmdBrowseMoveAfterToDir As System.Windows.Forms.Button
    Friend WithEvents chkUseAdvancedMove As System.Windows.Forms.CheckBox
    Friend WithEvents pnlHotkeys As System.Windows.Forms.Panel
    Friend WithEvents pnlDirectories As System.Windows.Forms.Panel
    Friend WithEvents lblCurrectMenuTitle As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents gbSaveOnHotkey As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkHotkeyAlt As System.Windows.Forms.CheckBox
    Friend WithEvents chkHotkeyShift As System.Windows.Forms.CheckBox
    Friend WithEvents chkHotkeyControl As System.Windows.Forms.CheckBox
    Friend WithEvents lblMinReplaySizeHelper As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkRenameSizeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents chkRenameEvenIfSize As System.Windows.Forms.CheckBox
    Friend WithEvents udMinReplaySize As System.Windows.Forms.NumericUpDown
    Friend WithEvents picRenameEnabled As System.Windows.Forms.PictureBox
    Friend WithEvents chkCopyPath As System.Windows.Forms.CheckBox
    Friend WithEvents cmdShowFolder As System.Windows.Forms.Button
    Friend WithEvents optCopyFilePath As System.Windows.Forms.RadioButton
    Friend WithEvents optCopyTextPath As System.Windows.Forms.RadioButton
    Friend WithEvents gbCopyPath As System.Windows.Forms.GroupBox
    Friend WithEvents chkWhatIsWhat As System.Windows.Forms.Button
    Friend WithEvents txtMoveAfterSave As System.Windows.Forms.TextBox
    Friend WithEvents pnlRenameRules As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtRenameMask As System.Windows.Forms.TextBox
    Friend WithEvents cmdTags As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents tvRenameOptions As System.Windows.Forms.TreeView
    Friend WithEvents pnlNotify As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pnlSettings As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lvInfo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkAlwaysOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents tmrGlobalHotkeys As System.Windows.Forms.Timer
    Friend WithEvents pnlReplayPlayer As System.Windows.Forms.Panel
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkUseCloseHotkey As System.Windows.Forms.CheckBox
    Friend WithEvents chkCloseAfterStop As System.Windows.Forms.CheckBox
    Friend WithEvents chkStartPlayImmediatly As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents chkRunInWindow As System.Windows.Forms.CheckBox
    Friend WithEvents lblResolution As System.Windows.Forms.Label
    Friend WithEvents cboResolution As System.Windows.Forms.ComboBox
    Friend WithEvents pnlAdvancedMove As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pbWhatIdWhat As System.Windows.Forms.PictureBox
    Friend WithEvents pnlUseSecondaryMove As System.Windows.Forms.Panel
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdOpenMoveFolder As System.Windows.Forms.Button
    Friend WithEvents pnlMoveAfterSave2 As System.Windows.Forms.Panel
    Friend WithEvents pnlMoveAfterSave1 As System.Windows.Forms.Panel
    Friend WithEvents cmdInfoAboutMove As System.Windows.Forms.Button
    Friend WithEvents picMoreInfoMoveAfterSave As System.Windows.Forms.PictureBox
    Friend WithEvents chkMoveToAdvFolders As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtMoveAfterSaveMask As System.Windows.Forms.TextBox
    Friend WithEvents cmdTagsForFolders As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cmdLikeTheReplays As System.Windows.Forms.Button

End Class
