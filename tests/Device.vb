' The device's end of the serial line in the tests: socat links a pty where the program lists
' serial ports, and the test writes and reads the device's side through socat's standard streams.
' It also lets the window run and answers the modal windows that a job opens, as a user would.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Device
    Implements IDisposable
    Public Const Port As String = "/dev/ttyUSB9"
    Private ReadOnly Socat As Process
    Private ReadOnly Lines As New Concurrent.BlockingCollection(Of String)
    Private Failure As Exception
    Private ReadOnly Polls As New List(Of Timer)

    Public Sub New()
        Socat = Process.Start(New ProcessStartInfo("socat", "PTY,link=" & Port & ",raw,echo=0 STDIO") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        AddHandler Socat.OutputDataReceived, Sub(sender, e) If e.Data IsNot Nothing Then Lines.Add(e.Data)
        Socat.BeginOutputReadLine()
        RunUntil(Function() IO.File.Exists(Port))
        ' An error in a handler would otherwise open a dialog that nobody closes.
        AddHandler Application.ThreadException, AddressOf Caught
    End Sub

    Private Sub Caught(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Failure = e.Exception
    End Sub

    Public Sub Send(Text As String)
        Socat.StandardInput.Write(Text)
        Socat.StandardInput.Flush()
    End Sub

    ' The next line that the program wrote, or Nothing when none comes in time.
    Public Function Receive(Optional Milliseconds As Integer = 2000) As String
        Dim Line As String = Nothing
        Lines.TryTake(Line, Milliseconds)
        Return Line
    End Function

    Public Shared Sub RunUntil(Done As Func(Of Boolean), Optional Milliseconds As Integer = 3000)
        Dim Watch = Stopwatch.StartNew()
        While Not Done() AndAlso Watch.ElapsedMilliseconds < Milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ' Answers the next modal window that opens within three seconds, or before the test ends.
    Public Sub OnModal(Answer As Action(Of Form))
        Dim Before = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
        Dim Watch = Stopwatch.StartNew()
        Dim Poll As New Timer With {.Interval = 50}
        AddHandler Poll.Tick, Sub()
                                  Dim Opened = Application.OpenForms.Cast(Of Form).FirstOrDefault(
                                      Function(f) f.Modal AndAlso f.Visible AndAlso Not Before.Contains(f))
                                  If Opened IsNot Nothing OrElse Watch.ElapsedMilliseconds > 3000 Then Poll.Stop()
                                  If Opened IsNot Nothing Then Answer(Opened)
                              End Sub
        Polls.Add(Poll)
        Poll.Start()
    End Sub

    ' Clicks the button that shows Text in a window, as a user would.
    Public Shared Sub Press(Window As Control, Text As String)
        Find(Of Button)(Window, Function(b) b.Text.Replace("&", "") = Text).PerformClick()
    End Sub

    Public Shared Function Find(Of T As Control)(Parent As Control, Match As Func(Of T, Boolean)) As T
        For Each Child As Control In Parent.Controls
            Dim Found = If(TypeOf Child Is T AndAlso Match(DirectCast(Child, T)), DirectCast(Child, T), Find(Of T)(Child, Match))
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.ThreadException, AddressOf Caught
        Polls.ForEach(Sub(Poll) Poll.Dispose())
        ModuleSerialPortConnection.SP_Close()
        Socat.Kill()
        Socat.WaitForExit()
        ' Killed, socat leaves its link behind, and the program would list it.
        IO.File.Delete(Port)
        If Failure IsNot Nothing Then Throw Failure
    End Sub
End Class
