Imports System.Globalization
Imports EvdeLix

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The replay rules that renaming, the browser and the details window rest on: parsing, naming,
''' game type, durations, unique names and ratings.
''' </summary>
Public Class ReplayRulesTests
    ''' <summary>
    ''' Each instance writes into its own new temporary folder, so file names such as "Game.rep"
    ''' never clash between tests.
    ''' </summary>
    Private ReadOnly Folder As String = ReplayFile.NewFolder()

    Public Sub New()
        ProgramEngine.LoadClanTags()
        ' With the invariant culture, any culture-dependent formatting gives the same text on
        ' every machine.
        Threading.Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
    End Sub

    <Fact>
    Public Sub ParseReplayReadsGameMapAndPlayers()
        ' Recorder:=1 writes the digit after the zero byte, which ParseReplay returns as
        ' RecorderIndex.
        Dim Game As clsGameInfo = ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "a.rep", Recorder:=1))
        Assert.Equal(ReplayFile.Start.Date, Game.StartTime.Date)
        ' The end time is written as the start plus 754 seconds, so the difference holds in any
        ' time zone.
        Assert.Equal(TimeSpan.FromSeconds(754), Game.EndTime - Game.StartTime)
        Assert.Equal("Last Replay", Game.IngameName)
        Assert.Equal("1.04", Game.Patch)
        Assert.Equal("Mar 10 2005 13:47", Game.PatchDate)
        ' The written map path "00maps/alpine assault" becomes a title-cased name that is
        ' recognized as an official map with two players at most.
        Assert.Equal("Alpine Assault", Game.Map.Name)
        Assert.True(Game.Map.IsOfficial)
        Assert.Equal(2, Game.Map.PlayersMax)
        ' The MC= text "2A3B4C5D" is read as a hexadecimal number.
        Assert.Equal(&H2A3B4C5DL, Game.Map.CRC32)
        Assert.Equal(123456, Game.Map.Size)
        Assert.Equal(10000, Game.Map.StartingCash)
        ' The SD= value becomes RecorderSystemUptime, while MS= and SC= become the map size and
        ' starting cash.
        Assert.Equal(7654321, Game.RecorderSystemUptime)
        Assert.Equal("LAN", Game.GameMode)
        Assert.Equal(1, Game.RecorderIndex)
        Assert.Equal(0, Game.Rate)
        With Game.Players(0)
            Assert.True(.IsActive And .IsHuman)
            Assert.Equal("[Clan1]", .ClanTag)
            Assert.Equal("Alpha", .Nick)
            ' The slot's address "C0A80001" is read as four hexadecimal bytes, C0 A8 00 01, which
            ' give 192.168.0.1.
            Assert.Equal("192.168.0.1", .IP)
            Assert.Equal(8088, .Port)
            Assert.Equal(Color.Gold, .Color)
            Assert.Equal("AFG", .Faction)
            Assert.Equal(0, .Team)
        End With
        Assert.Equal("Bravo", Game.Players(1).Nick)
        ' A nick with no bracketed prefix leaves ClanTag as Nothing, not as an empty string.
        Assert.Null(Game.Players(1).ClanTag)
        With Game.Players(2)
            Assert.True(.IsActive And Not .IsHuman)
            Assert.Equal("Easy Bot", .Nick)
            Assert.Equal(Color.Blue, .Color)
            Assert.Equal("vChina", .Faction)
            Assert.Equal(1, .Team)
        End With
        ' Slots written as "X" are read as inactive players.
        Assert.False(Game.Players(3).IsActive)
        ' The times are seconds since 1970 in UTC, shown in the machine's time zone.
        Dim Zone As String = Environment.GetEnvironmentVariable("TZ")
        ' ClearCachedData makes TimeZoneInfo reread TZ, so 12:00 UTC shows as 21:00 in a UTC+9
        ' zone; Finally restores the old value for later tests.
        Environment.SetEnvironmentVariable("TZ", "Asia/Tokyo") : TimeZoneInfo.ClearCachedData()
        Try
            Assert.Equal(New DateTime(2026, 3, 10, 21, 0, 0), ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "t.rep")).StartTime)
        Finally
            Environment.SetEnvironmentVariable("TZ", Zone) : TimeZoneInfo.ClearCachedData()
        End Try
    End Sub

    <Fact>
    Public Sub ParseReplayMapsAndModes()
        Dim Custom As clsGameInfo = ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "b.rep", "maps/my own map", Mode:="0"))
        Assert.Equal("My Own Map", Custom.Map.Name)
        Assert.False(Custom.Map.IsOfficial)
        Assert.Equal(-1, Custom.Map.PlayersMax)
        Assert.Equal("Online/DC", Custom.GameMode)
        ' A zero CRC with a lone computer slot is read as a quickmatch.
        Assert.Equal("Quickmatch", ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "c.rep", Crc:="0", Slots:="CE,2,3,-1,1:X")).GameMode)
        Assert.Equal("Hamachi", ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "d.rep", Slots:="HA,05000001,8088,FT,0,2,-1,0,1:X")).GameMode)
        Assert.Equal("Local", ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "e.rep", Slots:="HA,7F000001,8088,FT,0,2,-1,0,1:X")).GameMode)
    End Sub

    <Fact>
    Public Sub ParseReplayGivesNothingForDamagedFiles()
        Dim Whole As Byte() = File.ReadAllBytes(ReplayFile.Write(Folder, "whole.rep"))
        ' The first 120 bytes hold the whole header but only the start of the settings text, so
        ' parsing must return Nothing instead of throwing.
        File.WriteAllBytes(Path.Combine(Folder, "cut.rep"), Whole.Take(120).ToArray())
        Assert.Null(ReplayEngine.ParseReplay(Path.Combine(Folder, "cut.rep")))
        ' Renaming the MS key leaves a required key missing, and a file that does not exist must
        ' also give Nothing.
        Dim Broken As String = Text.Encoding.ASCII.GetString(Whole).Replace(";MS=", ";XX=")
        File.WriteAllBytes(Path.Combine(Folder, "key.rep"), Text.Encoding.ASCII.GetBytes(Broken))
        Assert.Null(ReplayEngine.ParseReplay(Path.Combine(Folder, "key.rep")))
        Assert.Null(ReplayEngine.ParseReplay(Path.Combine(Folder, "missing.rep")))
    End Sub

    ''' <summary>
    ''' Rules builds rename options with only the flags a case needs; by default only nicks are on.
    ''' </summary>
    Private Function Rules(Optional ByVal Nicks As Boolean = True, Optional ByVal Factions As Boolean = False, Optional ByVal OnlyClan As Boolean = False,
                           Optional ByVal Plus As Boolean = False, Optional ByVal Tag As Boolean = False, Optional ByVal FullMonth As Boolean = False,
                           Optional ByVal Weekday As Boolean = False) As clsRenameRules
        Return New clsRenameRules With {.PlayersNicks = Nicks, .Factions = Factions, .OnlyClanTag = OnlyClan, .ReplaceSpaceWithPlus = Plus,
                                        .TagOfClan = Tag, .FullMonthName = FullMonth, .DayOfWeek = Weekday}
    End Function

    <Fact>
    Public Sub GenerateReplayNameFollowsTheRules()
        Dim Game As clsGameInfo = ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "n.rep"))
        ' "%ar%" joins the two teams with " vs " and teammates with a space.
        Assert.Equal("Alpha vs Bravo Easy Bot.rep", ReplayEngine.GenerateReplayName(Game, Rules(), "%ar%"))
        ' Plus joins teammates with "+", Tag keeps the clan tag, and Factions adds each faction in
        ' parentheses.
        Assert.Equal("[Clan1]Alpha(AFG) vs Bravo(Tox)+Easy Bot(vChina).rep",
                     ReplayEngine.GenerateReplayName(Game, Rules(Factions:=True, Plus:=True, Tag:=True), "%armies%"))
        Assert.Equal("AFG vs Tox vChina.rep", ReplayEngine.GenerateReplayName(Game, Rules(Nicks:=False, Factions:=True), "%ar%"))
        ' Clan tags alone only when every player has one; a team that shares a tag prints it once.
        Assert.Equal("Alpha vs Bravo Easy Bot.rep", ReplayEngine.GenerateReplayName(Game, Rules(OnlyClan:=True), "%ar%"))
        Game.Players(1).ClanTag = "-Clan2^" : Game.Players(2).ClanTag = "-Clan2^"
        Assert.Equal("[Clan1] vs -Clan2^.rep", ReplayEngine.GenerateReplayName(Game, Rules(OnlyClan:=True), "%ar%"))
        ' For one human against a team of two, %gt% gives "1v2", %mp% gives the two-player
        ' maximum, and %sc% gives the cash 10000 as "10 000".
        Assert.Equal("1v2 One vs Two Alpine Assault 2 10 000.rep", ReplayEngine.GenerateReplayName(Game, Rules(), "%gt% %ft% %mn% %mp% %sc%"))
        Assert.Equal("10/03/2026.rep", ReplayEngine.GenerateReplayName(Game, Rules(), "%gd%"))
        Assert.Equal("Tuesday 10 March 2026.rep", ReplayEngine.GenerateReplayName(Game, Rules(FullMonth:=True, Weekday:=True), "%gamedate%"))
        ' A blank mask falls back to "AutosavedReplay.rep", and a Nothing game gives an empty
        ' name.
        Assert.Equal("AutosavedReplay.rep", ReplayEngine.GenerateReplayName(Game, Rules(), "  "))
        Assert.Equal("", ReplayEngine.GenerateReplayName(Nothing, Rules(), "%ar%"))
    End Sub

    <Fact>
    Public Sub GetGameTypeCountsSidesAndLeavesOutObservers()
        Dim Game As New clsGameInfo
        ' A new clsGameInfo has no active players, so the game type is "0".
        Assert.Equal("0", ReplayEngine.GetGameType(Game.Players))
        ' Team -1 counts as a side of its own, and observers in either language are left out, so
        ' the sides hold 2 (team 0), 1 (team -1) and 1 (Laser on team 1), which sorted gives
        ' "1v1v2".
        For Each Slot In {(0, 0, "AFG"), (1, 0, "Tox"), (2, -1, "Nuke"), (3, 1, "Laser"), (4, 1, "Observer"), (5, 2, "Наблюдатель")}
            Game.Players(Slot.Item1).IsActive = True
            Game.Players(Slot.Item1).Team = Slot.Item2
            Game.Players(Slot.Item1).Faction = Slot.Item3
        Next
        Assert.Equal("1v1v2", ReplayEngine.GetGameType(Game.Players))
    End Sub

    <Fact>
    Public Sub GetFullTimeUsesRussianForms()
        ' Russian number forms: 1 and 21 take the singular, 2 to 4 the second form, and 0, 5 to 20
        ' (including 11) the genitive plural.
        Assert.Equal("2 часа, 5 минут, 21 секунда", ReplayEngine.GetFullTime(New TimeSpan(2, 5, 21)))
        Assert.Equal("1 час, 1 минута, 2 секунды", ReplayEngine.GetFullTime(New TimeSpan(1, 1, 2)))
        Assert.Equal("11 часов, 12 минут, 0 секунд", ReplayEngine.GetFullTime(New TimeSpan(11, 12, 0)))
        Assert.Equal("22 минуты, 15 секунд", ReplayEngine.GetFullTime(New TimeSpan(0, 22, 15)))
        ' Days are folded into hours, so one day and one hour is 25 hours; a zero hour or minute
        ' part is left out, but seconds are always shown, even as 0.
        Assert.Equal("25 часов, 3 секунды", ReplayEngine.GetFullTime(New TimeSpan(1, 1, 0, 3)))
        Assert.Equal("45 минут, 0 секунд", ReplayEngine.GetFullTime(New TimeSpan(0, 45, 0)))
        Assert.Equal("1 час, 40 минут, 5 секунд", ReplayEngine.GetFullTime(New TimeSpan(1, 40, 5)))
        Assert.Equal("30 часов, 0 секунд", ReplayEngine.GetFullTime(New TimeSpan(1, 6, 0, 0)))
    End Sub

    <Fact>
    Public Sub GetUniqueFileNameNumbersClashes()
        Dim Game As String = Path.Combine(Folder, "Game.rep")
        ' A free path is returned unchanged; clashes get " [0]", then " [1]", before the
        ' extension, and a folder (True) gets the suffix after its whole name.
        Assert.Equal(Game, ReplayEngine.GetUniqueFileName(Game, False))
        File.WriteAllText(Game, "")
        Assert.Equal(Path.Combine(Folder, "Game [0].rep"), ReplayEngine.GetUniqueFileName(Game, False))
        File.WriteAllText(Path.Combine(Folder, "Game [0].rep"), "")
        Assert.Equal(Path.Combine(Folder, "Game [1].rep"), ReplayEngine.GetUniqueFileName(Game, False))
        Directory.CreateDirectory(Path.Combine(Folder, "New"))
        Assert.Equal(Path.Combine(Folder, "New [0]"), ReplayEngine.GetUniqueFileName(Path.Combine(Folder, "New"), True))
    End Sub

    <Fact>
    Public Sub RenameReplayGivesWhereTheReplayIsNow()
        Dim Game As clsGameInfo = ReplayEngine.ParseReplay(ReplayFile.Write(Folder, "m.rep"))
        EvdeLix.My.MySettings.Default.Autosave_Mask = "%mn%"
        ' RenameReplay returns the new path; with the mask "%mn%" the replay stays in its folder
        ' as "Alpine Assault.rep".
        Assert.Equal(Path.Combine(Folder, "Alpine Assault.rep"), ReplayEngine.RenameReplay(Path.Combine(Folder, "m.rep"), Game, True))
        ' A move that fails leaves the replay where it was.
        Assert.Equal(Path.Combine(Folder, "gone.rep"), ReplayEngine.RenameReplay(Path.Combine(Folder, "gone.rep"), Game, True))
    End Sub

    <Fact>
    Public Sub RateReplayIsReadBackByParseReplay()
        Dim Replay As String = ReplayFile.Write(Folder, "r.rep")
        Dim Length As Long = New FileInfo(Replay).Length
        ReplayEngine.RateReplay(Replay, 7)
        Assert.Equal(7, ReplayEngine.ParseReplay(Replay).Rate)
        ReplayEngine.RateReplay(Replay, 10)
        Assert.Equal(10, ReplayEngine.ParseReplay(Replay).Rate)
        ' After rating 7 and then 10, the file is exactly 3 bytes longer than when written.
        Assert.Equal(Length + 3, New FileInfo(Replay).Length)
        ReplayEngine.RateReplay(Replay, 11)
        ' A rating of 11 is read back as 0, the same as an unrated replay.
        Assert.Equal(0, ReplayEngine.ParseReplay(Replay).Rate)
    End Sub
End Class
