' Drives the program's replay autosave: it moves the fixed-name replay out of the replays folder
' under a random name, parses it and renames it, then may copy the new path to the clipboard and
' play a sound. It also moves settings between My.Settings and frmMain's controls. ShowSettings
' fills the controls, and SaveSettings reads them back and writes registry entries. It builds and
' paints the owner-drawn side menu, and makes a naming preview from a made-up game. InitializeMenu
' must run before DrawMainMenu. GetRenamingRules reads the saved tree flags, so tree edits reach
' renaming only after SaveSettings.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Media
Imports EvdeLix.frmMsgBox

Public Module ProgramEngine

#Region "API Definitions"

    ''' <summary>
    ''' The Win32 call returns a short. The code treats any non-zero result as the key being down,
    ''' since the high bit marks a held key and the low bit a press since the previous call.
    ''' </summary>
    Public Declare Function GetAsyncKeyState Lib "user32.dll" (ByVal vKey As Integer) As Int16

#End Region

#Region "Constants"

    Public Const OpenedBracket As String = "["
    Public Const ClosedBracket As String = "]"
    ''' <summary>
    ''' TimerEvent looks for this file name in the replays folder and moves the file away once it
    ''' appears.
    ''' </summary>
    Public Const DefaultReplayName As String = "00000000.rep"
    Public Const ProgramVersion As String = "1.3"
    Public Const DefaultRenameMask As String = "%gt% [%gd%, %gm%] %ar% [%mn%]"
    Public Const AutorunKey As String = "Software\Microsoft\Windows\CurrentVersion\Run"

#End Region

