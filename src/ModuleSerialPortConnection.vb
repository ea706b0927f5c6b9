' Wraps one shared SerialPort used by the whole program, so SP_Open must run before the read and
' write helpers. The reads return an empty string instead of throwing when nothing arrives, and
' callers use that as an end-of-data signal. Time_Convert turns a count of seconds into a text
' timestamp.
Imports System.IO.Ports
Module ModuleSerialPortConnection
    Private SP As New SerialPort
    Public FW_Version As Int32
    Public Sub SP_Open(P As String)
        SP.PortName = P
        SP.BaudRate = 115200
        SP.Parity = Parity.None
        SP.DataBits = 8
        SP.StopBits = StopBits.One
        SP.Handshake = Handshake.None
        SP.Open()
        SP.RtsEnable = True
        SP.DtrEnable = True
    End Sub

    Public Sub SP_Close()
        SP.Close()
    End Sub

    Public Function SP_Read()
        Dim Readstr As String = ""
        ' Returns whatever is buffered without waiting, or an empty string when nothing has
        ' arrived.
        If SP.BytesToRead > 0 Then Readstr = SP.ReadExisting()
        Return Readstr
    End Function

    Public Function SP_Write(Str As String)
        ' WriteLine appends the port's newline, so the device receives the command as one line.
        SP.WriteLine(Str)
        Return Str
    End Function

    Public Function SP_ReadLine()
        Dim Linestr As String = ""
        SP.ReadTimeout = 500
        Try
            Linestr = SP.ReadLine()
        Catch ex As TimeoutException
            Linestr = ""
        End Try


        Return Linestr
    End Function

    Public Function Time_Convert(dateFormat As Integer, value As Integer)
        Dim StartDate As String = "01/01/1980 00:00:00"
        Dim MyTime As System.DateTime
        Dim MyTime_String As String = ""
        MyTime = Convert.ToDateTime(StartDate)


        ' For example, 3661 gives "01:01:01.000" or "1980-01-01 01:01:01.000"; the ".000" is
        ' copied literally.
        MyTime = MyTime.AddSeconds(value)
        If dateFormat = 0 Then
            MyTime_String = MyTime.ToString("HH:mm:ss.000")
        Else
            MyTime_String = MyTime.ToString("yyyy-MM-dd HH:mm:ss.000")
        End If
        Return MyTime_String
    End Function

End Module
