Imports System.Text

''' <summary>
''' Writes small replays in the layout ParseReplay reads: "GENREP", start and end time (seconds
''' since 1970), the in-game name, patch and patch date as two-byte text, then the settings text
''' "...;M=map;MC=;MS=;SD=;GSID=;SR=;SC=;O=;S=slots:;", a zero, the recorder digit and padding.
''' </summary>
Friend Module ReplayFile
    Public ReadOnly Start As New DateTime(2026, 3, 10, 12, 0, 0, DateTimeKind.Utc)
    Public Const TwoHumansAndABot As String = "H[Clan1]Alpha,C0A80001,8088,FT,0,7,-1,0,1:HBravo,C0A80002,8094,FT,1,11,-1,1,1:CE,2,3,-1,1:X:X:X:X:X"

    Public Function Write(ByVal Folder As String, ByVal Name As String, Optional ByVal MapPath As String = "maps/alpine assault",
                          Optional ByVal Slots As String = TwoHumansAndABot, Optional ByVal Crc As String = "2A3B4C5D",
                          Optional ByVal Mode As String = "1", Optional ByVal Recorder As Integer = 0,
                          Optional ByVal Padding As Integer = 40) As String
        Dim Bytes As New List(Of Byte)(Encoding.ASCII.GetBytes("GENREP"))
        Dim Seconds As Integer = CInt((Start - New DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalSeconds)
        Bytes.AddRange(BitConverter.GetBytes(Seconds))
        Bytes.AddRange(BitConverter.GetBytes(Seconds + 754))
        Bytes.AddRange(New Byte(13) {})
        Bytes.AddRange(Encoding.Unicode.GetBytes("Last Replay")) : Bytes.AddRange(New Byte(17) {})
        Bytes.AddRange(Encoding.Unicode.GetBytes("1.04")) : Bytes.AddRange(New Byte(1) {})
        Bytes.AddRange(Encoding.Unicode.GetBytes("Mar 10 2005 13:47")) : Bytes.AddRange(New Byte(1) {})
        Bytes.AddRange(Encoding.ASCII.GetBytes(String.Format("US;M=00{0};MC={1};MS=123456;SD=7654321;GSID=1;SR={2};SC=10000;O=N;S={3}:;", MapPath, Crc, Mode, Slots)))
        Bytes.Add(0)
        Bytes.AddRange(Encoding.ASCII.GetBytes(Recorder.ToString()))
        Bytes.AddRange(New Byte(Padding - 1) {})
        Dim FilePath As String = Path.Combine(Folder, Name)
        File.WriteAllBytes(FilePath, Bytes.ToArray())
        Return FilePath
    End Function

    Public Function NewFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "evdelix-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Folder)
        Return Folder
    End Function

    ''' <summary>
    ''' Lets the forms' timers and events run until the condition holds or the time is up.
    ''' </summary>
    Public Function WaitFor(ByVal Condition As Func(Of Boolean), Optional ByVal Seconds As Double = 5) As Boolean
        Dim Deadline As Date = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Deadline Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function
End Module
