' Stand-in for the timing device, not the device itself. socat joins its standard input and output
' to the pty that the program opens as its serial port. It keeps the settings and records that the
' program reads and writes, and answers each command line as the program expects.
Module DeviceStandIn
    ' Name, buzzer, gate, min RSSI, timezone, IP octets 1-4, remote port, APN; a "#" frame replaces them.
    Dim Settings() As String = {"Nano1", "1", "15", "65", "0", "127", "0", "0", "1", "8080", "internet"}
    Dim Records As New List(Of String)
    Const FirmwareVersion As Integer = 13
    Const MacAddress As ULong = 11259375

    Sub Main(args() As String)
        ' The records come from a text file, one a line.
        If args.Length > 0 Then Records.AddRange(IO.File.ReadAllLines(args(0)).Where(Function(l) l.Trim() <> ""))
        Dim Line As String = Console.ReadLine()
        While Line IsNot Nothing
            Line = Line.TrimEnd(ChrW(13))
            If Line.StartsWith("""") Then
                SendStatus()
            ElseIf Line.StartsWith("#") Then
                Settings = Line.Substring(1).Split(","c).Take(Settings.Length).ToArray()
                SendStatus()
            ElseIf Line.StartsWith("!") Then
                For Each Record In Records
                    Console.WriteLine(Record)
                Next
                ' An empty line ends the transfer.
                Console.WriteLine()
            ElseIf Line.StartsWith("$") Then
                Records.Clear()
            End If
            Line = Console.ReadLine()
        End While
    End Sub

    ' The program reads whatever is waiting and takes the last field as it comes, so the status has
    ' no line end.
    Sub SendStatus()
        Dim Clock As Long = CLng((DateTime.Now - New DateTime(1980, 1, 1)).TotalSeconds)
        Console.Write(String.Join(",", Settings) & "," & Records.Count & "," & FirmwareVersion & "," &
                      Clock & "," & MacAddress & ",3D fix")
    End Sub
End Module
