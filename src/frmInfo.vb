' Shows the details of one parsed replay in a grouped list view and acts on the replay file behind
' it. The constructor and drag-and-drop both go through FillInfo, which rebuilds the list and
' stores the path in ReplayPath. The play and delete buttons later read that field, so they act on
' whichever replay was filled last. Dropped .rep files either refresh this window or open new
' instances of it, and selected rows can be copied as tab-separated text.
Imports System.IO

Public Class frmInfo
    Dim FormBackPicture As Bitmap
    ''' <summary>
    ''' Set only by FillInfo; cmdPlayReplay_Click and cmdDelete_Click read it.
    ''' </summary>
    Dim ReplayPath As String


    Public Sub New(ByVal GameInfo As clsGameInfo, ByVal Filename As String)
        MyBase.New()
        InitializeComponent()
        ' FillInfo writes to designer controls, so it must run after InitializeComponent.
        FillInfo(GameInfo, Filename)
    End Sub

    Private Sub FillInfo(ByVal GameInfo As clsGameInfo, ByVal Filename As String)

        ' The resource key is the map name with spaces removed and lower-cased, so "Big Map" looks
        ' up "bigmap". When GetObject finds nothing and returns Nothing, If falls back to
        ' NoMapImage.
        picMap.Image = If(My.Resources.ResourceManager.GetObject(GameInfo.Map.Name.Replace(" ", "").ToLower), My.Resources.NoMapImage)
        lblMapName.Text = GameInfo.Map.Name

        ' Clearing both items and groups lets a drop call FillInfo again on this window without
        ' duplicating rows or groups.
        lvInfo.Items.Clear()
        lvInfo.Groups.Clear()
        With lvInfo
            Dim tempGroup As New ListViewGroup("Игра", HorizontalAlignment.Left)
            lvInfo.Groups.Add(tempGroup)

            .Items.Add(New ListViewItem("Версия игры", tempGroup)).SubItems.Add(GameInfo.Patch)
            ' The game type is shown twice: once raw, and once through CallNumbers, where each "v"
            ' in the result is replaced with " versus ".
            .Items.Add(New ListViewItem("Тип игры", tempGroup)).SubItems.Add(String.Format("{0} – {1}", ReplayEngine.GetGameType(GameInfo.Players), ReplayEngine.CallNumbers(ReplayEngine.GetGameType(GameInfo.Players)).Replace("v", " versus ")))
            .Items.Add(New ListViewItem("Имя карты", tempGroup)).SubItems.Add(String.Format("{0} ({1})", GameInfo.Map.Name, GameInfo.Map.PlayersMax))
            .Items.Add(New ListViewItem("Карта официальная", tempGroup)).SubItems.Add(If(GameInfo.Map.IsOfficial, "Официальная", "Неофициальная"))

            .Items.Add(New ListViewItem("Длина реплея", tempGroup)).SubItems.Add(ReplayEngine.GetFullTime(GameInfo.EndTime.Subtract(GameInfo.StartTime)))
            ' A rate of zero is shown as the no-rating text instead of a number.
            .Items.Add(New ListViewItem("Рейтинг реплея", tempGroup)).SubItems.Add(If(GameInfo.Rate <> 0, CStr(GameInfo.Rate), "Нет рейтинга"))
            .Items.Add(New ListViewItem("Начальный капитал", tempGroup)).SubItems.Add("$" & GameInfo.Map.StartingCash)

            tempGroup = New ListViewGroup("Игроки", HorizontalAlignment.Left)

            lvInfo.Groups.Add(tempGroup)
            ' Slots 0 to 7 are read, so Players must have at least eight entries. Inactive slots
            ' are skipped. BackColor applies to the faction sub-item that SubItems.Add returns,
            ' not to the whole row.
            For i As SByte = 0 To 7
                If GameInfo.Players(i).IsActive Then
                    .Items.Add(New ListViewItem(GameInfo.Players(i).ClanTag & GameInfo.Players(i).Nick, tempGroup)).SubItems.Add(GameInfo.Players(i).Faction).BackColor = GameInfo.Players(i).Color
                End If
            Next


            tempGroup = New ListViewGroup("Файл", HorizontalAlignment.Left)
            lvInfo.Groups.Add(tempGroup)
            .Items.Add(New ListViewItem("Имя файла", tempGroup)).SubItems.Add(Path.GetFileName(Filename))
            .Items.Add(New ListViewItem("Внутреннее имя файла", tempGroup)).SubItems.Add(GameInfo.IngameName)
            ' RecorderIndex picks the recorder's entry in the same Players array.
            .Items.Add(New ListViewItem("Реплей записал", tempGroup)).SubItems.Add(GameInfo.Players(GameInfo.RecorderIndex).Nick)
            .Items.Add(New ListViewItem("Игра начата", tempGroup)).SubItems.Add(GameInfo.StartTime)
            .Items.Add(New ListViewItem("Игра окончена", tempGroup)).SubItems.Add(GameInfo.EndTime)
            .Items.Add(New ListViewItem("Режим подключения", tempGroup)).SubItems.Add(GameInfo.GameMode)

            tempGroup = New ListViewGroup("Дополнительно", HorizontalAlignment.Left)
            lvInfo.Groups.Add(tempGroup)
            .Items.Add(New ListViewItem("Время парса", tempGroup)).SubItems.Add(GameInfo.ParseMS & " мс")
            .Items.Add(New ListViewItem("Размер файла карты", tempGroup)).SubItems.Add(GameInfo.Map.Size & " байт")
            ' Hex writes the checksum as upper-case hexadecimal with no prefix.
            .Items.Add(New ListViewItem("CRC32 файла карты", tempGroup)).SubItems.Add(Hex(GameInfo.Map.CRC32))
            .Items.Add(New ListViewItem("Дата релиза патча", tempGroup)).SubItems.Add(GameInfo.PatchDate)
            .Items.Add(New ListViewItem("System uptime хоста", tempGroup)).SubItems.Add(GameInfo.RecorderSystemUptime & " мс")
        End With

        ReplayPath = Filename
        ' Tag keeps the full path, while the title bar shows only the file name.
        Me.Tag = "InfoForm :: " & Filename
        Me.Text = "Информация о реплее > " & Path.GetFileName(Filename)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' The first .rep file replaces this window's content unless CTRL is held; every other .rep
    ''' file opens in its own window. An exception, such as a damaged replay, stops the remaining
    ''' files with a message.
    ''' </summary>
    Private Sub frmInfo_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try
            Dim Count As Integer
            Dim DropPaths() As String
            DropPaths = e.Data.GetData(DataFormats.FileDrop)
            ' In DragEventArgs.KeyState, bit 8 is the CTRL key.
            Dim CTRLState As Boolean = (e.KeyState And 8) = 8
            For i As Integer = 0 To DropPaths.GetUpperBound(0)
                ' The comparison is case-sensitive, so a file ending in ".REP" is skipped and does
                ' not count.
                If IO.Path.GetExtension(DropPaths(i)) = ".rep" Then
                    Count += 1
                    ' Count counts only .rep files. For example, dropping three replays without
                    ' CTRL refills this window with the first and opens two new windows. With CTRL
                    ' held, all three open new windows.
                    If CTRLState = False And Count = 1 Then
                        FillInfo(ReplayEngine.ParseReplay(DropPaths(i)), DropPaths(i))
                    Else
                        Dim QuickInfo As New frmInfo(ReplayEngine.ParseReplay(DropPaths(i)), DropPaths(i))
                        QuickInfo.Show()
                    End If
                End If
            Next
        Catch ex As Exception
            ProgramEngine.ShowMessage("Файл реплея поврежден", "Ошибка извлечения информации", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
        End Try
    End Sub

    Private Sub frmInfo_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragOver
        ' CTRL held shows Copy, otherwise Move, matching the new-window choice in DragDrop.
        e.Effect = If(e.KeyState And 8, DragDropEffects.Copy, DragDropEffects.Move)
    End Sub

    Private Sub frmInfo_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub lvInfo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvInfo.SelectedIndexChanged
        ' Copy stays disabled while nothing is selected, so cmdCopy_Click always has at least one
        ' row to copy.
        cmdCopy.Enabled = (lvInfo.SelectedItems.Count > 0)
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Dim Text As String = ""
        For Each Item As ListViewItem In lvInfo.SelectedItems
            ' Each row has exactly one sub-item added in FillInfo, so index 1 exists. A row
            ' becomes "label<TAB>value" followed by a line break.
            Text &= String.Format("{0}{1}{2}{3}", Item.SubItems(0).Text, vbTab, Item.SubItems(1).Text, vbNewLine)
        Next
        Clipboard.SetText(Text, TextDataFormat.UnicodeText)
    End Sub

    Private Sub cmdPlayReplay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPlayReplay.Click
        ' The window closes right after starting playback of the stored path.
        ReplayEngine.PlayReplay(ReplayPath)
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' The file is deleted only when the user answers Yes. Otherwise the window stays open
            ' unchanged.
            If ProgramEngine.ShowMessage("Вы действительно хотите удалить этот реплей?", "Подтверждение удаления", MessageBoxButtons.YesNo, My.Resources.Waste, My.Resources.Notify_Sound) = Windows.Forms.DialogResult.Yes Then
                File.Delete(ReplayPath)
                Me.Close()
            End If
        Catch ex As Exception
            ' If the delete fails, the exception text is shown and the window is not closed.
            ProgramEngine.ShowMessage("Не удалось удалить реплей. Причина:" & vbNewLine & ex.Message, "Ошибка удаления", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
        End Try
    End Sub

End Class
