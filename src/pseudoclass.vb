''' <summary>
''' Plain field holders used across the program. clsGameInfo describes one parsed game with its map
''' and eight player slots, and clsRenameRules carries the naming switches. clsMenu, with its
''' settings and items, holds the custom-drawn side menu. These classes have no behaviour beyond
''' constructors that pre-fill arrays, so callers can write into Players(i) or Items(i) at once.
''' </summary>
Public Class clsGameInfo
    ''' <summary>
    ''' The upper bound 7 gives eight slots, indexes 0 to 7, and New fills every slot so none is
    ''' Nothing.
    ''' </summary>
    Public Players(7) As clsPlayer
    Public Map As New clsMap
    Public StartTime, EndTime As Date
    Public GameMode As String
    Public Patch As String
    Public PatchDate As String
    Public IngameName As String
    Public RecorderIndex As Byte
    Public RecorderSystemUptime As Long
    Public Rate As SByte
    Public ParseMS As Long

    Public Sub New()
        For i As Long = 0 To 7
            Players(i) = New clsPlayer
        Next
    End Sub
End Class

Public Class clsMap
    Public Name As String
    Public Size As Long
    Public PlayersMax As Long
    Public CRC32 As Long
    Public StartingCash As Long
    Public IsOfficial As Boolean
End Class

Public Class clsPlayer
    Public Color As System.Drawing.Color
    Public Team As Long
    Public Faction As String
    Public Nick As String
    Public ClanTag As String
    Public IP As String
    Public Port As Long
    Public IsHuman As Boolean
    Public IsActive As Boolean
End Class

Public Class clsRenameRules
    Public PlayersNicks As Boolean
    Public TagOfClan As Boolean
    Public ReplaceSpaceWithPlus As Boolean
    Public Factions As Boolean
    Public OnlyClanTag As Boolean
    Public FullMonthName As Boolean
    Public DayOfWeek As Boolean
End Class

Public Class clsReplay
    Public Owner As String
    Public GameInfo As String
    Public TempPath As String
    Public Comments() As String
    Public Votes As Integer
End Class

Public Class clsMenu
    ''' <summary>
    ''' Both templates are created once here and shared by reference with every item pointed at
    ''' them.
    ''' </summary>
    Public RootItemTemplate, ChildItemTemplate As New clsMenuSettings
    Public Items() As clsMenuItem
    Public ItemHeight As Integer
    ''' <summary>
    ''' ReDim to ItemCount - 1 gives exactly ItemCount items, so 8 gives indexes 0 to 7.
    ''' </summary>
    Public Sub New(ByVal ItemCount As Integer)
        ReDim Items(ItemCount - 1)
        For i As Integer = 0 To ItemCount - 1
            Items(i) = New clsMenuItem
        Next
    End Sub
End Class

Public Class clsMenuSettings
    Public Font As Font
    Public IconSize, Tab As Integer
    Public FontColor, IconColor, BackColor As Brush
    Public SelFont As Font
    Public SelIconSize, SelTab As Integer
    Public SelFontColor, SelBackColor, SelIconColor As Brush
End Class

Public Class clsMenuItem
    Public Text As String
    Public Panel As Panel
    Public Settings As clsMenuSettings
    Public Selected As Boolean
End Class
