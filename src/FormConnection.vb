' Lets the user choose a serial port, open it, poll the attached device for its settings and send
' edited settings back to it. The Connected field and My.Settings.ConnectionStatus move together:
' connecting sets both, and closing or a failed poll clears both, so that Load can restore the
' button states and restart polling. TimerCheckSerial drives the read path, where each tick parses
' one comma-separated reply into the controls. ButtonUpdate builds the outgoing '#'-prefixed
' command from those same controls. Any exception during a tick stops polling and tears the
' connection down through Serial_Closed.
Imports System.Text

Public Class FormConnection
    Dim AppClose As Boolean = True
    ''' <summary>
    ''' The Save and Firmware menu items work only while this is True. It is set on connect, or on
    ''' Load when the saved status is 1, and cleared in Serial_Closed.
    ''' </summary>
    Dim Connected As Boolean = False
    ''' <summary>
    ''' Set to True on every load; nothing in this form sets it back to False.
    ''' </summary>
    Public Shared FormConnectionStatusOpen As Boolean = True

    Private Sub FormConnection_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        ' Rebuilds the port list that the last successful connect stored in settings.
        For Each item As String In My.Settings.CmbPort
            ComboBoxPort.Items.Add(item)
        Next

        ' The guard avoids setting an index on an empty list. CmbPortLastSelect is saved together
        ' with the list, so it indexes into that same list.
        If My.Settings.CmbPort.Count > 0 Then
            ComboBoxPort.SelectedIndex = My.Settings.CmbPortLastSelect
        End If
        ' A status of 1 means the last session ended connected, so the controls take the same
        ' enabled pattern that ButtonConnect_Click sets.
        If My.Settings.ConnectionStatus = 1 Then
            Connected = True
            ButtonScanPort.Enabled = False
            ButtonConnect.Enabled = False
            ButtonClose.Enabled = True
            ComboBoxPort.Enabled = False
            ButtonUpdate.Enabled = True
        Else
            Connected = False
            ButtonScanPort.Enabled = True
            ButtonConnect.Enabled = True
            ButtonClose.Enabled = False
            ComboBoxPort.Enabled = True
            ButtonUpdate.Enabled = False
        End If
        FormConnectionStatusOpen = True
        ' Only polling is resumed here; Load itself makes no call to open the port.
        If My.Settings.ConnectionStatus = 1 Then
            TimerCheckSerial.Start()
        End If
    End Sub
    Private Sub ButtonScanPort_Click(sender As Object, e As EventArgs) Handles ButtonScanPort.Click
        'empty the box
        ComboBoxPort.Items.Clear()
        Dim portList() As String
        portList = System.IO.Ports.SerialPort.GetPortNames()
        ComboBoxPort.Items.AddRange(portList)
        ' Selecting index 0 throws on an empty list, and the catch turns that into the "no port"
        ' message.
        Try
            ComboBoxPort.SelectedIndex = 0
        Catch ex As Exception
            MsgBox("Com port not detected", vbOKOnly + vbCritical, "Error Message")
            ComboBoxPort.Text = ""
            ComboBoxPort.Items.Clear()
            Exit Sub
        End Try

        ' Drops the list open so the user sees the ports that were found.
        ComboBoxPort.DroppedDown = True


    End Sub

    Private Sub ButtonConnect_Click(sender As Object, e As EventArgs) Handles ButtonConnect.Click
        Try
            ' Settings are written only after SP_Open returns without throwing, so a failed open
            ' leaves the stored port list and status unchanged.
            ModuleSerialPortConnection.SP_Open(ComboBoxPort.SelectedItem)
            ' The stored list is replaced as a whole so that CmbPortLastSelect stays a valid index
            ' into it at the next Load.
            My.Settings.CmbPort.Clear()
            For Each item As String In ComboBoxPort.Items
                My.Settings.CmbPort.Add(item)
            Next
            My.Settings.CmbPortLastSelect = ComboBoxPort.SelectedIndex
            My.Settings.ConnectionStatus = 1
            Connected = True
            ButtonScanPort.Enabled = False
            ButtonConnect.Enabled = False
            ButtonClose.Enabled = True
            ComboBoxPort.Enabled = False
            ButtonUpdate.Enabled = True
            MsgBox("Connection successful", vbOKOnly + vbInformation, "Information Message")
            ' Sends a one-character string, a single double quote, before polling starts.
            ModuleSerialPortConnection.SP_Write("""")
            TimerCheckSerial.Start()
        Catch ex As Exception
            MsgBox(ex.Message, vbOKOnly + vbCritical, "Error Message")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Shared teardown for ButtonClose and tick failures. Both callers stop the timer and reset
    ''' ConnectionStatus themselves before calling it.
    ''' </summary>
    Private Sub Serial_Closed()
        ModuleSerialPortConnection.SP_Close()
        Connected = False
        ButtonScanPort.Enabled = True
        ButtonConnect.Enabled = True
        ButtonClose.Enabled = False
        ComboBoxPort.Enabled = True
        ButtonUpdate.Enabled = False
        TextBoxGPS.Text = "no fix"
        TextBoxGPS.ForeColor = Color.Red
        TextBoxTime.Text = "no sync"
        TextBoxTime.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Expects at least 16 comma-separated fields per reply, indexed 0 to 15. An empty reply is
    ''' skipped. A short reply, a non-numeric field or a track bar value outside its range throws,
    ''' and the catch then disconnects.
    ''' </summary>
    Private Sub TimerCheckSerial_Tick(sender As Object, e As EventArgs) Handles TimerCheckSerial.Tick
        Dim ReturnString As String


        Try
            ReturnString = ModuleSerialPortConnection.SP_Read()
            If Len(ReturnString) <> 0 Then
                Dim splitString() As String
                splitString = Split(ReturnString, ",")
                TextBoxDeviceName.Text = splitString(0)
                ' VB converts the string to Boolean, so "True" or "1" checks the box, "0" unchecks
                ' it, and other text throws.
                CheckBoxBuzzer.Checked = splitString(1)
                ' Val reads leading digits, so "12abc" gives 12 and "" gives 0. A result outside
                ' the track bar's Minimum..Maximum range throws.
                TrackBarGate.Value = Val(splitString(2))
                LabelGate.Text = TrackBarGate.Value
                TrackBarRSSI.Value = Val(splitString(3))
                LabelRSSI.Text = TrackBarRSSI.Value
                TrackBarTimezone.Value = Val(splitString(4))
                LabelTimeZone.Text = TrackBarTimezone.Value
                TextBoxIP1.Text = splitString(5)
                TextBoxIP2.Text = splitString(6)
                TextBoxIP3.Text = splitString(7)
                TextBoxIP4.Text = splitString(8)
                TextBoxRemotePort.Text = splitString(9)
                TextBoxAPN.Text = splitString(10)
                TextBoxRecords.Text = splitString(11)
                FW_Version = CInt(splitString(12))
                FW.Text = CStr(FW_Version)
                Dim Time_Epoch As UInt64
                ' The field must parse as an Int32; otherwise the exception ends the connection.
                Time_Epoch = Convert.ToInt32(splitString(13))
                ' Values below this threshold show red "no sync"; larger values are formatted by
                ' Time_Convert with mode 1 and shown in green.
                If Time_Epoch < 1390000000 Then
                    TextBoxTime.Text = "no sync"
                    TextBoxTime.ForeColor = Color.Red
                Else
                    TextBoxTime.Text = Time_Convert(1, Time_Epoch)
                    TextBoxTime.ForeColor = Color.Green
                End If
                Dim Mac_Address As UInt64
                Mac_Address = CULng(splitString(14))
                ' Shown as uppercase hex without leading zeros; for example, 255 becomes "FF".
                MacAddr.Text = Mac_Address.ToString("X")
                TextBoxGPS.Text = splitString(15)
                ' StrComp returns -1 only when the text sorts before "no fix", ignoring case. For
                ' example, "12.34" sorts before it and turns green, while "no fix" itself returns
                ' 0 and stays red.
                If StrComp(TextBoxGPS.Text, "no fix", CompareMethod.Text) = -1 Then
                    TextBoxGPS.ForeColor = Color.Green
                Else
                    TextBoxGPS.ForeColor = Color.Red
                End If
            End If


        Catch ex As Exception
            ' The timer is stopped first because a WinForms timer keeps ticking while the modal
            ' message box is open. ConnectionStatus 0 keeps the next Load from resuming polling.
            TimerCheckSerial.Stop()
            My.Settings.ConnectionStatus = 0
            MsgBox(ex.Message, vbOKOnly + vbCritical, "Error Message")
            Serial_Closed()

            Exit Sub
        End Try

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub TrackBarGate_Scroll(sender As Object, e As EventArgs) Handles TrackBarGate.Scroll
        ' ButtonUpdate sends the label text, not the track bar value, so each scroll handler keeps
        ' its label in step.
        LabelGate.Text = TrackBarGate.Value
    End Sub

    Private Sub TrackBarRSSI_Scroll(sender As Object, e As EventArgs) Handles TrackBarRSSI.Scroll
        LabelRSSI.Text = TrackBarRSSI.Value
    End Sub

    Private Sub TrackBarTimezone_Scroll(sender As Object, e As EventArgs) Handles TrackBarTimezone.Scroll
        LabelTimeZone.Text = TrackBarTimezone.Value
    End Sub

    Private Sub ButtonUpdate_Click(sender As Object, e As EventArgs) Handles ButtonUpdate.Click

        ' The frame is '#', the name, buzzer 0/1, gate, RSSI, time zone, four IP parts, the remote
        ' port and the APN, then a trailing comma, for example "#Dev,1,5,30,2,10,0,0,1,8080,apn,".
        ' Records, firmware, time, MAC and GPS are read but never sent.
        Dim COMMAND As New StringBuilder
        COMMAND.Append("#"c)
        COMMAND.Append(TextBoxDeviceName.Text)
        Dim buzzer As Integer
        If CheckBoxBuzzer.Checked = True Then buzzer = 1 Else buzzer = 0
        COMMAND.Append("," & buzzer)
        COMMAND.Append("," & LabelGate.Text)
        COMMAND.Append("," & LabelRSSI.Text)
        COMMAND.Append("," & LabelTimeZone.Text)
        COMMAND.Append("," & TextBoxIP1.Text)
        COMMAND.Append("," & TextBoxIP2.Text)
        COMMAND.Append("," & TextBoxIP3.Text)
        COMMAND.Append("," & TextBoxIP4.Text)
        COMMAND.Append("," & TextBoxRemotePort.Text)
        COMMAND.Append("," & TextBoxAPN.Text & ",")
        ModuleSerialPortConnection.SP_Write(COMMAND.ToString)
    End Sub

    Private Sub CheckBoxBuzzer_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxBuzzer.CheckedChanged

    End Sub

    Private Sub TextBoxRemotePort_TextChanged(sender As Object, e As EventArgs) Handles TextBoxRemotePort.TextChanged
        If Not TextBoxRemotePort.Text Is "" Then
            Dim PortNum As Integer
            ' Clears any text that is not an integer from 0 to 65535, so "70000" or "8a" empties
            ' the box.
            If Not Integer.TryParse(TextBoxRemotePort.Text, PortNum) OrElse PortNum > 65535 Or PortNum < 0 Then
                TextBoxRemotePort.Text = ""
            End If
        End If

    End Sub

    Private Sub ButtonClose_Click(sender As Object, e As EventArgs) Handles ButtonClose.Click
        ' The timer stops before the port closes so that no tick reads from a closed port.
        TimerCheckSerial.Stop()
        My.Settings.ConnectionStatus = 0
        Serial_Closed()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click

        If Connected Then
            ' Polling is paused for the preview dialog, and nothing here restarts the timer after
            ' the dialog closes.
            TimerCheckSerial.Stop()
            FormPreview.ShowDialog()
        End If
    End Sub

    Private Sub TextBoxIP1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxIP1.TextChanged
        If Not TextBoxIP1.Text Is "" Then
            Dim IpNum As Integer
            ' Each IP box independently accepts only an integer from 0 to 255; "256" or "x" clears
            ' it.
            If Not Integer.TryParse(TextBoxIP1.Text, IpNum) OrElse IpNum > 255 Or IpNum < 0 Then
                TextBoxIP1.Text = ""
            End If
        End If

    End Sub

    Private Sub TextBoxIP2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxIP2.TextChanged

        If Not TextBoxIP2.Text Is "" Then
            Dim IpNum As Integer
            If Not Integer.TryParse(TextBoxIP2.Text, IpNum) OrElse IpNum > 255 Or IpNum < 0 Then
                TextBoxIP2.Text = ""
            End If
        End If
    End Sub

    Private Sub TextBoxIP3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxIP3.TextChanged

        If Not TextBoxIP3.Text Is "" Then
            Dim IpNum As Integer
            If Not Integer.TryParse(TextBoxIP3.Text, IpNum) OrElse IpNum > 255 Or IpNum < 0 Then
                TextBoxIP3.Text = ""
            End If
        End If
    End Sub

    Private Sub TextBoxIP4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxIP4.TextChanged

        If Not TextBoxIP4.Text Is "" Then
            Dim IpNum As Integer
            If Not Integer.TryParse(TextBoxIP4.Text, IpNum) OrElse IpNum > 255 Or IpNum < 0 Then
                TextBoxIP4.Text = ""
            End If
        End If
    End Sub

    Private Sub FirmwareToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FirmwareToolStripMenuItem.Click
        ' Unlike Save, this leaves the polling timer running while the firmware dialog is open.
        If Connected Then
            FormFirmware.ShowDialog()
        End If

    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub VersLabel_Click(sender As Object, e As EventArgs) Handles VersLabel.Click

    End Sub

    Private Sub TextBoxGPS_TextChanged(sender As Object, e As EventArgs) Handles TextBoxGPS.TextChanged

    End Sub

    Private Sub TextBoxDeviceName_TextChanged(sender As Object, e As EventArgs) Handles TextBoxDeviceName.TextChanged

    End Sub

    Private Sub TextBoxAPN_TextChanged(sender As Object, e As EventArgs) Handles TextBoxAPN.TextChanged

    End Sub
End Class
