Imports System.Net, System.IO

''' <summary>
''' Runs the update check and download as a state machine keyed by the State string: "Ready" leads
''' to "Checking", then "FoundNew", then "Downloading", then "GotNew". A worker thread writes the
''' download fields. The timer tick reads them back on the UI thread and moves the form to its next
''' state.
''' </summary>
Public Class frmUpdater
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The counters and status are reset before the handler is called, so the tick cannot act on
    ''' data from an earlier session. With State set to "Ready", calling the click handler with
    ''' Nothing starts the version check as soon as the form opens.
    ''' </summary>
    Private Sub frmUpdater_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        State = "Ready"
        HTTPStatus = ""
        FullSize = 0
        Downloaded = 0
        cmdDownload_Click(Nothing, Nothing)
        ' Row order matters here: VersionFileDownloaded writes the latest version into
        ' Items(1).SubItems(1), which is the second row added below.
        Me.lvInfo.Items.Add("Текущая версия программы").SubItems.Add(ProgramVersion)
        Me.lvInfo.Items.Add("Последняя доступная версия").SubItems.Add("прием...")
    End Sub
    ''' <summary>
    ''' Runs on the worker thread, which receives the url as its start argument. It never touches
    ''' controls. It reports only through HTTPStatus, which it sets to "Downloaded" or "Error", and
    ''' tmrAction_Tick picks that up.
    ''' </summary>
    Private Sub DownloadFile(ByVal url As String)
        Try
            Dim Request As HttpWebRequest
            Request = WebRequest.Create(url)
            Request.Method = "GET"
            Using myResponse As WebResponse = Request.GetResponse()
                ' ContentLength is -1 when the response has no length header; the code below
                ' treats that case separately.
                Me.FullSize = myResponse.ContentLength
                Using stream As Stream = myResponse.GetResponseStream
                    ' Read the bytes in responseStream and copy them to content.  
                    Me.DownloadedFile = Me.GetBytesFromStream(stream)
                    ' A server that sends no Content-Length (-1) ends the file by closing the stream.
                    If Me.FullSize = -1 Then Me.FullSize = Me.Downloaded
                    ' HTTPStatus is set only after DownloadedFile is assigned, so when the tick
                    ' sees "Downloaded", the byte array is already complete.
                    HTTPStatus = "Downloaded"
                End Using
            End Using
        Catch ex As Exception
            ' Any failure lands here, whether it is a bad request, a network error or a stream
            ' read error. The tick then resets the form through one of the Discribe routines.
            HTTPStatus = "Error"
        End Try
    End Sub
    ''' <summary>
    ''' Reads in 4096-byte chunks, copies each chunk into an array of its exact length, and joins
    ''' them all at the end. For example, 10000 bytes are read as 4096, 4096, 1808 and then 0. That
    ''' gives four list entries, the last one empty, and a 10000-byte result.
    ''' </summary>
    Public Function GetBytesFromStream(ByVal Stream As Stream) As Byte()
        Dim Data As New List(Of Byte())
        Dim buffer(4095) As Byte
        Dim bytesRead As Integer
        Dim totalRead As Integer
        Do
            bytesRead = Stream.Read(buffer, 0, 4096)
            ' Sizing with bytesRead - 1 gives exactly bytesRead elements. When the final read
            ' returns 0, this makes an empty array, and copying it adds nothing to the result.
            Dim buff(bytesRead - 1) As Byte
            Array.Copy(buffer, buff, bytesRead)
            Data.Add(buff)
            totalRead += bytesRead
            ' Updated after every chunk so the UI timer can show progress while the read is still
            ' running.
            Me.Downloaded = totalRead
        Loop While bytesRead > 0
        Dim Result As Byte() = New Byte(totalRead - 1) {}
        Dim t As Integer = 0
        For Each arr As Byte() In Data
            Array.Copy(arr, 0, Result, t, arr.Length)
            t += arr.Length
        Next
        Return Result
    End Function

    ''' <summary>
    ''' What the one button does depends on State. The button is disabled while a request is
    ''' running, so a second click cannot start a second worker.
    ''' </summary>
    Private Sub cmdDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownload.Click
        ' Проверяем текущее состояние
        Select Case Me.State
            Case "Ready"
                ' Marquee style is used because the size of the version file is not needed for any
                ' progress display.
                pbProgress.Style = ProgressBarStyle.Marquee
                Dim t As New Threading.Thread(AddressOf DownloadFile)
                t.Start("http://updates.example/EvdeLix .NET.txt")
                Me.lblStatus.Text = "Поиск новой версии"
                cmdDownload.Text = "Проверка..."
                cmdDownload.Enabled = False
                Me.State = "Checking"
            Case "FoundNew"
                ' The tick only draws progress when FullSize > 0. Clearing the version file's size
                ' keeps that stale value out of the display until the new response sets it.
                Me.FullSize = 0
                pbProgress.Style = ProgressBarStyle.Blocks
                Dim t As New Threading.Thread(AddressOf DownloadFile)
                t.Start("http://updates.example/EvdeLix .NET.exe")
                Me.lblStatus.Text = "Создание запроса"
                cmdDownload.Text = "Загрузка..."
                cmdDownload.Enabled = False
                Me.State = "Downloading"
            ' This is reached after the user cancelled saving. It offers the save dialog again for
            ' the file already in the temp folder.
            Case "GotNew"
                Me.cmdDownload.Enabled = False
                Me.NewVersionDownloadFinished()
        End Select
    End Sub
    ''' <summary>
    ''' Needs FileAt to point at the saved temp file. If the user picks a target and the move
    ''' succeeds, the form closes. If the user cancels or the move fails, the state is left at
    ''' "GotNew" and the button is re-enabled as "Save".
    ''' </summary>
    Private Sub NewVersionDownloadFinished()
        Me.lblStatus.Text = "Выберите место для сохранения файла"
        Me.cmdDownload.Text = "Сохранение..."
        If Me.dlgSaveFile.ShowDialog(Me) <> Windows.Forms.DialogResult.Cancel Then
            ' Перемещаем файл
            Me.State = "GotNew"
            Try
                File.Move(Me.FileAt, Me.dlgSaveFile.FileName)
            Catch ex As Exception
                ProgramEngine.ShowMessage("Ошибка копирования файла из временной папки.", "Ошибка I/O", MessageBoxButtons.OK, My.Resources.Error_Mark, My.Resources.Error_Sound)
                ' A failed move falls through to the same recovery path that a cancelled dialog
                ' uses.
                GoTo SaveFromTemp
            End Try
            ProgramEngine.ShowMessage("Замените файл программы скаченным обновлением и запустите программу заново.", "Инструкция", MessageBoxButtons.OK, My.Resources.Information_Mark, My.Resources.Notify_Sound)
            Me.Close()
        Else
