' Shows a list of past replays grouped by owner and paints a strip of weekday names. Form load
' seeds lvReplays with two owner groups of three fixed game entries each. LoadListView adds
' replays to the same groups collection and creates a group only when its owner key is new. The
' picToday paint handler redraws the seven day names on every paint and marks today.
Imports System.Drawing

Public Class frmROTW

    '#################################################
    ' Этот раздел 'frmROTW.vb' содержит функции 
    ' окна просмотра истории прошедших реплеев
    '#################################################

    '----[ Переменные ]----


    '---[ Загрузка формы ]---
    Private Sub frmROTW_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Добавляем локальные сетевые игры в список повторов

        'FendaVo
        Dim Group As ListViewGroup = Me.lvReplays.Groups.Add("FendaVo", "Повторы FendaVo")
        Dim NewItem As ListViewItem

        ' Each item is added first and given its group afterwards; the group key set above lets
        ' LoadListView find this group when a replay's owner matches it.
        NewItem = Me.lvReplays.Items.Add("Game1")
        NewItem.Group = Group
        NewItem = Me.lvReplays.Items.Add("Game2")
        NewItem.Group = Group
        NewItem = Me.lvReplays.Items.Add("Game3")
        NewItem.Group = Group

        Group = Me.lvReplays.Groups.Add("Stormrider", "Повторы Stormrider")

        NewItem = Me.lvReplays.Items.Add("Game1")
        NewItem.Group = Group
        NewItem = Me.lvReplays.Items.Add("Game2")
        NewItem.Group = Group
        NewItem = Me.lvReplays.Items.Add("Game3")
        NewItem.Group = Group

    End Sub


    ''' <summary>
    ''' Looks up each replay's group by its Owner key, which yields Nothing when absent, then
    ''' creates it with the caption "Повторы " plus the owner, so two replays with one owner share
    ''' one group; the item text is GameInfo.
    ''' </summary>
    Sub LoadListView(ReplayPack() As clsReplay)
        'Загружаем набор реплеев сюда
        For Each Replay As clsReplay In ReplayPack
            Dim Group As ListViewGroup = Me.lvReplays.Groups(Replay.Owner)
            If Group Is Nothing Then Group = Me.lvReplays.Groups.Add(Replay.Owner, "Повторы " & Replay.Owner)
            Me.lvReplays.Items.Add(Replay.GameInfo).Group = Group
        Next
    End Sub

    Private Sub picToday_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles picToday.Paint
        Dim Days() As String = {"Понедельник", "Вторник", "Среда", "Четверг", "Пятница", "Суббота", "Воскресенье"}

        ' Today's day name in the running culture, with its first letter raised, is compared to
        ' the array entries; if it equals none of them, no day is drawn bold.
        Dim DateToday As String = ReplayEngine.RaiseFirstChar(Format(Now(), "dddd"))

        Dim TextFont As Font = New Font("Times New Roman", 12)

        Using FirstFont As Font = TextFont
            TextFont = New Font(FirstFont.Name, 12, FontStyle.Regular)
        End Using
        Dim CurrentDayFont As Font = TextFont
        CurrentDayFont = New Font(CurrentDayFont.Name, 12, FontStyle.Bold)

        With e.Graphics

            ' Day i is drawn at x = 20 + i * 120, so Monday is at 20 and Sunday (i = 6) at 740;
            ' indices 0-4 are black, 5 and 6 dark red, and today overrides both in bold blue.
            For i As Integer = 0 To 6

                If DateToday = Days(i) Then
                    .DrawString(Days(i), CurrentDayFont, Brushes.Blue, 20 + i * 120, 5)
                Else
                    .DrawString(Days(i), TextFont, (If(i < 5, Brushes.Black, Brushes.DarkRed)), 20 + i * 120, 5)
                End If
            Next

        End With
        TextFont.Dispose()
        CurrentDayFont.Dispose()

    End Sub

End Class
