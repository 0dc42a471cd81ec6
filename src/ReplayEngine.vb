' Reads game replay (.rep) files into clsGameInfo records, renames and moves them by user masks,
' writes a rating trailer into them, and registers or removes the .rep shell association.
' ParseReplay decodes the binary header and the semicolon-separated text block after it, turning
' each player slot into a record through GetColorByIndex, GetFactionByIndex, GetBotName and
' GetIPFromRepHEX. RenameReplay passes that record to GenerateReplayName, which expands %
' placeholders using GetGameType, GetPlayersAtTeam and the clan helpers. It then strips invalid
' characters and sends the result through GetUniqueFileName before moving the file. Rename state
' lives in My.Settings: masks and move-folder flags are read from it, and the rename counter and
' last renamed path are written back to it. PlayReplay and ShowReplayInfo pick windows by their
' Tag, so a repeated request replaces the open player form or reuses the open info form.
Imports System.IO

Public Module ReplayEngine
    ''' <summary>
    ''' Shell change-notification event and flag passed to SHChangeNotify after the registry
    ''' changes, so the Windows shell refreshes icons and verbs for the new or removed association.
    ''' </summary>
    Private Const SHCNE_ASSOCCHANGED = &H8000000
    Private Const SHCNF_IDLIST = &H0
    Public Declare Sub SHChangeNotify Lib "shell32.dll" (ByVal wEventId As Integer, ByVal uFlags As Integer, ByVal dwItem1 As Integer, ByVal dwItem2 As Integer)
    ''' <summary>
    ''' Writes the association twice, once under HKEY_CLASSES_ROOT and once under
    ''' HKEY_LOCAL_MACHINE\SOFTWARE\Classes, with a default verb and three context-menu verbs whose
    ''' captions are in Russian. Each command line is AppPath, a space, a three-letter token (Ren,
    ''' Inf or Ply), and then the clicked file's path in quotes with no space before it. The first
    ''' write that throws makes the function return False at once; keys already written stay in
    ''' place and the shell is not notified. True means every value was written.
    ''' </summary>
    Public Function WriteRepAssociation(ByVal AppPath As String, ByVal IconPath As String) As Boolean
        Try
            ' The .rep extension key points at the ProgID key, whose subkeys below hold the icon
            ' and the verbs.
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\.rep", "", "EvdeLix File Assoc")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\.rep", "", "EvdeLix File Assoc")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc", "", "Generals ZH Replay File")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\DefaultIcon", "", IconPath)
            ' The default value of the shell key names PlayReplay as the verb run on double-click.
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\shell", "", "PlayReplay")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\shell\AutoRename", "", "Автопереименовать")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\shell\AutoRename\command", "", AppPath & " Ren""%1""")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\shell\ViewInfo", "", "Информация о реплее")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\shell\ViewInfo\command", "", AppPath & " Inf""%1""")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\shell\PlayReplay", "", "Просмотреть реплей")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\EvdeLix File Assoc\shell\PlayReplay\command", "", AppPath & " Ply""%1""")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc", "", "Generals ZH Replay File")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\DefaultIcon", "", IconPath)
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\shell", "", "PlayReplay")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\shell\AutoRename", "", "Автопереименовать")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\shell\AutoRename\command", "", AppPath & " Ren""%1""")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\shell\ViewInfo", "", "Информация о реплее")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\shell\ViewInfo\command", "", AppPath & " Inf""%1""")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\shell\PlayReplay", "", "Просмотреть реплей")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\EvdeLix File Assoc\shell\PlayReplay\command", "", AppPath & " Ply""%1""")
        Catch ex As Exception
            Return False
        End Try
        SHChangeNotify(SHCNE_ASSOCCHANGED, SHCNF_IDLIST, 0, 0)
        Return True
    End Function
    Public Function ClearRepAssociation() As Boolean
        ' A key that is already missing is skipped, so the rest are still deleted. The function
        ' returns False in every case.
        Try
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree(".rep", False)
            My.Computer.Registry.ClassesRoot.DeleteSubKeyTree("EvdeLix File Assoc", False)
            My.Computer.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Classes\.rep", False)
            My.Computer.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Classes\EvdeLix File Assoc", False)
        Catch ex As Exception
        End Try
        ' The shell is notified even when a deletion above threw part way through.
        SHChangeNotify(SHCNE_ASSOCCHANGED, SHCNF_IDLIST, 0, 0)
        Return False
    End Function
    ''' <summary>
    ''' Returns the game's Replays folder under the user's Documents when that folder exists,
    ''' otherwise the Desktop folder path.
    ''' </summary>
    Public Function GetDefaultReplayFolder() As String
        Dim DesktopDirectory As String = _
               Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim OfficialReplayDirectory = _
               Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        OfficialReplayDirectory = _
          Path.Combine(OfficialReplayDirectory, _
                     "Command and Conquer Generals Zero Hour Data", "Replays")


        If (Not Directory.Exists(OfficialReplayDirectory)) Then
            Return DesktopDirectory
        End If
        Return OfficialReplayDirectory
    End Function
    ''' <summary>
    ''' Formats a duration as Russian text with hour, minute and second parts, each followed by the
    ''' noun form that the number needs. Hours come from TotalHours truncated, so whole days fold
    ''' into the hour count, while minutes and seconds are the 0-59 components. Zero hours and zero
    ''' minutes are left out, but seconds are always written, so a zero span gives "0 секунд".
    ''' Example: 1 h 2 min 21 s gives "1 час, 2 минуты, 21 секунда".
    ''' </summary>
    Public Function GetFullTime(ByVal Time As TimeSpan) As String
        Dim Hour As Integer
        Dim Minute As Integer
        Dim Second As Integer
        Second = Time.Seconds
        Hour = Fix(Time.TotalHours)
        Minute = Time.Minutes
        Dim OutStr As String = ""

        ' Numbers from 10 to 20 always take the genitive plural. Otherwise the last digit picks
        ' the form: 1 takes the singular, 2-4 take the paucal form, and 0 and 5-9 take the plural.
        If Hour >= 10 And Hour <= 20 Then
            OutStr &= Hour & " часов, "
        Else
            Select Case Right(Hour.ToString(), 1)
                Case 0
                    OutStr &= If(Hour = 0, "", Hour & " часов, ")
                Case 1
                    OutStr &= Hour & " час, "
                Case 2, 3, 4
                    OutStr &= Hour & " часа, "
                Case Else
                    OutStr &= Hour & " часов, "
            End Select
        End If

        ' Minutes follow the same rule; since Time.Minutes is 0-59, the 10-20 check covers the
        ' whole teen range here.
        If Minute >= 10 And Minute <= 20 Then
            OutStr &= Minute & " минут, "
        Else
            Select Case Right(Minute.ToString(), 1)
                Case 0
                    OutStr &= If(Minute = 0, "", Minute & " минут, ")
                Case 1
                    OutStr &= Minute & " минута, "
                Case 2, 3, 4
                    OutStr &= Minute & " минуты, "
                Case Else
                    OutStr &= Minute & " минут, "
            End Select
        End If

        ' Seconds have no Case 0 branch, so a last digit of 0 falls to Case Else; this is why zero
        ' seconds are still printed.
        If Second >= 10 And Second <= 20 Then
            OutStr &= Second & " секунд"
        Else
            Select Case Right(Second.ToString(), 1)
                Case 1
                    OutStr &= Second & " секунда"
                Case 2, 3, 4
                    OutStr &= Second & " секунды"
                Case Else
                    OutStr &= Second & " секунд"
            End Select
        End If

        Return OutStr
    End Function
    ''' <summary>
    ''' Maps the colors produced by GetColorByIndex back to Russian names; gray, the color for index
    ''' -1, is named as random. Color equality compares a color's name and state as well as its ARGB
    ''' value, so a color built from ARGB numbers does not match these cases and gets the unknown
    ''' name, as does black.
    ''' </summary>
    Public Function GetColorName(ByVal Color As System.Drawing.Color) As String
        Select Case Color
            Case System.Drawing.Color.Gray : Return "Случайный"
            Case System.Drawing.Color.Gold : Return "Золотой"
            Case System.Drawing.Color.Red : Return "Красный"
            Case System.Drawing.Color.Green : Return "Зеленый"
            Case System.Drawing.Color.Orange : Return "Оранжевый"
            Case System.Drawing.Color.Purple : Return "Фиолетовый"
            Case System.Drawing.Color.Pink : Return "Розовый"
            Case System.Drawing.Color.Blue : Return "Синий"
            Case System.Drawing.Color.Cyan : Return "Голубой"
            Case Else : Return "Неизвестный"
        End Select
    End Function
    ''' <summary>
    ''' Cuts a path to at most 259 characters, then keeps dropping trailing characters of the name
    ''' while a file with that name exists. The extension starts at the last dot and is kept whole;
    ''' the part before it is cut to 259 minus the extension length and then trimmed. Example: with
    ''' ".rep" the name is cut to 255 characters, giving 259 in all. The path must contain a dot and
    ''' be long enough for that cut, or Substring throws; GetUniqueFileName calls it only for paths
    ''' of 260 or more characters.
    ''' </summary>
    Public Function ShortenPath(ByVal Path As String) As String
        Dim FileName As String = Path.Substring(0, Path.LastIndexOf("."))
        Dim Ext As String = Path.Substring(Path.LastIndexOf("."))
        FileName = FileName.Substring(0, 259 - Ext.Length).Trim()
        While File.Exists(FileName & Ext)
            FileName = FileName.Substring(0, FileName.Length - 1)
        End While
        Return FileName & Ext
    End Function
    ''' <summary>
    ''' Returns Path itself when nothing exists there; otherwise it returns the first free variant
    ''' with a numbered suffix before the extension. For example, "a.rep" becomes "a [0].rep", then
    ''' "a [1].rep", and so on. IsDirectory decides whether the existence checks look for folders or
    ''' for files. Each attempt adds the suffix to the original name, not to the previous attempt. A
    ''' result of 260 or more characters goes through ShortenPath.
    ''' </summary>
    Public Function GetUniqueFileName(ByVal Path As String, ByVal IsDirectory As Boolean) As String
        Dim SuffixNumber As Integer = 0
        Dim TempPath As String = Path
        If If(IsDirectory, Directory.Exists(Path), File.Exists(Path)) Then
            Dim DirectoryName As String = IO.Path.GetDirectoryName(Path)
            Dim Ext As String = IO.Path.GetExtension(Path)
            Dim NewFileName As String
            Do
                NewFileName = IO.Path.GetFileNameWithoutExtension(Path)
                NewFileName = NewFileName & " [" & SuffixNumber.ToString() & "]"
                NewFileName = NewFileName & Ext
                TempPath = IO.Path.Combine(DirectoryName, NewFileName)
                SuffixNumber += 1
            Loop While If(IsDirectory, Directory.Exists(TempPath), File.Exists(TempPath))
        End If

        If TempPath.Length >= 260 Then
            TempPath = ShortenPath(TempPath)
        End If
        Return TempPath
    End Function
    ''' <summary>
    ''' Renames a replay by the autosave mask and, unless DontMove is set, may also move it into the
    ''' configured folder. Returns the new path on success, or the original Path when any step
    ''' throws.
    ''' </summary>
    Public Function RenameReplay(ByVal Path As String, ByVal GameInfo As clsGameInfo, ByVal DontMove As Boolean) As String
        Try
            Dim NewPath As String
            ' GenerateReplayName returns a name with ".rep" already appended. Every invalid
            ' file-name character is then removed, path separators included, so the autosave mask
            ' cannot produce subfolders. A second pass removes the invalid path characters.
            NewPath = GenerateReplayName(GameInfo, ProgramEngine.GetRenamingRules, My.Settings.Autosave_Mask)
            Dim I As Long
            For I = 0 To IO.Path.GetInvalidFileNameChars.GetUpperBound(0)
                NewPath = NewPath.Replace(IO.Path.GetInvalidFileNameChars()(I), "")
            Next
            Dim II As Long
            For II = 0 To IO.Path.GetInvalidPathChars.GetUpperBound(0)
                NewPath = NewPath.Replace(IO.Path.GetInvalidPathChars()(II), "")
            Next
            ' The target folder is used only when advanced moving is on and that folder exists.
            ' With per-folder sorting on, a subfolder named by a second mask is created inside it.
            If Not DontMove And My.Settings.MoveTo_UseAdvanced_Flag And Directory.Exists(My.Settings.MoveTo_TheFolder_Path) Then
                If My.Settings.MoveTo_AdvFolders_Flag Then
                    ' The folder mask uses fixed rules: no nicks, no clan tags, no day of week,
                    ' and full month names. Faction text is included only when the mask contains
                    ' the armies placeholder in either form.
                    Dim Rules As New clsRenameRules
                    Dim Mask As String = My.Settings.MoveTo_AdvFolders_Mask

                    Rules.DayOfWeek = False
                    Rules.Factions = Mask.Contains("%ar%") Or Mask.Contains("%armies%")
                    Rules.FullMonthName = True
                    Rules.OnlyClanTag = False
                    Rules.PlayersNicks = False
                    Rules.ReplaceSpaceWithPlus = False
                    Rules.TagOfClan = False

                    Dim FolderName As String = GenerateReplayName(GameInfo, Rules, Mask)
                    ' Drops the four-character ".rep" that GenerateReplayName appends to the
                    ' folder name.
                    FolderName = FolderName.Substring(0, FolderName.Length - 4)
                    Try
                        FolderName = IO.Path.Combine(My.Settings.MoveTo_TheFolder_Path, FolderName)
                        Directory.CreateDirectory(FolderName)
                        NewPath = IO.Path.Combine(FolderName, NewPath)
                    Catch ex As Exception
                        ' If the folder path cannot be combined or the folder cannot be created,
                        ' the replay goes straight into the target folder.
                        NewPath = IO.Path.Combine(My.Settings.MoveTo_TheFolder_Path, NewPath)
                    End Try
                Else
                    NewPath = IO.Path.Combine(My.Settings.MoveTo_TheFolder_Path, NewPath)
                End If
            Else
                ' Without an existing target folder, or when asked not to move, the replay is renamed in its
                ' own folder.
                NewPath = IO.Path.Combine(IO.Path.GetDirectoryName(Path), NewPath)
            End If

            ' An existing file with the same name is never overwritten; a numbered variant is used
            ' instead.
            NewPath = GetUniqueFileName(NewPath, False)

            ' If the move fails, the counter and LastRenamedReplay keep their old values, and the
            ' replay's own path is returned.
            File.Move(Path, NewPath)
            My.Settings.ReplaysRenamedCounter += 1
            My.Settings.LastRenamedReplay = NewPath
        Catch ex As Exception
            Return Path
        End Try
        ' This line is reached only after a successful move, so it returns the NewPath that was
        ' just stored.
        Return My.Settings.LastRenamedReplay
    End Function
    ''' <summary>
    ''' Describes the line-up as team sizes joined by "v". Each teamless player (Team -1) counts as
    ''' a team of one and comes first, followed by the non-empty teams in ascending size. Observers
    ''' and inactive slots are skipped. Slots 0-7 are read, so Players needs at least eight entries
    ''' and teams must be -1 to 3. Examples: two teams of two give "2v2"; two teamless players and a
    ''' team of three give "1v1v3"; no counted players give "0".
    ''' </summary>
    Public Function GetGameType(ByVal Players() As clsPlayer) As String
        Dim Index As Long
        Dim Teams(3) As Long
        Dim TeamlessPlayers As Long
        Dim TeamIndex As Long
        Dim Index1 As Long
        Dim LineUp As String = ""
        For Index = 0 To 7
            If Players(Index).IsActive And Players(Index).Faction <> "Observer" And Players(Index).Faction <> "Наблюдатель" Then
                If Players(Index).Team = -1 Then
                    TeamlessPlayers += 1
                Else
                    Teams(Players(Index).Team) += 1
                End If
            End If
        Next
        ' Sorting puts the smallest team first, so the same line-up gives the same text whatever
        ' the team numbers are.
        Array.Sort(Teams)
        For Index1 = 1 To TeamlessPlayers
            LineUp &= "v1"
        Next

        For TeamIndex = 0 To 3
            If Teams(TeamIndex) > 0 Then
                LineUp &= "v" & Teams(TeamIndex)
            End If
        Next
        ' With no counted players, "v0" is used so that Substring yields "0". Every other part
        ' also begins with "v", and Substring(1) removes only the first one.
        If LineUp = "" Then LineUp = "v0"
        Return LineUp.Substring(1)
    End Function
    ''' <summary>
    ''' Spells each digit as an English word; it is used for the full game-type placeholder, so "2
    ''' vs 2" becomes "Two vs Two". None of the word replacements contain digits, so later
    ''' replacements in the chain cannot change earlier ones.
    ''' </summary>
    Public Function CallNumbers(ByVal NumsString As String) As String
        Return NumsString.Replace("0", "Zero").Replace("1", "One").Replace("2", "Two").Replace("3", "Three").Replace("4", "Four").Replace("5", "Five").Replace("6", "Six").Replace("7", "Seven").Replace("8", "Eight").Replace("9", "Nine")
    End Function
    ''' <summary>
    ''' Returns the slot numbers of the active, non-observer players on TeamIndex as a string of
    ''' digits in slot order; for example, slots 1 and 4 give "14". Slots 0-7 fit in one digit each,
    ''' which GenerateReplayName relies on when it reads the string back one character at a time.
    ''' </summary>
    Public Function GetPlayersAtTeam(ByVal Players() As clsPlayer, ByVal TeamIndex As Long) As String
        Dim NewString As String = ""
        For I = 0 To 7
            If Players(I).IsActive And Players(I).Faction <> "Observer" And Players(I).Faction <> "Наблюдатель" Then
                If Players(I).Team = TeamIndex Then
                    NewString &= I.ToString()
                End If
            End If
        Next
        Return NewString
    End Function
    ''' <summary>
    ''' Returns the first ClanList entry, in list order, that Nick begins with and that is shorter
    ''' than Nick, so a nick equal to a tag is not split. Returns "" when no entry matches.
    ''' ParseReplay strips the returned prefix from the nick.
    ''' </summary>
    Public Function DetectClanTag(ByVal Nick As String) As String
        For I = 0 To ClanList.GetUpperBound(0)
            If Nick.Length > ClanList(I).Length Then
                If Nick.Substring(0, ClanList(I).Length) = ClanList(I) Then Return ClanList(I)
            End If
        Next
        Return ""
    End Function
    ''' <summary>
    ''' True when every active, non-observer player has a non-empty ClanTag, and also when there is
    ''' no such player; the loop stops at the first player without a tag.
    ''' </summary>
    Public Function IsEveryOneHasAClan(ByVal Players() As clsPlayer) As Boolean
        Dim IsPlayerWithoutClan As Boolean = False
        For I = 0 To 7
            If Players(I).IsActive And _
                Players(I).Faction <> "Observer" And _
                Players(I).Faction <> "Наблюдатель" And _
                Players(I).ClanTag = "" Then
                IsPlayerWithoutClan = True : Exit For
            End If
        Next
        Return Not IsPlayerWithoutClan
    End Function
    ''' <summary>
    ''' Expands the %...% placeholders of RenameMask from GameInfo and returns the result with
    ''' ".rep" appended, or "AutosavedReplay.rep" when the result is blank after trimming. A missing
    ''' GameInfo returns "" with no extension. Each placeholder has a long form and a short form.
    ''' The armies text is built first from the players, team by team, and then every placeholder is
    ''' replaced in turn.
    ''' </summary>
    Public Function GenerateReplayName(ByVal GameInfo As clsGameInfo, ByVal RenameRules As clsRenameRules, _
                                       ByVal RenameMask As String) As String
        If GameInfo Is Nothing Then Return ""
        Dim NewPath As String
        NewPath = RenameMask

        Dim SlotIndex As Long
        Dim HasPreviousPlayer As Boolean = False

        Dim Team As Long
        Dim Team_Vs_Team As String = ""
        Dim LastTeam As Long
        Dim TeamSlots As String
        Dim LastPlayerName As String = ""
        Dim IsPlayersInTeams As Boolean

        ' Clan-only naming applies only when every counted player has a tag; otherwise nicks are
        ' written even when OnlyClanTag is set.
        IsPlayersInTeams = IsEveryOneHasAClan(GameInfo.Players)
        With RenameRules
            If .PlayersNicks Then
                LastTeam = -1
                ' Teams are visited from -1 (teamless) to 3, and within a team players come in
                ' slot order. Players on the same team, numbered 0 or higher, are joined by a
                ' space, or by "+" with ReplaceSpaceWithPlus. A change of team, or any teamless
                ' player, is joined by " vs ".
                For Team = -1 To 3
                    TeamSlots = GetPlayersAtTeam(GameInfo.Players, Team)
                    For SlotIndex = 0 To TeamSlots.Length - 1
                        With GameInfo.Players(Val(TeamSlots.Substring(SlotIndex, 1)))
                            ' In clan-only mode, consecutive players of one team who share a tag
                            ' collapse into one tag. Example: slots 0 and 1 on team 0 with tag AB
                            ' and slot 2 on team 1 with tag CD give "AB vs CD". Only the previous
                            ' player's tag is compared, so tags A, B, A on one team give "A B A".
                            If (RenameRules.OnlyClanTag And IsPlayersInTeams) Then
                                If LastTeam = Team And Team >= 0 Then
                                    If LastPlayerName <> .ClanTag Then
                                        If HasPreviousPlayer Then _
                                            Team_Vs_Team &= _
                                            If(RenameRules.ReplaceSpaceWithPlus, "+", " ")
                                        Team_Vs_Team &= .ClanTag
                                    End If
                                Else
                                    If HasPreviousPlayer Then _
                                        Team_Vs_Team &= " vs "
                                    Team_Vs_Team &= .ClanTag
                                End If
                                HasPreviousPlayer = True
                                LastPlayerName = .ClanTag : LastTeam = Team
                            Else
                                If HasPreviousPlayer Then
                                    If LastTeam = Team And Team >= 0 Then
                                        Team_Vs_Team &= _
                                          If(RenameRules.ReplaceSpaceWithPlus, "+", " ")
                                    Else
                                        Team_Vs_Team &= " vs "
                                    End If
                                End If

                                ' Each player is written as an optional clan tag, the nick and an
                                ' optional "(faction)", e.g. "ABnick(vUSA)" with tags and factions
                                ' on.
                                If RenameRules.TagOfClan Then
                                    Team_Vs_Team &= .ClanTag
                                End If
                                Team_Vs_Team &= .Nick
                                If RenameRules.Factions Then
                                    Team_Vs_Team &= "(" & .Faction & ")"
                                End If
                                LastTeam = Team
                                HasPreviousPlayer = True
                                LastPlayerName = .ClanTag & .Nick
                            End If
                        End With
                    Next
                Next
            ElseIf Not .PlayersNicks And .Factions Then
                ' Factions without nicks follow the same joining rules, but each player
                ' contributes only the faction code. Example: two teams of two could give "vUSA
                ' vChina vs vGLA Tox".
                LastTeam = -1
                For Team = -1 To 3
                    TeamSlots = GetPlayersAtTeam(GameInfo.Players, Team)
                    For SlotIndex = 0 To TeamSlots.Length - 1
                        With GameInfo.Players(Val(TeamSlots.Substring(SlotIndex, 1)))
                            If HasPreviousPlayer Then
                                If LastTeam = Team And Team >= 0 Then
                                    Team_Vs_Team &= _
                                      If(RenameRules.ReplaceSpaceWithPlus, "+", " ")
                                Else
                                    Team_Vs_Team &= " vs "
                                End If
                            End If
                            Team_Vs_Team &= .Faction
                            LastTeam = Team
                            HasPreviousPlayer = True
                            LastPlayerName = .ClanTag & .Nick
                        End With
                    Next
                Next
            End If
            
            ' The armies text is empty when neither nicks nor factions are turned on.
            NewPath = NewPath.Replace("%armies%", Team_Vs_Team)
            NewPath = NewPath.Replace("%ar%", Team_Vs_Team)
            ' %ft% and %gt% both come from GetGameType. %gm% is the game's end time in hours and
            ' minutes, while %md% is the game mode.
            NewPath = NewPath.Replace("%ft%", CallNumbers(GetGameType(GameInfo.Players).Replace("v", " vs ")))
            NewPath = NewPath.Replace("%fullgametype%", CallNumbers(GetGameType(GameInfo.Players).Replace("v", " vs ")))
            NewPath = NewPath.Replace("%gt%", GetGameType(GameInfo.Players))
            NewPath = NewPath.Replace("%gametype%", GetGameType(GameInfo.Players))
            NewPath = NewPath.Replace("%mapname%", GameInfo.Map.Name)
            NewPath = NewPath.Replace("%mn%", GameInfo.Map.Name)
            NewPath = NewPath.Replace("%maxplayers%", GameInfo.Map.PlayersMax)
            NewPath = NewPath.Replace("%mp%", GameInfo.Map.PlayersMax)
            ' Numbers are grouped with a literal space, so a starting cash of 10000 gives "10
            ' 000".
            NewPath = NewPath.Replace("%startingcash%", Format(GameInfo.Map.StartingCash, "### ###"))
            NewPath = NewPath.Replace("%sc%", Format(GameInfo.Map.StartingCash, "### ###"))
            NewPath = NewPath.Replace("%gametime%", Format(GameInfo.EndTime, "HH-mm"))
            NewPath = NewPath.Replace("%gm%", Format(GameInfo.EndTime, "HH-mm"))
            ' The map CRC is written in upper-case hexadecimal without leading zeros.
            NewPath = NewPath.Replace("%mapcrc%", Hex(GameInfo.Map.CRC32))
            NewPath = NewPath.Replace("%mc%", Hex(GameInfo.Map.CRC32))
            NewPath = NewPath.Replace("%mapsize%", Format(GameInfo.Map.Size, "### ###"))
            NewPath = NewPath.Replace("%ms%", Format(GameInfo.Map.Size, "### ###"))
            NewPath = NewPath.Replace("%mapofficialflag%", If(GameInfo.Map.IsOfficial, "Офф", "Неофф"))
            NewPath = NewPath.Replace("%mo%", If(GameInfo.Map.IsOfficial, "Офф", "Неофф"))
            NewPath = NewPath.Replace("%ingamename%", GameInfo.IngameName)
            NewPath = NewPath.Replace("%in%", GameInfo.IngameName)
            NewPath = NewPath.Replace("%patchname%", GameInfo.Patch)
            NewPath = NewPath.Replace("%pn%", GameInfo.Patch)
            NewPath = NewPath.Replace("%patchdate%", GameInfo.PatchDate)
            NewPath = NewPath.Replace("%pd%", GameInfo.PatchDate)
            NewPath = NewPath.Replace("%gamerate%", GameInfo.Rate)
            NewPath = NewPath.Replace("%gr%", GameInfo.Rate)
            NewPath = NewPath.Replace("%gamemode%", GameInfo.GameMode)
            NewPath = NewPath.Replace("%md%", GameInfo.GameMode)
            NewPath = NewPath.Replace("%parsetime%", GameInfo.ParseMS)
            NewPath = NewPath.Replace("%pt%", GameInfo.ParseMS)
            NewPath = NewPath.Replace("%af%", "Поздравляю, вы нашли пасхальное яйцо")
            NewPath = NewPath.Replace("%systemuptime%", Format(GameInfo.RecorderSystemUptime, "### ### ###"))
            NewPath = NewPath.Replace("%su%", Format(GameInfo.RecorderSystemUptime, "### ### ###"))

            ' Dates are written as day, month and year, with the month either as a full name or as
            ' a number; DayOfWeek puts the weekday name before the day. In a .NET format string,
            ' the "/" of the numeric form stands for the current culture's date separator.
            Dim DateFormat As String = If(.FullMonthName, "dd MMMM yyyy", "dd/MM/yyyy")
            If .DayOfWeek Then
                DateFormat = DateFormat.Replace("dd", "dddd dd")
            End If

            NewPath = NewPath.Replace("%gamedate%", Format(GameInfo.EndTime, DateFormat))
            NewPath = NewPath.Replace("%gd%", Format(GameInfo.EndTime, DateFormat))
        End With
        Return String.Format("{0}.rep", If(NewPath.Trim() = "", "AutosavedReplay", NewPath.Trim()))
    End Function
    ''' <summary>
    ''' Reads a replay file into a clsGameInfo, or returns Nothing when any read, conversion or key
    ''' check throws. The binary header gives the start and end times, the in-game name and two
    ''' version strings. A semicolon-separated text block then gives the map, its checksum and size,
    ''' the recorder's system uptime, the mode, the starting cash and the player slots. The rating
    ''' marker is read from the last three bytes.
    ''' </summary>
    Public Function ParseReplay(ByVal Path As String) As clsGameInfo
        Dim StartTime As Date = Now
        Dim ByteArray() As Byte
        Dim HexSeconds As String
        Dim GameInfo As New clsGameInfo
        Dim Offset As Long
        Dim FileDate As Date = New Date(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        Dim Text As String = ""
        Dim Fields() As String
        Dim Parts() As String
        Dim ClanTag As String
        Dim Index As Long
        Dim I As SByte
        Dim II As SByte
        Try
            ByteArray = System.IO.File.ReadAllBytes(Path)
            HexSeconds = "&H"
            ' Bytes 9 down to 6 are written as two-digit hex, most significant byte first, so the
            ' four bytes are read as a little-endian count of seconds since the epoch in FileDate,
            ' then converted to local time. Example: bytes 6-9 of 00 E1 F5 05 give "&H05F5E100",
            ' which is 100000000 seconds.
            For I = 9 To 6 Step -1
                HexSeconds &= If(Hex(ByteArray(I)).Length = 2, Hex(ByteArray(I)), "0" & Hex(ByteArray(I)))
            Next
            GameInfo.StartTime = FileDate.AddSeconds(Val(HexSeconds)).ToLocalTime

            HexSeconds = "&H"
            For II = 13 To 10 Step -1
                HexSeconds &= If(Hex(ByteArray(II)).Length = 2, Hex(ByteArray(II)), "0" & Hex(ByteArray(II)))
            Next
            GameInfo.EndTime = FileDate.AddSeconds(Val(HexSeconds)).ToLocalTime
            ' From offset 28 the in-game name is two-byte text. The loop keeps the low byte of
            ' each two-byte unit and stops at the first unit whose low byte is 0.
            Offset = 28
            Do
                Text &= Chr(ByteArray(Offset))
                Offset += 2
            Loop Until ByteArray(Offset) = 0

            GameInfo.IngameName = Text
            Text = ""
            ' Moves past the name's terminator and the 16 bytes after it, to the start of the next
            ' two-byte string.
            Offset += 18

            Do
                Text &= Chr(ByteArray(Offset))
                Offset += 2
            Loop Until ByteArray(Offset) = 0
            GameInfo.Patch = Text
            ' Skips the two-byte terminator of the previous string.
            Offset += 2
            Text = ""
            Do
                Text &= Chr(ByteArray(Offset))
                Offset += 2
            Loop Until ByteArray(Offset) = 0
            GameInfo.PatchDate = Text
            ' The text that follows is single-byte. Everything up to and including the first ";"
            ' is skipped, so Text starts with the map path.
            Do
                Offset += 1
                If Chr(ByteArray(Offset)) = ";" Then Exit Do
            Loop
            Text = ""
            Offset += 1
            Do
                Text &= Chr(ByteArray(Offset))
                Offset += 1
            Loop Until ByteArray(Offset) = 0
            ' The loop leaves Offset on the text's 0 byte; the byte after it is read as a single
            ' digit character.
            GameInfo.RecorderIndex = Val(Chr(ByteArray(Offset + 1)))
            Offset = 0
            With GameInfo
                ' Fields are found by position: 0 is the map path, 1 is MC, 2 is MS, 3 is SD, 5 is
                ' SR, 6 is SC and 8 is S. Fields 4 and 7 are not read. A checked key that does not
                ' match throws, so an unexpected layout ends in Nothing.
                Fields = Split(Text, ";")
                Parts = Split(Fields(0), "/")
                ' The map name is the last "/" segment of the path with each word capitalised, and
                ' a trailing "zh" is then removed. Example: a path ending in "my mapzh" gives "My
                ' Map".
                .Map.Name = RaiseFirstChar(Parts(UBound(Parts)))
                If (.Map.Name.Length > 2 AndAlso Right(.Map.Name, 2) = "zh") Then _
                    .Map.Name = .Map.Name.Substring(0, .Map.Name.Length - 2)
                ' The map counts as official when the resources hold an object named by the
                ' lower-case map name without spaces, which is the same key form GetMapMaxPlayers
                ' uses.
                .Map.IsOfficial = (Not My.Resources.ResourceManager.GetObject(.Map.Name.Replace(" ", "").ToLower()) Is Nothing)

                Parts = Split(Fields(1), "=")
                If Parts(0) <> "MC" Then Throw New Exception()
                ' MC is read as hex; a value of 0 marks the game as Quickmatch below.
                .Map.CRC32 = CLng(Val("&H" & Parts(1)))

                Parts = Split(Fields(2), "=")
                If Parts(0) <> "MS" Then Throw New Exception()
                .Map.Size = CLng(Parts(1))

                Parts = Split(Fields(3), "=")
                If Parts(0) <> "SD" Then Throw New Exception()
                .RecorderSystemUptime = CLng(Parts(1))

                Parts = Split(Fields(5), "=")
                If Parts(0) <> "SR" Then Throw New Exception()
                Select Case Parts(1)
                    Case "0" : .GameMode = "Online/DC"
                    Case "1" : .GameMode = "LAN"
                    Case Else : .GameMode = "Unknown"
                End Select
                ' Game mode precedence: SR sets it first, a zero map CRC overrides that, and the
                ' player IP checks below override both, with the last matching player winning.
                If .Map.CRC32 = 0 Then .GameMode = "Quickmatch"

                Parts = Split(Fields(6), "=")
                If Parts(0) <> "SC" Then Throw New Exception()
                .Map.StartingCash = CLng(Parts(1))

                ' The S value can itself contain "="; the pieces after the first one are joined
                ' back without the "=" characters, and then the array is cut to two elements.
                Parts = Split(Fields(8), "=")
                For Index = 2 To Parts.GetUpperBound(0)
                    Parts(1) &= Parts(Index)
                Next
                ReDim Preserve Parts(1)

                If Parts(0) <> "S" Then Throw New Exception()

                ' Player records are separated by ":", and the loop stops before the last element,
                ' the text after the final separator. Record Index fills Players(Index), so more
                ' records than Players has entries will throw.
                Fields = Split(Parts(1), ":")
                For Index = 0 To UBound(Fields) - 1
                    .Players(Index).IsActive = True

                    Parts = Split(Fields(Index), ",")

                    ' A human record is "H" plus the nick, followed by comma fields: 1 is the IP
                    ' as hex, 2 the port, 4 the color index, 5 the faction index and 7 the team. A
                    ' computer record is "C" whose last character is the difficulty letter,
                    ' followed by 1 the color, 2 the faction and 4 the team, and it gets a
                    ' loopback IP and a fixed port. Any other record leaves the slot inactive.
                    .Players(Index).IsHuman = (Left(Parts(0), 1) = "H")
                    If Left(Parts(0), 1) = "H" Then
                        ' The nick first loses a trailing "{x}" suffix, then any known clan tag
                        ' prefix, which moves into ClanTag.
                        .Players(Index).Nick = Right(Parts(0), Parts(0).Length - 1)
                        .Players(Index).Nick = DeleteNickDefect(.Players(Index).Nick)
                        ClanTag = DetectClanTag(.Players(Index).Nick)
                        If ClanTag <> "" Then
                            .Players(Index).ClanTag = ClanTag
                            .Players(Index).Nick = .Players(Index).Nick.Substring(ClanTag.Length)
                        End If
                        .Players(Index).IP = GetIPFromRepHEX(Parts(1))
                        If .Players(Index).IP.Length > 2 AndAlso .Players(Index).IP.Substring(0, 2) = "5." Then .GameMode = "Hamachi"
                        If .Players(Index).IP = "127.0.0.1" Then .GameMode = "Local"
                        .Players(Index).Port = Val(Parts(2))
                        ' Color and faction indexes must be integers, since CInt throws otherwise.
                        ' Team is assigned from text, so "-1" means teamless.
                        .Players(Index).Color = GetColorByIndex(CInt(Parts(4)))
                        .Players(Index).Faction = GetFactionByIndex(CInt(Parts(5)))
                        .Players(Index).Team = Parts(7)
                    ElseIf Left(Parts(0), 1) = "C" Then
                        .Players(Index).Nick = GetBotName(Right(Parts(0), 1))
                        .Players(Index).IP = "127.0.0.1"
                        .Players(Index).Port = 8088
                        .Players(Index).Color = GetColorByIndex(CInt(Parts(1)))
                        .Players(Index).Faction = GetFactionByIndex(CInt(Parts(2)))
                        .Players(Index).Team = Parts(4)
                    Else
                        .Players(Index).IsActive = False
                    End If
                Next

                .Map.PlayersMax = GetMapMaxPlayers(.Map.Name)
                ' Rate comes from the trailer that RateReplay writes. If the third byte from the
                ' end is "R", the last two characters are read as a number, so "R07" gives 7 and
                ' "R10" gives 10. Without the marker the rate is 0.
                .Rate = If(Chr(ByteArray(UBound(ByteArray) - 2)) <> "R", 0, Val(Chr(ByteArray(UBound(ByteArray) - 1)) & Chr(ByteArray(UBound(ByteArray)))))

                ' ParseMS is the time spent parsing, in milliseconds.
                .ParseMS = Now.Subtract(StartTime).TotalMilliseconds
            End With
        Catch ex As Exception
            Return Nothing
        End Try
        Return GameInfo
    End Function
    ''' <summary>
    ''' Upper-cases the first character and every character that follows a space, and keeps the rest
    ''' as they are; for example, "my map" gives "My Map".
    ''' </summary>
    Public Function RaiseFirstChar(ByVal TheString As String) As String
        If TheString.Length = 0 Then Return ""
        Dim Result As String = TheString.Substring(0, 1).ToUpper
        For Index = 1 To TheString.Length - 1
            If TheString.Substring(Index - 1, 1) = " " Then
                Result &= TheString.Substring(Index, 1).ToUpper
            Else
                Result &= TheString.Substring(Index, 1)
            End If
        Next
        Return Result
    End Function
    ''' <summary>
    ''' Removes a three-character "{x}" ending when the nick is longer than three characters; for
    ''' example, "Nick{2}" gives "Nick".
    ''' </summary>
    Public Function DeleteNickDefect(ByVal Nick As String) As String
        If Nick.Length > 3 AndAlso _
           Nick.Substring(Nick.Length - 1, 1) = "}" AndAlso _
           Nick.Substring(Nick.Length - 3, 1) = "{" Then
            Nick = Nick.Substring(0, Nick.Length - 3)
        End If
        Return Nick
    End Function
    ''' <summary>
    ''' Maps the difficulty letter at the end of a computer record to a bot name.
    ''' </summary>
    Public Function GetBotName(ByVal ComputerLetter As Char) As String
        Select Case ComputerLetter
            Case "E" : Return "Easy Bot"
            Case "M" : Return "Medium Bot"
            Case "H" : Return "Hard Bot"
            Case Else : Return "Wrong index"
        End Select
    End Function
    ''' <summary>
    ''' Expands a faction code from GetFactionByIndex to a full English name; any other text is
    ''' returned unchanged.
    ''' </summary>
    Public Function GetFullFaction(ByVal ShortFaction As String) As String
        Select Case ShortFaction
            Case "Obs" : Return "Observer"
            Case "Rnd" : Return "Random"
            Case "Civ" : Return "Civilian"
            Case "vUSA" : Return "The United States of America"
            Case "vChina" : Return "People's Republic of China"
            Case "vGLA" : Return "Global Liberation Army"
            Case "SWGen" : Return "USA Super Weapon General"
            Case "Laser" : Return "USA Laser"
            Case "AFG" : Return "USA Air Force General"
            Case "Tank" : Return "China Tank General"
            Case "Inf" : Return "China Infantry General"
            Case "Nuke" : Return "China Nuke General"
            Case "Tox" : Return "GLA Toxin Doctor"
            Case "Demo" : Return "GLA Demolition General"
            Case "Stealth" : Return "GLA Stealth Prince"
            Case "BossGen" : Return "Boss General"
            Case "WrngIndx" : Return "Wrong Index"
            Case Else : Return ShortFaction
        End Select
    End Function
    ''' <summary>
    ''' Maps a slot color index to a fixed color. -1 gives gray, which GetColorName calls random;
    ''' 0-7 give the eight player colors; anything else gives black, which GetColorName reports as
    ''' unknown.
    ''' </summary>
    Public Function GetColorByIndex(ByVal ColorIndex As Integer) As Color
        Select Case ColorIndex
            Case -1 : Return Color.Gray
            Case 0 : Return Color.Gold
            Case 1 : Return Color.Red
            Case 2 : Return Color.Blue
            Case 3 : Return Color.Green
            Case 4 : Return Color.Orange
            Case 5 : Return Color.Cyan
            Case 6 : Return Color.Purple
            Case 7 : Return Color.Pink
            Case Else : Return Color.Black
        End Select
    End Function
    ''' <summary>
    ''' Maps a faction index to the short code that GetFullFaction expands; out-of-range indexes
    ''' give "WrngIndx".
    ''' </summary>
    Public Function GetFactionByIndex(ByVal FactionIndex As Integer) As String
        Select Case FactionIndex
            Case -2 : Return "Observer"
            Case -1 : Return "Rnd"
            Case 0 : Return "Obs"
            Case 1 : Return "Civ"
            Case 2 : Return "vUSA"
            Case 3 : Return "vChina"
            Case 4 : Return "vGLA"
            Case 5 : Return "SWGen"
            Case 6 : Return "Laser"
            Case 7 : Return "AFG"
            Case 8 : Return "Tank"
            Case 9 : Return "Inf"
            Case 10 : Return "Nuke"
            Case 11 : Return "Tox"
            Case 12 : Return "Demo"
            Case 13 : Return "Stealth"
            Case 14 : Return "BossGen"
            Case Else : Return "WrngIndx"
        End Select
    End Function
    Public Function GetIPFromRepHEX(ByVal HEX As String) As String
        If HEX.Length = 7 Then
            HEX = "0" & HEX
        End If

        If HEX.Length <> 8 Then
            Return "0.0.0.0"
        End If
        Return Val("&H" & Mid(HEX, 1, 2)) & "." & _
             Val("&H" & Mid(HEX, 3, 2)) & "." & _
            Val("&H" & Mid(HEX, 5, 2)) & "." & _
            Val("&H" & Mid(HEX, 7, 2))
    End Function
    ''' <summary>
    ''' Looks up the player count of a known map by its lower-case name with spaces removed; unknown
    ''' maps return -1.
    ''' </summary>
    Public Function GetMapMaxPlayers(ByVal MapName As String) As Long
        MapName = MapName.Replace(" ", "").ToLower()
        Select Case MapName
            Case "alpineassault" : Return 2
            Case "armoredfury" : Return 6
            Case "barrenbadlands" : Return 2
            Case "beartownbeatdown" : Return 4
            Case "bitterwinter" : Return 2
            Case "bombardmentbeach" : Return 2
            Case "cairocommandos" : Return 3
            Case "darkmountain" : Return 4
            Case "darknight" : Return 4
            Case "deathvalley" : Return 8
            Case "defcon6" : Return 6
            Case "desertfury" : Return 2
            Case "destructionstation" : Return 8
            Case "dogsofwar" : Return 4
            Case "dustdevil" : Return 2
            Case "easterneverglades" : Return 4
            Case "elscorcho" : Return 4
            Case "fallenempire" : Return 4
            Case "finalcrusade" : Return 2
            Case "flasheffect" : Return 3
            Case "flashfire" : Return 2
            Case "floodedplains" : Return 4
            Case "forgottenforest" : Return 2
            Case "fortressavalanche" : Return 8
            Case "freefirezone" : Return 6
            Case "goldenoasis" : Return 4
            Case "greenpastures" : Return 6
            Case "heartlandshield" : Return 2
            Case "homelandalliance" : Return 4
            Case "hostiledawn" : Return 6
            Case "irondragon" : Return 8
            Case "killingfields" : Return 2
            Case "leipziglowlands" : Return 2
            Case "lightsout" : Return 4
            Case "loneeagle" : Return 4
            Case "manicaggression" : Return 4
            Case "mountainfox" : Return 4
            Case "mountainguns" : Return 5
            Case "northamerica" : Return 2
            Case "overland" : Return 4
            Case "redrock" : Return 6
            Case "rockyrampage" : Return 4
            Case "rogueagent" : Return 4
            Case "sandserpent" : Return 2
            Case "seasidemutiny" : Return 2
            Case "silentriver" : Return 2
            Case "thefrontline" : Return 2
            Case "tournamenta" : Return 4
            Case "tournamentb" : Return 4
            Case "tournamentcity" : Return 6
            Case "tournamentcontinent" : Return 4
            Case "tournamentdesert" : Return 2
            Case "tournamentisland" : Return 4
            Case "tournamentlake" : Return 4
            Case "tournamentplains" : Return 2
            Case "tournamenttundra" : Return 4
            Case "tournamenturban" : Return 4
            Case "twilightflame" : Return 8
            Case "victoryvalley" : Return 4
            Case "wastelandwarlords" : Return 2
            Case "whiteout" : Return 8
            Case "windingriver" : Return 2
            Case "winterwolf" : Return 2
            Case Else : Return -1
        End Select
    End Function
    ''' <summary>
    ''' Stores a rating from 0 to 10 in a three-byte ASCII trailer, "R" followed by two digits,
    ''' which ParseReplay reads back. Values outside 0-10 become 0. A file whose third byte from the
    ''' end is not "R" is grown by three bytes; otherwise the existing trailer is overwritten in
    ''' place. Example: a rating of 7 writes "R07", and 10 writes "R10". Files shorter than seven
    ''' bytes, and read or write errors, show an error message instead.
    ''' </summary>
    Public Sub RateReplay(ByVal ReplayPath As String, ByVal RateValue As Integer)
        If RateValue > 10 Then RateValue = 0
        If RateValue < 0 Then RateValue = 0
        Dim ReplayBytes() As Byte
        Try
            ReplayBytes = System.IO.File.ReadAllBytes(ReplayPath)
            Dim LastIndex As Integer = ReplayBytes.GetUpperBound(0)
            If LastIndex < 6 Then
                Throw New Exception
            End If
            If Chr(ReplayBytes(LastIndex - 2)) <> "R" Then
                ReDim Preserve ReplayBytes(LastIndex + 3)
            End If
            LastIndex = ReplayBytes.GetUpperBound(0)
            ReplayBytes(LastIndex - 2) = System.Text.Encoding.ASCII.GetBytes("R")(0)
            ' Ratings below 10 are single digits, so the tens digit is "0" and ToString gives the
            ' units digit.
            ReplayBytes(LastIndex - 1) = System.Text.Encoding.ASCII.GetBytes(If(RateValue = 10, "1", "0"))(0)
            ReplayBytes(LastIndex) = System.Text.Encoding.ASCII.GetBytes(If(RateValue = 10, "0", RateValue.ToString))(0)
            System.IO.File.WriteAllBytes(ReplayPath, ReplayBytes)
        Catch ex As Exception
            ProgramEngine.ShowMessage("Невозможно установить реплею рейтинг. Причина:" & vbNewLine & ex.Message, "Установить рейтинг",
                                      MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
        End Try
    End Sub
    ''' <summary>
    ''' Opens a player form for the replay, then closes every other open form whose Tag is "Player
    ''' Form". Returns the new form, or Nothing if creating or showing it throws.
    ''' </summary>
    Public Function PlayReplay(ByVal ReplayPath As String) As Form
        Dim PlayerForm As Form = Nothing
        Try
            PlayerForm = New frmPlayer(ReplayPath)
            PlayerForm.Show()
            ' The open forms are copied to a list first, because closing a form removes it from
            ' Application.OpenForms while the loop runs.
            For Each OpenForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If OpenForm.Tag = "Player Form" And OpenForm IsNot PlayerForm Then OpenForm.Close()
            Next
        Catch ex As Exception
            Return Nothing
        End Try
        Return PlayerForm
    End Function
    ''' <summary>
    ''' If an info form whose Tag is "InfoForm :: " plus the path is already open, it is brought to
    ''' front and returned, so each path gets one window. Otherwise the replay is parsed and a new
    ''' frmInfo is opened. Returns Nothing when parsing fails, after showing an error message, or
    ''' when anything throws.
    ''' </summary>
    Public Function ShowReplayInfo(ByVal ReplayPath As String) As Form
        Dim InfoForm As Form = Nothing
        Try
            Dim OpenForm As Form
            For Each OpenForm In Application.OpenForms
                If OpenForm.Tag = ("InfoForm :: " & ReplayPath) Then
                    OpenForm.BringToFront()
                    Return OpenForm
                End If
            Next
            Dim GameInfo As clsGameInfo
            GameInfo = ParseReplay(ReplayPath)
            ' Exit Function returns the function's default value here, which is Nothing.
            If GameInfo Is Nothing Then ProgramEngine.ShowMessage("Файл реплея поврежден", "Ошибка извлечения информации", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound) : Exit Function
            InfoForm = New frmInfo(GameInfo, ReplayPath)
            InfoForm.Show()
        Catch ex As Exception
            Return Nothing
        End Try
        Return InfoForm
    End Function
End Module
