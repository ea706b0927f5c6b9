''' <summary>
''' Drives the connection window through its buttons, menus and dialogs while a Device object plays
''' the serial peer. Each test checks what the window shows, what it writes to the port, and what it
''' keeps in the shared user settings. xUnit creates a fresh class instance for every test, so each
''' test gets its own Device and FormConnection. The constructor resets the settings, and Dispose
''' tears everything down. Dialogs are answered by Device.OnModal timers, which must be armed before
''' the click that opens them, because that click returns only after the dialog closes.
''' </summary>
Public Class FormConnectionTests
    Implements IDisposable
    Private ReadOnly Device As New Device()
    Private ReadOnly Form As New FormConnection()
    ''' <summary>
    ''' This is the shared default settings object, so values saved by one test would reach the next
    ''' unless the constructor clears them.
    ''' </summary>
    Private ReadOnly Settings As NanoConfigurator.My.MySettings = NanoConfigurator.My.MySettings.Default
    Private Caption As String
    ''' <summary>
    ''' The fields come in the order the window reads them: name, buzzer, gate, RSSI, timezone, four
    ''' address octets, remote port, APN, record count, firmware, clock, MAC and GPS text.
    ''' </summary>
    Private Const Status As String = "Dev1,0,20,50,-3,10,1,2,3,9000,apn1,7,13,1400000000,11259375,fix"

    Public Sub New()
        Settings.CmbPort.Clear()
        Settings.CmbPortLastSelect = 0
        Settings.ConnectionStatus = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The polling timer is stopped before the form goes. The Device is disposed last, so the
        ' port is closed and socat killed after the window is gone, and any handler exception it
        ' caught is rethrown then.
        Form.TimerCheckSerial.Stop()
        Form.Dispose()
        Device.Dispose()
    End Sub

    ' Closes the next message box that opens and keeps its caption.
    Private Sub CloseNextBox()
        ' Reset so a test can tell that no box opened at all. The box runs its own message loop,
        ' in which the Device timer closes it, so Caption is already set once the opening click
        ' returns.
        Caption = Nothing
        Device.OnModal(Sub(Box)
                           Caption = Box.Text
                           Box.Close()
                       End Sub)
    End Sub

    ' Connects to the test's device through the second entry of the port box.
    Private Function Connect() As String
        Form.Show()
        ' The device's port is the second entry, so index 1 selects it and the saved list holds
        ' both names.
        Form.ComboBoxPort.Items.AddRange({"/dev/ttyUSB8", Device.Port})
        Form.ComboBoxPort.SelectedIndex = 1
        CloseNextBox()
        Form.ButtonConnect.PerformClick()
        Return Caption
    End Function

    Private Sub Poll(Line As String, Done As Func(Of Boolean))
        ' The device writes its status with no line end, so Line is sent as it is. The window then
        ' runs until Done holds or three seconds pass.
        Device.Send(Line)
        Device.RunUntil(Done)
    End Sub

    <Fact>
    Public Sub LoadRestoresTheSavedPortsAndConnectionState()
        ' A saved ConnectionStatus of 1 makes the form load as connected: Connect is off, while
        ' Close, Update and the timer are on.
        Settings.CmbPort.AddRange({"/dev/ttyUSB1", "/dev/ttyUSB2"})
        Settings.CmbPortLastSelect = 1
        Settings.ConnectionStatus = 1
        Form.Show()
        Assert.Equal({"/dev/ttyUSB1", "/dev/ttyUSB2"}, Form.ComboBoxPort.Items.Cast(Of String))
        Assert.Equal(1, Form.ComboBoxPort.SelectedIndex)
        Assert.False(Form.ButtonConnect.Enabled)
        Assert.True(Form.ButtonClose.Enabled And Form.ButtonUpdate.Enabled And Form.TimerCheckSerial.Enabled)

        Settings.ConnectionStatus = 0
        ' The other state needs a second form, because the settings are read when a form loads.
        Using Disconnected As New FormConnection()
            Disconnected.Show()
            Assert.True(Disconnected.ButtonConnect.Enabled)
            Assert.False(Disconnected.ButtonClose.Enabled Or Disconnected.ButtonUpdate.Enabled Or Disconnected.TimerCheckSerial.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub ScanPortsListsTheSerialPorts()
        Form.Show()
        Form.ButtonScanPort.PerformClick()
        ' The socat link is listed as a serial port, and a scan selects the first entry.
        Assert.Contains(Device.Port, Form.ComboBoxPort.Items.Cast(Of String))
        Assert.Equal(0, Form.ComboBoxPort.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ConnectWithNoPortSelectedShowsTheErrorAndKeepsTheSettings()
        Form.Show()
        ' The item is added but none is selected, which leaves SelectedIndex at -1.
        Form.ComboBoxPort.Items.Add(Device.Port)
        CloseNextBox()
        Form.ButtonConnect.PerformClick()
        Assert.Equal("Error Message", Caption)
        Assert.Empty(Settings.CmbPort)
        Assert.Equal(0, Settings.ConnectionStatus)
        Assert.True(Form.ButtonConnect.Enabled)
    End Sub

    <Fact>
    Public Sub ConnectOpensThePortSavesTheSettingsAndAsksForTheStatus()
        Assert.Equal("Information Message", Connect())
        Assert.Equal({"/dev/ttyUSB8", Device.Port}, Settings.CmbPort.Cast(Of String))
        Assert.Equal(1, Settings.CmbPortLastSelect)
        Assert.Equal(1, Settings.ConnectionStatus)
        ' Connecting sends one status request, a double quote on its own line.
        Assert.Equal("""", Device.Receive())
        Assert.True(Form.TimerCheckSerial.Enabled)
    End Sub

    <Fact>
    Public Sub StatusLineFillsTheFields()
        Connect()
        ' The name is the first field, and it is checked last, so once it shows the whole line has
        ' been handled.
        Poll(Status, Function() Form.TextBoxDeviceName.Text = "Dev1")
        Assert.False(Form.CheckBoxBuzzer.Checked)
        Assert.Equal({20, 50, -3}, {Form.TrackBarGate.Value, Form.TrackBarRSSI.Value, Form.TrackBarTimezone.Value})
        Assert.Equal({"20", "50", "-3"}, {Form.LabelGate.Text, Form.LabelRSSI.Text, Form.LabelTimeZone.Text})
        Assert.Equal({"10", "1", "2", "3", "9000", "apn1", "7", "13"}, {Form.TextBoxIP1.Text, Form.TextBoxIP2.Text,
                     Form.TextBoxIP3.Text, Form.TextBoxIP4.Text, Form.TextBoxRemotePort.Text, Form.TextBoxAPN.Text,
                     Form.TextBoxRecords.Text, Form.FW.Text})
        ' The clock counts seconds from 1980-01-01, so 1400000000 gives this time.
        Assert.Equal("2024-05-12 16:53:20.000", Form.TextBoxTime.Text)
        Assert.Equal(Color.Green, Form.TextBoxTime.ForeColor)
        ' The expected text is 11259375 written in hexadecimal.
        Assert.Equal("ABCDEF", Form.MacAddr.Text)
        Assert.Equal(Color.Green, Form.TextBoxGPS.ForeColor)

        ' An earlier clock and a GPS text other than fix turn both fields red.
        Poll(Status.Replace("1400000000", "1389999999").Replace(",fix", ",no fix"), Function() Form.TextBoxGPS.Text = "no fix")
        Assert.Equal("no sync", Form.TextBoxTime.Text)
        Assert.Equal(Color.Red, Form.TextBoxTime.ForeColor)
        Assert.Equal(Color.Red, Form.TextBoxGPS.ForeColor)
    End Sub

    <Fact>
    Public Sub ShortStatusLineStopsPollingAndDisconnects()
        Connect()
        CloseNextBox()
        ' Three fields are too few: the form shows an error, stops the timer and disconnects,
        ' which enables Connect again.
        Poll("Dev1,0,20", Function() Form.ButtonConnect.Enabled)
        Assert.Equal("Error Message", Caption)
        Assert.False(Form.TimerCheckSerial.Enabled)
        Assert.Equal(0, Settings.ConnectionStatus)
    End Sub

    <Fact>
    Public Sub OutOfRangeAddressAndPortAreWiped()
        ' No Show is needed, because the fields check their text as it changes: 255 is kept, while
        ' 256, 65536 and text with a letter are wiped.
        Form.TextBoxIP1.Text = "256"
        Form.TextBoxIP4.Text = "255"
        Form.TextBoxRemotePort.Text = "65536"
        Assert.Equal({"", "255", ""}, {Form.TextBoxIP1.Text, Form.TextBoxIP4.Text, Form.TextBoxRemotePort.Text})
        Form.TextBoxRemotePort.Text = "80a"
        Assert.Equal("", Form.TextBoxRemotePort.Text)
    End Sub

    <Fact>
    Public Sub UpdateWritesTheSettingsFrame()
        Connect()
        Poll(Status, Function() Form.TextBoxDeviceName.Text = "Dev1")
        Form.TextBoxDeviceName.Text = "Gate2"
        Form.CheckBoxBuzzer.Checked = True
        Form.ButtonUpdate.PerformClick()
        ' The status request from connecting comes first. The frame then carries the eleven
        ' settings with the edited name and buzzer, followed by a trailing comma.
        Assert.Equal("""", Device.Receive())
        Assert.Equal("#Gate2,1,20,50,-3,10,1,2,3,9000,apn1,", Device.Receive())
    End Sub

    <Fact>
    Public Sub DisconnectStopsPollingWithoutAnErrorBox()
        Connect()
        CloseNextBox()
        Form.ButtonClose.PerformClick()
        ' This waits half a second for a box that should not come.
        Device.RunUntil(Function() Caption IsNot Nothing, 500)
        Assert.Null(Caption)
        Assert.False(Form.TimerCheckSerial.Enabled)
        Assert.Equal(0, Settings.ConnectionStatus)
        Assert.True(Form.ButtonConnect.Enabled)
    End Sub

    <Fact>
    Public Sub FirmwareShowsThePolledVersion()
        Connect()
        ' Waiting for the firmware field makes sure the poll has been handled before the dialog
        ' opens.
        Poll(Status, Function() Form.FW.Text = "13")
        Dim Shown As String = Nothing
        Device.OnModal(Sub(Dialog)
                           Shown = DirectCast(Dialog, FormFirmware).LabelVersion.Text
                           Dialog.Close()
                       End Sub)
        Form.FirmwareToolStripMenuItem.PerformClick()
        Assert.Equal("13", Shown)
    End Sub

    ' Opens Records through File > Save and runs Job in it, then closes it.
    Private Sub InRecords(Job As Action(Of FormPreview))
        Connect()
        ' The handler is armed before the click, since the menu item opens the preview modally and
        ' returns only when it closes.
        Device.OnModal(Sub(Dialog)
                           Job(DirectCast(Dialog, FormPreview))
                           Dialog.Close()
                       End Sub)
        Form.SaveToolStripMenuItem.PerformClick()
        ' Opening Records stops polling. The status request taken here is the one from connecting,
        ' so later receives start with the dialog's commands.
        Assert.False(Form.TimerCheckSerial.Enabled)
        Assert.Equal("""", Device.Receive())
    End Sub

    ''' <summary>
    ''' Two records, then the empty line that ends a transfer. The third field, 3661 seconds, is one
    ''' hour, one minute and one second.
    ''' </summary>
    Private Const Records As String = "3,42,3661,70,2" & vbLf & "4,43,90061,71,1" & vbLf & vbLf

    <Fact>
    Public Sub PreviewListsTheRecordsInEachFormat()
        Dim Shown As New List(Of String)
        InRecords(Sub(Preview)
                      ' The dialog keeps its choices from the last time it was open.
                      Preview.CheckBoxRSSI_Ping.Checked = False
                      For Each Choice In {Sub() Preview.ComboBox1.SelectedIndex = 0, Sub() Preview.ComboBox1.SelectedIndex = 1,
                                          Sub() Preview.CheckBoxRSSI_Ping.Checked = True}
                          Choice()
                          ' Each download reads one batch, so the records are sent again for every
                          ' choice.
                          Device.Send(Records)
                          Preview.ButtonDownload.PerformClick()
                          Shown.Add(Preview.TextBoxPreview.Text)
                      Next
                  End Sub)
        Assert.Equal({"!", "!", "!"}, {Device.Receive(), Device.Receive(), Device.Receive()})
        ' 3661 and 90061 seconds after 1980-01-01 give the two dates. The first format shows only
        ' the time of day, and the third keeps the first field and the last two.
        Assert.Equal({"1,42,0,01:01:01.000" & vbCrLf & "1,43,0,01:01:01.000" & vbCrLf,
                      "42" & vbTab & "1980-01-01 01:01:01.000" & vbCrLf & "43" & vbTab & "1980-01-02 01:01:01.000" & vbCrLf,
                      "3,42" & vbTab & "1980-01-01 01:01:01.000,70,2" & vbCrLf & "4,43" & vbTab & "1980-01-02 01:01:01.000,71,1" & vbCrLf},
                     Shown)
    End Sub

    <Fact>
    Public Sub PollingAfterADownloadWaitsQuietlyForTheDevice()
        ' A download with no records sent is followed by a reconnect, and the polls after it must
        ' raise no error box within a second.
        InRecords(Sub(Preview) Preview.ButtonDownload.PerformClick())
        Form.ButtonClose.PerformClick()
        Connect()
        CloseNextBox()
        Device.RunUntil(Function() Caption IsNot Nothing, 1000)
        Assert.Null(Caption)
        Assert.True(Form.TimerCheckSerial.Enabled)
    End Sub

    <Fact>
    Public Sub SaveWritesTheRecordsWithoutPingsOverTheFile()
        Dim Path = IO.Path.GetTempFileName()
        ' The old text is longer than the new, so the check shows the file is replaced rather than
        ' partly overwritten.
        IO.File.WriteAllText(Path, "old records that are longer than the new ones" & vbCrLf & "and more")
        InRecords(Sub(Preview)
                      Preview.CheckBoxRSSI_Ping.Checked = True
                      Device.Send(Records)
                      Device.OnModal(Sub(Dialog)
                                         ' The editable combo box in the save dialog takes the
                                         ' file name.
                                         Device.Find(Of ComboBox)(Dialog, Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
                                         ' The file is there, so the dialog asks to replace it.
                                         Device.OnModal(Sub(Box) Device.Press(Box, "OK"))
                                         Device.Press(Dialog, "Save")
                                     End Sub)
                      Preview.ButtonSave.PerformClick()
                  End Sub)
        ' Saving sent the download command.
        Assert.Equal("!", Device.Receive())
        ' With the ping box checked, the saved file still has the first format.
        Assert.Equal("1,42,0,01:01:01.000" & vbCrLf & "1,43,0,01:01:01.000" & vbCrLf, IO.File.ReadAllText(Path))
        IO.File.Delete(Path)
    End Sub

    <Fact>
    Public Sub DeleteSendsTheCommandOnlyOnYes()
        InRecords(Sub(Preview)
                      ' No sends nothing, and the 200 millisecond wait below checks that only Yes
                      ' sent a command.
                      Device.OnModal(Sub(Box) Device.Press(Box, "No"))
                      Preview.ButtonDelete.PerformClick()
                      Device.OnModal(Sub(Box) Device.Press(Box, "Yes"))
                      Preview.ButtonDelete.PerformClick()
                  End Sub)
        Assert.Equal("$", Device.Receive())
        Assert.Null(Device.Receive(200))
    End Sub
End Class