SaveFromTemp:
            Me.State = "GotNew"
            pbProgress.Style = ProgressBarStyle.Blocks
            pbProgress.Value = 0
            Me.lblStatus.Text = "Файл скачан. Сохраните его из временной папки"
            Me.cmdDownload.Text = "Сохранить"
            cmdDownload.Enabled = True
            ' Предлагаем пользователю сохранить файл из временной папки
        End If
    End Sub
    ''' <summary>
    ''' Expects text of the form "last version is " followed by a version; the prefix is 16
    ''' characters. Both versions are compared as doubles after "." is replaced with ",", and CDbl
    ''' parses them with the current culture. For example, "last version is 1.5" gives "1,5", which
    ''' reads as 1.5 where comma is the decimal separator. If that is not greater than the current
    ''' version, the form returns to "Ready"; otherwise it moves to "FoundNew".
    ''' </summary>
    Private Sub VersionFileDownloaded(ByVal FileData As String)
        ' Alias filedata = last version is X.X
        If FileData.StartsWith("last version is ") Then
            ' тогда нормально. Если не нормально, выполняем действия
            Dim VerS As String = FileData.Substring(16, FileData.Length - 16)
            Me.lvInfo.Items(1).SubItems(1).Text = VerS
            ' Нормально, версия есть. Проверяем её больше ли текущей
            If CDbl(VerS.Replace(".", ",")) <= CDbl(ProgramVersion.Replace(".", ",")) Then
                ' Если нет, значит новее версии нет. Значит данная уже готова.
                Me.State = "Ready"
                Me.lblStatus.Text = "Программа не нуждается в обновлении"
                cmdDownload.Text = "&Проверить"
                cmdDownload.Enabled = True
                pbProgress.Style = ProgressBarStyle.Blocks
            Else
                ' Если да, значит новая версия есть, даём пользователю загрузить её
                Me.State = "FoundNew"
                Me.lblStatus.Text = "Доступна новая версия"
                cmdDownload.Text = "&Скачать"
                cmdDownload.Enabled = True
                pbProgress.Style = ProgressBarStyle.Blocks
            End If
        Else
            ' Если не нормально, возвращаем первоначальное состояние
            Me.State = "Ready"
            Me.lblStatus.Text = "Файл версии не найден"
            cmdDownload.Text = "&Проверить"
            cmdDownload.Enabled = True
            pbProgress.Style = ProgressBarStyle.Blocks
        End If
    End Sub

    ''' <summary>
    ''' Polls the worker's shared fields on the UI thread. HTTPStatus is cleared before it is
    ''' handled, so each result is acted on only once.
    ''' </summary>
    Private Sub tmrAction_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAction.Tick
        Dim fn As String
        If Me.State = "Downloading" And FullSize > 0 Then
            ' Меняем прогресс
            Me.lblStatus.Text = "Загрузка файла — " & Downloaded & " из " & FullSize & " байт"
            ' Scales progress to 0–1000. For example, 2048 bytes downloaded of 8192 gives 250.
            Me.pbProgress.Value = CInt(Downloaded / FullSize * 1000)
            Me.pbProgress.PerformStep()
        End If
        ' Проверяем HTTP ответы
        Select Case Me.HTTPStatus
            Case "Error"
                Me.HTTPStatus = ""
                Select Case Me.State
                    Case "Checking"
                        ' Ошибка при поиске обновления
                        DiscribeVersionError()
                    Case "Downloading"
                        ' Ошибка при скачивании обновления
                        DiscribeDownloadError()
                End Select
            Case "Downloaded"
                Me.HTTPStatus = ""
                Select Case Me.State
                    Case "Checking"
                        ' A response counts as complete only when every expected byte arrived.
                        ' When the length was unknown, DownloadFile copied Downloaded into
                        ' FullSize, so this check passes.
                        If Me.FullSize = Me.Downloaded Then
                            VersionFileDownloaded(System.Text.Encoding.ASCII.GetString(Me.DownloadedFile))
                        Else
                            DiscribeVersionError()
                        End If
                    Case "Downloading"
                        If Me.FullSize = Me.Downloaded Then
                            ' Получаем имя временного файла с расширением .tmp
                            fn = System.IO.Path.GetTempFileName
                            Me.lblStatus.Text = "Сохранение"
                            ' Меняем расширение tmp на exe
                            fn = fn.Substring(0, fn.Length - 3) & "exe"
                            ' Сохраняем в файл
                            IO.File.WriteAllBytes(fn, Me.DownloadedFile)
                            Me.lblStatus.Text = "Установка и перезапуск"
                            Me.FileAt = fn
                            NewVersionDownloadFinished()
                        Else
                            DiscribeDownloadError()
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Returns to "Ready" so the next click starts a fresh version check.
    ''' </summary>
    Private Sub DiscribeVersionError()
        Me.State = "Ready"
        Me.lblStatus.Text = "Файл версии не найден"
        cmdDownload.Text = "&Проверить"
        cmdDownload.Enabled = True
        pbProgress.Style = ProgressBarStyle.Blocks
        pbProgress.Value = 0
    End Sub
    ''' <summary>
    ''' Also returns to "Ready" rather than "FoundNew", so a retry repeats the version check before
    ''' downloading again.
    ''' </summary>
    Private Sub DiscribeDownloadError()
        Me.State = "Ready"
        Me.lblStatus.Text = "Не удалось скачать файл программы"
        cmdDownload.Text = "&Проверить"
        cmdDownload.Enabled = True
        pbProgress.Style = ProgressBarStyle.Blocks
        pbProgress.Value = 0
    End Sub

    ''' <summary>
    ''' State is changed only on the UI thread. FullSize, Downloaded, DownloadedFile and HTTPStatus
    ''' are written by the worker thread and read by the timer.
    ''' </summary>
    Dim State As String = "Ready"
    Dim FullSize As Long
    Dim Downloaded As Long
    Dim DownloadedFile() As Byte
    Dim HTTPStatus As String
    Dim FileAt As String
End Class
