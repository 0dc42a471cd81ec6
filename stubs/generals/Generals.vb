' Stand-in for the game (Command and Conquer Generals Zero Hour), which can't be had here; it is
' built as generals.exe (under Mono, bundled with the runtime into a native bin/generals.exe).
' Started with "-install" it does what the game's installer does for the replay player: registers
' its own folder as the game's InstallPath and creates the game's data folder. Started any other
' way, it prints the command line it got and the replay and the mod it finds in the data folder,
' then waits until it is ended.
Imports System.IO
Imports Microsoft.Win32

Module Generals
    Const GameKey As String = "SOFTWARE\Electronic Arts\EA Games\Command and Conquer Generals Zero Hour"

    Sub Main(ByVal Args() As String)
        Dim DataFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Command and Conquer Generals Zero Hour Data")
        If Args.Length = 1 AndAlso Args(0) = "-install" Then
            Dim InstallPath As String = Path.GetDirectoryName(Process.GetCurrentProcess().MainModule.FileName)
            Registry.LocalMachine.CreateSubKey(GameKey).SetValue("InstallPath", InstallPath)
            Directory.CreateDirectory(DataFolder)
            Console.WriteLine("InstallPath: {0}", InstallPath)
            Console.WriteLine("Data folder: {0}", DataFolder)
            Return
        End If
        Console.WriteLine("Command line: {0}", String.Join(" ", Args))
        Dim Replay As String = Path.Combine(DataFolder, "Replays", "!.rep")
        Console.WriteLine("Replay: {0}", If(File.Exists(Replay), Replay & " (" & New FileInfo(Replay).Length & " bytes)", "none"))
        Dim ModIndex As Integer = Array.IndexOf(Args, "-mod")
        If ModIndex >= 0 AndAlso ModIndex < Args.Length - 1 Then
            Dim ModFile As String = Path.Combine(DataFolder, Args(ModIndex + 1))
            Console.WriteLine("Mod: {0}", If(File.Exists(ModFile), ModFile & " (" & New FileInfo(ModFile).Length & " bytes)", "missing"))
        End If
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