#Region "Members"

    ''' <summary>
    ''' Holds one clan tag per entry, filled by LoadClanTags, and is Nothing until then.
    ''' </summary>
    Public ClanList() As String

    Public MainMenu As clsMenu

#End Region

#Region "Procedures"

    ''' <summary>
    ''' Fails quietly. No stream means silence, and any failure to load or play, such as data that
    ''' is not WAV, falls back to the system beep.
    ''' </summary>
    Public Sub PlaySound(ByVal Stream As Stream)
        If Stream Is Nothing Then Exit Sub
        Try
            Using snd As New SoundPlayer(Stream)
                snd.Play()
            End Using
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the text after the first "=" of the first line in Section whose trimmed key equals
    ''' Parameter.
    ''' Leading spaces are removed and trailing ones kept, so "Path = C:\x " gives "C:\x ". Any
    ''' exception yields DefaultValue.
    ''' </summary>
    Public Function GetINIData(ByVal INIString As String, ByVal Section As String, ByVal Parameter As String, ByVal DefaultValue As Object) As Object
        ' Only CRLF separates lines, so text with bare LF line ends is seen as one long line.
        Dim Lines() As String = Split(INIString, vbCrLf)
        Dim i As Long
        Dim iniSectionFounded As Boolean
        Try
            For i = 0 To UBound(Lines)
                ' Lines shorter than three characters and lines starting with "#" are skipped
                ' entirely. So "a=" or "#x=1" never match and cannot change the section state.
                If Not Lines(i).Length <= 1 AndAlso (Not Lines(i).Substring(0, 1) = "#" And Lines(i).Length >= 3) Then
                    ' Section headers are compared case-insensitively but untrimmed: "[main]"
                    ' opens section Main, while " [Main]" does not.
                    If Lines(i).ToLower = OpenedBracket & Section.ToLower & ClosedBracket Then
                        iniSectionFounded = True
                    End If
                    ' Any other bracketed line closes the section, so only keys between the
                    ' matching header and the next header are read. A repeated matching header
                    ' reopens the section.
                    If Lines(i).Substring(0, 1) = OpenedBracket And Lines(i).Substring(Lines(i).Length - 1, 1) = ClosedBracket Then
                        If Not Lines(i).ToLower = OpenedBracket & Section.ToLower & ClosedBracket Then
                            iniSectionFounded = False
                        End If
                    End If
                    ' InStr gives the 1-based position of "=", and any non-zero position counts as
                    ' True.
                    If iniSectionFounded AndAlso InStr(Lines(i), "=") Then
                        ' IndexOf finds the first "=", so a value may itself contain "=":
                        ' "Url=a=b" with Parameter "Url" yields "a=b".
                        If Lines(i).Substring(0, Lines(i).IndexOf("=")).Trim = Parameter.Trim Then
                            Return LTrim(Lines(i).Substring(Lines(i).IndexOf("=") + 1))
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
        Return DefaultValue
    End Function

    ''' <summary>
    ''' Builds the rename-options tree from the TreeView_ settings and pushes every other setting
    ''' into frmMain's controls. Each node's Name is the setting suffix SaveTreeNodes uses to write
    ''' the value back, so a node's Name must stay in step with a TreeView_ setting.
    ''' </summary>
    Public Sub ShowSettings()
        Dim Config As My.MySettings = My.Settings
        Dim ndFactions As New TreeNode("Фракции") With
            {
                .Name = "ndFaction",
                .Checked = Config.TreeView_ndFaction
            }
        Dim ndUseOnlyClans As New TreeNode("Только тег клана") With
            {
                .Name = "ndUseOnlyClans",
                .Checked = Config.TreeView_ndUseOnlyClans
            }
        Dim ndAddPlus As New TreeNode("Плюс вместо пробелов") With
            {
                .Name = "ndAddPlus",
                .Checked = Config.TreeView_ndAddPlus
            }
        Dim ndIncludeTag As New TreeNode("Не убирать тег клана") With
            {
                .Name = "ndIncludeTag",
                .Checked = Config.TreeView_ndIncludeTag
            }
        Dim ndFullMonth As New TreeNode("Полное название месяца") With
            {
                .Name = "ndFullMonth",
                .Checked = Config.TreeView_ndFullMonth
            }
        Dim ndDayOfWeek As New TreeNode("День недели") With
            {
                .Name = "ndDayOfWeek",
                .Checked = Config.TreeView_ndDayOfWeek
            }
        ' The nicks node is the only parent: its three children are nick formatting options, while
        ' the other three nodes are top-level siblings.
        Dim ndPlayersNicks As New TreeNode("Ники игроков", New TreeNode() {ndUseOnlyClans, ndAddPlus, ndIncludeTag}) With
            {
                .Name = "ndPlayersNicks",
                .Checked = Config.TreeView_ndPlayersNicks
            }
        With frmMain
            ' The tree is cleared first so that repeated calls replace it instead of adding a
            ' second copy.
            .tvRenameOptions.Nodes.Clear()
            .tvRenameOptions.Nodes.AddRange(New TreeNode() {ndPlayersNicks, ndFactions, ndFullMonth, ndDayOfWeek})
            .chkStartPlayImmediatly.Checked = Config.Player_StartPlayImmediatly
            .chkCloseAfterStop.Checked = Config.Player_CloseAfterStop
            .chkUseCloseHotkey.Checked = Config.Player_UseCloseHotkey
            .chkRunInWindow.Checked = Config.Player_RunGameInWindow
            .chkPlayAutosaveChange.Checked = Config.NotifyAutosaveChange
            .chkEnableAutoSave.Checked = Config.Autosave_Flag
            .chkUseAdvancedMove.Checked = Config.MoveTo_UseAdvanced_Flag
            .chkNotifyWhenDone.Checked = Config.NotifyWhenDone
            .chkUseStandartNotifySound.Checked = Config.UseStandartNotify
            .chkTrayIcon.Checked = Config.UseTrayIcon
            .chkAutoRun.Checked = Config.StartWithWindows
            .chkRunMinimized.Checked = Config.StartMinimized
            .chkRepFiles.Checked = Config.RepFileAssociation
            .chkRenameEvenIfSize.Checked = Config.Autosave_EvenIfSize
            .chkRenameSizeCheck.Checked = Config.Autosave_SizeCheck
            .chkCopyPath.Checked = Config.CopyPath_CopyText_Flag
            .chkAlwaysOnTop.Checked = Config.MainWindowAlwaysOnTop
            .chkHotkeyControl.Checked = Config.Hotkey_Control
            .chkHotkeyShift.Checked = Config.Hotkey_Shift
            .chkHotkeyAlt.Checked = Config.Hotkey_Alt
            .chkCopyPath.Checked = Config.CopyPath_Flag
            .chkRenameEvenIfSize.Checked = Config.Autosave_EvenIfSize
            .chkMoveToAdvFolders.Checked = Config.MoveTo_AdvFolders_Flag
            .optSaveOnHotkey.Checked = Config.Hotkey_Flag
            ' The two option buttons are set as opposites from one flag, because SaveSettings
            ' reads back only optSaveOnHotkey.
            .optSaveAutomatic.Checked = Not Config.Hotkey_Flag
            .optCopyTextPath.Checked = Config.CopyPath_CopyText_Flag
            .optCopyFilePath.Checked = Not Config.CopyPath_CopyText_Flag
            .udMinReplaySize.Value = Config.MinimumReplaySizeToSave
            ' Tag holds the raw key code, which SaveSettings stores back. Text only shows its
            ' name, so a stored "96" is shown as NumPad0.
            .txtHotkey.Tag = Config.Hotkey_TheHotkey
            .txtHotkey.Text = GetKeyName(Val(Config.Hotkey_TheHotkey))
            .txtRenameMask.Text = Config.Autosave_Mask
            .txtNotifySound.Text = Config.UserNotifyPath
            .txtReplayDir.Text = Config.ReplaysFolderPath
            .txtMoveAfterSave.Text = Config.MoveTo_TheFolder_Path
            .txtMoveAfterSaveMask.Text = Config.MoveTo_AdvFolders_Mask
        End With
    End Sub

    ''' <summary>
    ''' The mirror of ShowSettings: every frmMain control back into its setting, the .rep association
    ''' and the autorun entry into the registry, then a save, since SaveMySettingsOnExit is off.
    ''' </summary>
    Public Sub SaveSettings()
        Dim Config As My.MySettings = My.Settings
        With frmMain
            SaveTreeNodes(.tvRenameOptions.Nodes)
            Config.Player_StartPlayImmediatly = .chkStartPlayImmediatly.Checked
            Config.Player_CloseAfterStop = .chkCloseAfterStop.Checked
            Config.Player_UseCloseHotkey = .chkUseCloseHotkey.Checked
            Config.Player_RunGameInWindow = .chkRunInWindow.Checked
            Config.NotifyAutosaveChange = .chkPlayAutosaveChange.Checked
            Config.Autosave_Flag = .chkEnableAutoSave.Checked
            Config.MoveTo_UseAdvanced_Flag = .chkUseAdvancedMove.Checked
            Config.NotifyWhenDone = .chkNotifyWhenDone.Checked
            Config.UseStandartNotify = .chkUseStandartNotifySound.Checked
            Config.UseTrayIcon = .chkTrayIcon.Checked
            Config.StartWithWindows = .chkAutoRun.Checked
            Config.StartMinimized = .chkRunMinimized.Checked
            Config.Autosave_EvenIfSize = .chkRenameEvenIfSize.Checked
            Config.Autosave_SizeCheck = .chkRenameSizeCheck.Checked
            Config.CopyPath_Flag = .chkCopyPath.Checked
            Config.MainWindowAlwaysOnTop = .chkAlwaysOnTop.Checked
            Config.Hotkey_Control = .chkHotkeyControl.Checked
            Config.Hotkey_Shift = .chkHotkeyShift.Checked
            Config.Hotkey_Alt = .chkHotkeyAlt.Checked
            Config.MoveTo_AdvFolders_Flag = .chkMoveToAdvFolders.Checked
            Config.Hotkey_Flag = .optSaveOnHotkey.Checked
            Config.CopyPath_CopyText_Flag = .optCopyTextPath.Checked
            Config.MinimumReplaySizeToSave = .udMinReplaySize.Value
            Config.Hotkey_TheHotkey = .txtHotkey.Tag
            Config.Autosave_Mask = .txtRenameMask.Text
            Config.UserNotifyPath = .txtNotifySound.Text
            Config.ReplaysFolderPath = .txtReplayDir.Text
            Config.MoveTo_TheFolder_Path = .txtMoveAfterSave.Text
            Config.MoveTo_AdvFolders_Mask = .txtMoveAfterSaveMask.Text
            If .chkRepFiles.Checked Then
                ' The return value of the association call, not the checkbox, becomes the stored
                ' flag. The icon file is extracted first so its path can be passed along.
                Config.RepFileAssociation = WriteRepAssociation(Application.ExecutablePath, ExtractIcon())
            Else
                Config.RepFileAssociation = ClearRepAssociation()
            End If
            If .chkAutoRun.Checked Then
                ' The executable path is quoted so that a folder with spaces still starts as one
                ' command.
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" & AutorunKey, "EvdeLix .NET", """" & Application.ExecutablePath & """")
            Else
                ' The ?. operator skips deletion when the Run key is missing, and False keeps
                ' DeleteValue from throwing when the value is already gone.
                My.Computer.Registry.CurrentUser.OpenSubKey(AutorunKey, True)?.DeleteValue("EvdeLix .NET", False)
            End If
        End With
        Config.Save()
    End Sub

    ''' <summary>
    ''' Each node, children too, goes into the TreeView_ setting named after it.
    ''' </summary>
    Private Sub SaveTreeNodes(ByVal Nodes As TreeNodeCollection)
        For Each Node As TreeNode In Nodes
            ' The settings indexer needs a matching property, so a node whose Name has no
            ' TreeView_ setting throws here.
            My.Settings("TreeView_" & Node.Name) = Node.Checked
            ' Recursion covers the children of the nicks node, depth first.
            SaveTreeNodes(Node.Nodes)
        Next
    End Sub

    ''' <summary>
    ''' Reads the saved TreeView_ flags, not the live tree, so unsaved checkbox changes do not
    ''' affect renaming until SaveSettings runs.
    ''' </summary>
    Public Function GetRenamingRules() As clsRenameRules
        Dim rules As New clsRenameRules
        With My.Settings
            rules.Factions = .TreeView_ndFaction
            rules.OnlyClanTag = .TreeView_ndUseOnlyClans
            rules.PlayersNicks = .TreeView_ndPlayersNicks
            rules.ReplaceSpaceWithPlus = .TreeView_ndAddPlus
            rules.TagOfClan = .TreeView_ndIncludeTag
            rules.FullMonthName = .TreeView_ndFullMonth
            rules.DayOfWeek = .TreeView_ndDayOfWeek
        End With
        Return rules
    End Function

    ''' <summary>
    ''' Feeds a made-up game with four players in two teams through GenerateReplayName, so the user
    ''' sees what the current mask produces. The rules come from saved settings but the mask comes
    ''' from the live text box. So mask edits show in the preview at once, while tree edits show
    ''' only after saving.
    ''' </summary>
    Public Sub GenerateExample()
        ' Seeds the generator from the clock so each preview gets different random values.
        Randomize()
        Dim game As New clsGameInfo
        Dim i As Integer
        With game
            .Map.Name = "Fallen Empire"
            .Map.PlayersMax = 4
            .Map.Size = 40526
            .Map.StartingCash = 10000
            .Map.CRC32 = Rnd() * 1234567 + 1234567
            .Map.IsOfficial = True
            .Rate = 6
            .RecorderSystemUptime = Rnd() * 2245375 + 123456
            .Patch = "1.04"
            .PatchDate = "10 March 2005 13:47"
            .ParseMS = Rnd() * (0 + 8) + 0
            .IngameName = "Last Replay"
            .GameMode = "Hamachi"
            .RecorderIndex = 0
            .StartTime = Now
            ' The game length is random, between zero and forty minutes, so the preview's times
            ' vary from call to call.
            .EndTime = Now.AddMinutes(Rnd() * 40)
            .Players(0).Nick = "Player1"
            ' Two tag styles, bracketed and dash-caret, show how GenerateReplayName treats
            ' different clan tag shapes.
            .Players(0).ClanTag = "[Clan1]"
            .Players(1).Nick = "Player2"
            .Players(1).ClanTag = "[Clan1]"
            .Players(2).Nick = "Player3"
            .Players(2).ClanTag = "-Clan2^"
            .Players(3).Nick = "Player4"
            .Players(3).ClanTag = "-Clan2^"
            .Players(0).Team = 0
            .Players(1).Team = 0
            .Players(2).Team = 1
            .Players(3).Team = 1
            For i = 0 To 3
                .Players(i).IsActive = True
                ' Rnd() lies in [0, 1), so the expression spans from 2 up to 13 before conversion,
                ' and indexes below 2 are not drawn.
                .Players(i).Faction = GetFactionByIndex(Rnd() * (13 - 2) + 2)
            Next
        End With
        frmMain.txtNameExample.Text = GenerateReplayName(game, GetRenamingRules(), frmMain.txtRenameMask.Text)
    End Sub

    Public Function ShowMessage(ByVal Text As String, ByVal Caption As String, ByVal DialogButtons As Windows.Forms.MessageBoxButtons, ByVal DialogIcon As Bitmap, Optional ByVal DialogSound As Stream = Nothing) As Windows.Forms.DialogResult
        ' Using disposes the dialog once ShowDialog returns, after the result has been taken for
        ' the return.
        Using d As New frmMsgBox(Text, Caption, DialogButtons, DialogIcon, DialogSound, True)
            Return d.ShowDialog()
        End Using
    End Function

    ''' <summary>
    ''' Builds the eight-entry side menu: two shared style templates, then each item's text, style
    ''' and the panel it shows. Items 0 and 5 use the root template as section headings, and the
    ''' rest use the child template. Item indexes must stay below the 8 passed to clsMenu.
    ''' </summary>
    Public Sub InitializeMenu()
        If frmMain Is Nothing Then Exit Sub
        MainMenu = New clsMenu(8)
        With MainMenu
            .ItemHeight = 15
            With .ChildItemTemplate
                .Font = New Font("Arial", 8, FontStyle.Regular)
                .BackColor = Brushes.White
                .FontColor = New SolidBrush(Color.FromArgb(0, 0, 40))
                .IconColor = Brushes.DeepSkyBlue
                .IconSize = 4
                .Tab = 20
                .SelBackColor = New SolidBrush(Color.FromArgb(230, 230, 255))
                .SelFont = New Font("Arial", 8, FontStyle.Underline)
                .SelFontColor = New SolidBrush(Color.FromArgb(0, 0, 40))
                .SelIconColor = Brushes.DeepSkyBlue
                .SelIconSize = 4
                .SelTab = 20
            End With
            With .RootItemTemplate
                .Font = New Font("Arial", 8, FontStyle.Bold)
                .BackColor = Brushes.White
                .FontColor = New SolidBrush(Color.FromArgb(0, 0, 40))
                .IconColor = Brushes.Blue
                .IconSize = 6
                .Tab = 7
                .SelBackColor = New SolidBrush(Color.FromArgb(230, 230, 255))
                .SelFont = New Font("Arial", 8, FontStyle.Bold Or FontStyle.Underline)
                .SelFontColor = New SolidBrush(Color.FromArgb(0, 0, 40))
                .SelIconColor = Brushes.Cyan
                .SelIconSize = 6
                .SelTab = 7
            End With
            .Items(0).Text = "Автосохранение"
            ' Templates are assigned by reference, so a later change to a template restyles every
            ' item that uses it.
            .Items(0).Settings = MainMenu.RootItemTemplate
            .Items(0).Panel = frmMain.pnlAutosave
            ' The first item starts selected and its panel is raised, so the form opens on it.
            .Items(0).Selected = True
            .Items(0).Panel.BringToFront()
            .Items(1).Text = "Правила сохранения"
            .Items(1).Settings = MainMenu.ChildItemTemplate
            .Items(1).Panel = frmMain.pnlRenameRules
            .Items(2).Text = "Горячие клавиши"
            .Items(2).Settings = MainMenu.ChildItemTemplate
            .Items(2).Panel = frmMain.pnlHotkeys
            .Items(3).Text = "Директории"
            .Items(3).Settings = MainMenu.ChildItemTemplate
            .Items(3).Panel = frmMain.pnlDirectories
            .Items(4).Text = "Перемещение"
            .Items(4).Settings = MainMenu.ChildItemTemplate
            .Items(4).Panel = frmMain.pnlAdvancedMove
            .Items(5).Text = "Программные настройки"
            .Items(5).Settings = MainMenu.RootItemTemplate
            .Items(5).Panel = frmMain.pnlSettings
            .Items(6).Text = "Звуковое оповещение"
            .Items(6).Settings = MainMenu.ChildItemTemplate
            .Items(6).Panel = frmMain.pnlNotify
            .Items(7).Text = "Проигрыватель реплеев"
            .Items(7).Settings = MainMenu.ChildItemTemplate
            .Items(7).Panel = frmMain.pnlReplayPlayer
        End With
    End Sub

    ''' <summary>
    ''' Plays the bundled sound when the standard sound is chosen. Otherwise it plays the file at
    ''' the path in txtNotifySound, read from the form rather than the saved setting. Any failure to
    ''' open that file falls back to the bundled sound.
    ''' </summary>
    Public Sub ItsDoneSound()
        If My.Settings.UseStandartNotify Then
            PlaySound(My.Resources.Dismissed)
        Else
            Try
                PlaySound(File.OpenRead(frmMain.txtNotifySound.Text))
            Catch ex As Exception
                PlaySound(My.Resources.Dismissed)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The name of the key with this virtual-key code, as the Keys enumeration spells it: 96 gives
    ''' "NumPad0".
    ''' </summary>
    Public Function GetKeyName(ByVal KeyCode As Integer) As String
        ' A code with no Keys member comes back as its decimal digits.
        Return CType(KeyCode, Keys).ToString()
    End Function

    ''' <summary>
    ''' Opens a folder or a web address as the shell does, in the file manager or the browser. Mono's
    ''' shell execute gives up before it reaches xdg-open, so there xdg-open is started by name.
    ''' </summary>
    Public Sub OpenInShell(ByVal Target As String)
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The target is wrapped in quotes so that a path with spaces reaches xdg-open as one
            ' argument.
            Process.Start("xdg-open", """" & Target & """")
        Else
            Process.Start(Target)
        End If
    End Sub

    Public Sub LoadClanTags()
        ' The resource text holds one clan tag per CRLF-separated line.
        ClanList = Split(My.Resources.ResourceManager.GetObject("ClanList"), vbCrLf)
    End Sub

    Public Function ExtractIcon() As String
        ' Written only if absent, so an existing file is never replaced. IO errors propagate to
        ' the caller. The icon's path is returned.
        Dim iconpath As String = Path.Combine(Application.StartupPath, "ReplayIcon.ico")
        If Not File.Exists(iconpath) Then
            File.WriteAllBytes(iconpath, My.Resources.ReplayIcon)
        End If
        Return iconpath
    End Function

    ''' <summary>
    ''' Paints each item as a full-width band of ItemHeight pixels, with a square icon centred on
    ''' Tab and the text after it. With ItemHeight 15, a root item at index 0 gets its 6-pixel icon
    ''' at x 4, y 4.5, and its text starts at 7 + 6 + 4 = 17. A child item's 4-pixel icon sits at x
    ''' 18, with its text at 28.
    ''' </summary>
    Public Sub DrawMainMenu(ByVal Graphics As Graphics)
        If frmMain Is Nothing Then Exit Sub
        Dim ItemIcon, BackRect As RectangleF
        With Graphics
            .SmoothingMode = SmoothingMode.AntiAlias
            ' MainMenu must already exist. InitializeMenu sets it, and the only check above is
            ' whether frmMain is Nothing.
            For i = 0 To MainMenu.Items.Count - 1
                With MainMenu.Items(i)
                    ItemIcon = New RectangleF(.Settings.Tab - (.Settings.IconSize / 2), i * MainMenu.ItemHeight + MainMenu.ItemHeight / 2 - .Settings.IconSize / 2, .Settings.IconSize, .Settings.IconSize)
                    BackRect = New RectangleF(0, i * MainMenu.ItemHeight, frmMain.picMenu.Width, MainMenu.ItemHeight)
                    If .Selected Then
                        Graphics.FillRectangle(.Settings.SelBackColor, BackRect)
                        Graphics.FillRectangle(.Settings.SelIconColor, ItemIcon)
                        ' The text is centred vertically by subtracting half its measured height
                        ' from the middle of the row.
                        Graphics.DrawString(.Text, .Settings.SelFont, .Settings.SelFontColor, .Settings.SelTab + .Settings.SelIconSize + 4, i * MainMenu.ItemHeight + (MainMenu.ItemHeight / 2) - Graphics.MeasureString(.Text, .Settings.SelFont).ToPointF.Y / 2)
                        ' Drawing the selected item also updates the title label, so the caption
                        ' follows whichever item is selected at paint time.
                        frmMain.lblCurrectMenuTitle.Text = .Text
                    Else
                        Graphics.FillRectangle(.Settings.BackColor, BackRect)
                        Graphics.FillRectangle(.Settings.IconColor, ItemIcon)
                        Graphics.DrawString(.Text, .Settings.Font, .Settings.FontColor, .Settings.Tab + .Settings.IconSize + 4, i * MainMenu.ItemHeight + (MainMenu.ItemHeight / 2) - Graphics.MeasureString(.Text, .Settings.Font).ToPointF.Y / 2)
                    End If
                End With
            Next
            ' The border is drawn last, over the items, and the minus one keeps its right and
            ' bottom edges inside the picture box.
            Graphics.DrawRectangle(Pens.BurlyWood, 0, 0, frmMain.picMenu.Width - 1, frmMain.picMenu.Height - 1)
        End With
    End Sub

    ''' <summary>
    ''' Runs one autosave pass. Once the fixed-name replay exists, and in hotkey mode the hotkey
    ''' chord is held, the replay is moved to a random name, parsed and renamed. Its new path may
    ''' then be copied and announced. Moving the file first means the next pass no longer sees it,
    ''' so each replay is processed once.
    ''' </summary>
    Public Sub TimerEvent()
        Dim rpl As clsGameInfo
        ' Builds a random name from GetRandomFileName, with the added .rep stripped again, placed
        ' in the replays folder.
        Dim TempReplay As String = Path.Combine(My.Settings.ReplaysFolderPath, Path.GetFileNameWithoutExtension(String.Format("{0}.rep", Path.GetRandomFileName)))
        Dim DefaultReplay As String = Path.Combine(My.Settings.ReplaysFolderPath, DefaultReplayName)
        Try
            If Not File.Exists(DefaultReplay) Then Exit Sub
            If My.Settings.Hotkey_Flag Then
                ' In hotkey mode the pass goes on only while the chosen key reads as pressed.
                If GetAsyncKeyState(Val(My.Settings.Hotkey_TheHotkey)) = 0 Then Exit Sub
                ' Each modifier must match its setting exactly, so when Ctrl is not configured,
                ' holding Ctrl blocks the save.
                If Not My.Settings.Hotkey_Control = (GetAsyncKeyState(Keys.ControlKey) <> 0) Then Exit Sub
                If Not My.Settings.Hotkey_Shift = (GetAsyncKeyState(Keys.ShiftKey) <> 0) Then Exit Sub
                If Not My.Settings.Hotkey_Alt = (GetAsyncKeyState(Keys.Menu) <> 0) Then Exit Sub
            End If
            ' Applies a size gate. With size checking on, a replay under MinimumReplaySizeToSave
            ' KB is left in place, except in hotkey mode with EvenIfSize set. With a minimum of 50
            ' the limit is 51,200 bytes. So a 40,000-byte replay stays put in automatic mode, but
            ' is saved by hotkey when EvenIfSize is on.
            If (Not My.Settings.Hotkey_Flag OrElse Not My.Settings.Autosave_EvenIfSize) And (My.Settings.Autosave_SizeCheck And New FileInfo(DefaultReplay).Length < My.Settings.MinimumReplaySizeToSave * 1024) Then Exit Sub
            File.Move(DefaultReplay, TempReplay)
        Catch ex As Exception
            ' Any failure up to and including the move, such as the file still being in use, ends
            ' the pass quietly and leaves the replay for the next pass.
            Exit Sub
        End Try
        rpl = ParseReplay(TempReplay)
        ' If parsing fails, the replay stays under its temporary name.
        If rpl Is Nothing Then Exit Sub
        ' The path returned by RenameReplay is kept as the last renamed replay, and it is what
        ' goes to the clipboard.
        My.Settings.LastRenamedReplay = RenameReplay(TempReplay, rpl, False)
        If My.Settings.CopyPath_Flag Then
            If My.Settings.CopyPath_CopyText_Flag Then
                Clipboard.SetText(My.Settings.LastRenamedReplay)
            Else
                Dim stringcoll As New Specialized.StringCollection
                stringcoll.Add(My.Settings.LastRenamedReplay)
                ' A file drop list lets the replay be pasted as a file rather than as text.
                Clipboard.SetFileDropList(stringcoll)
            End If
        End If
        If My.Settings.NotifyWhenDone Then
            ItsDoneSound()
        End If
    End Sub

    ''' <summary>
    ''' Drains My.Application.ReplaysToRename from the front, parsing and renaming one path at a
    ''' time. Each path is removed before any work on it, so a failing path is not retried. The
    ''' first exception ends the loop quietly and leaves the later paths queued.
    ''' </summary>
    Public Sub RunFileRenaming()
        Dim ReplayPath As String
        Dim rpl As clsGameInfo
        Try
            If My.Application.ReplaysToRename.Count = 0 Then Exit Sub
            Do
                ReplayPath = My.Application.ReplaysToRename.Item(0)
                My.Application.ReplaysToRename.RemoveAt(0)
                rpl = ParseReplay(ReplayPath)
                RenameReplay(ReplayPath, rpl, True)
                ' DoEvents keeps the window responsive between files during a long batch.
                Application.DoEvents()
            Loop While My.Application.ReplaysToRename.Count > 0
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Module
