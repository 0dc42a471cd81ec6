' Dispatches one command-line argument at launch: its first three characters choose Inf (replay
' info), Ply (play replay) or Ren (queue the file for renaming), and the rest is the path. A first
' launch may replace the main form or cancel startup, while a later launch passes its argument to
' the already running instance.
Namespace My

    Partial Friend Class MyApplication
        Public ReplaysToRename As New Specialized.StringCollection

        Private Sub MyApplication_Startup(sender As Object, e As _
Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            LoadClanTags()
            Dim Argument As String
            If e.CommandLine.Count = 1 Then
                Argument = e.CommandLine.Last
                ' Fewer than four characters leaves no path after the command, so startup goes on
                ' with the default main form.
                If Argument.Length < 4 Then Exit Sub
                Dim Command As String = Argument.Substring(0, 3)
                ' For example, "PlyC:\a.rep" gives Command "Ply" and Argument "C:\a.rep".
                Argument = Argument.Substring(3, Argument.Length - 3)
                Select Case Command
                    Case "Inf" : Me.MainForm = ShowReplayInfo(Argument)
                    Case "Ply" : Me.MainForm = PlayReplay(Argument)
                    Case "Ren" : ReplaysToRename.Add(Argument)
                                 ' Cancelling startup ends the application after renaming, without
                                 ' opening any main form.
                                 RunFileRenaming() : e.Cancel = True
                End Select
            End If
        End Sub

        Private Sub MyApplication_StartupNextInstance(sender As Object, e _
As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) _
Handles Me.StartupNextInstance
            If e.CommandLine.Count = 1 Then
                Dim Argument As String = e.CommandLine.Last
                If Argument.Length > 3 Then
                    Dim Command As String = Argument.Substring(0, 3)
                    Argument = Argument.Substring(3, Argument.Length - 3)
                    Select Case Command
                        Case "Inf" : ShowReplayInfo(Argument)
                        Case "Ply" : PlayReplay(Argument)
                        Case "Ren" : ReplaysToRename.Add(Argument)
                                     ' Renaming is started only when this entry is the sole one
                                     ' queued.
                                     If ReplaysToRename.Count = 1 Then RunFileRenaming()
                    End Select
                End If
                e.BringToForeground = False
                Exit Sub
            End If
            ' Any other relaunch just shows frmMain.
            frmMain.Show()
        End Sub
    End Class

End Namespace
