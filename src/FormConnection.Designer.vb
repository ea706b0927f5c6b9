<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConnection
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormConnection))
        Me.TextBoxIP1 = New System.Windows.Forms.TextBox()
        Me.LabelIP = New System.Windows.Forms.Label()
        Me.CheckBoxBuzzer = New System.Windows.Forms.CheckBox()
        Me.LabelAPN = New System.Windows.Forms.Label()
        Me.TextBoxAPN = New System.Windows.Forms.TextBox()
        Me.TextBoxIP2 = New System.Windows.Forms.TextBox()
        Me.TextBoxIP3 = New System.Windows.Forms.TextBox()
        Me.TextBoxIP4 = New System.Windows.Forms.TextBox()
        Me.LabelPort = New System.Windows.Forms.Label()
        Me.TextBoxRemotePort = New System.Windows.Forms.TextBox()
        Me.LabelDeviceName = New System.Windows.Forms.Label()
        Me.TrackBarGate = New System.Windows.Forms.TrackBar()
        Me.LabelGatePeriod = New System.Windows.Forms.Label()
        Me.TrackBarRSSI = New System.Windows.Forms.TrackBar()
        Me.LabelMinRSSI = New System.Windows.Forms.Label()
        Me.LabelTZ = New System.Windows.Forms.Label()
        Me.TrackBarTimezone = New System.Windows.Forms.TrackBar()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TimerCheckSerial = New System.Windows.Forms.Timer(Me.components)
        Me.LabelGate = New System.Windows.Forms.Label()
        Me.LabelRSSI = New System.Windows.Forms.Label()
        Me.LabelTimeZone = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelRecords = New System.Windows.Forms.Label()
        Me.TextBoxRecords = New System.Windows.Forms.TextBox()
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextBoxTime = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBoxDeviceName = New System.Windows.Forms.TextBox()
        Me.ButtonUpdate = New System.Windows.Forms.Button()
        Me.ButtonScanPort = New System.Windows.Forms.Button()
        Me.ButtonConnect = New System.Windows.Forms.Button()
        Me.ComboBoxPort = New System.Windows.Forms.ComboBox()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MacAddr = New System.Windows.Forms.Label()
        Me.FW = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBoxGPS = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VersLabel = New System.Windows.Forms.Label()
        CType(Me.TrackBarGate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarRSSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarTimezone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBoxIP1
        '
        Me.TextBoxIP1.Location = New System.Drawing.Point(151, 28)
        Me.TextBoxIP1.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxIP1.MaxLength = 3
        Me.TextBoxIP1.Name = "TextBoxIP1"
        Me.TextBoxIP1.Size = New System.Drawing.Size(38, 23)
        Me.TextBoxIP1.TabIndex = 1
        '
        'LabelIP
        '
        Me.LabelIP.AutoSize = True
        Me.LabelIP.Location = New System.Drawing.Point(28, 32)
        Me.LabelIP.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelIP.Name = "LabelIP"
        Me.LabelIP.Size = New System.Drawing.Size(106, 15)
        Me.LabelIP.TabIndex = 2
        Me.LabelIP.Text = "Remote IP Address"
        '
        'CheckBoxBuzzer
        '
        Me.CheckBoxBuzzer.AutoSize = True
        Me.CheckBoxBuzzer.Checked = True
        Me.CheckBoxBuzzer.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxBuzzer.Location = New System.Drawing.Point(88, 343)
        Me.CheckBoxBuzzer.Margin = New System.Windows.Forms.Padding(2)
        Me.CheckBoxBuzzer.Name = "CheckBoxBuzzer"
        Me.CheckBoxBuzzer.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckBoxBuzzer.Size = New System.Drawing.Size(60, 19)
        Me.CheckBoxBuzzer.TabIndex = 6
        Me.CheckBoxBuzzer.Text = "Buzzer"
        Me.CheckBoxBuzzer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxBuzzer.UseVisualStyleBackColor = True
        '
        'LabelAPN
        '
        Me.LabelAPN.AutoSize = True
        Me.LabelAPN.Location = New System.Drawing.Point(101, 73)
        Me.LabelAPN.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelAPN.Name = "LabelAPN"
        Me.LabelAPN.Size = New System.Drawing.Size(31, 15)
        Me.LabelAPN.TabIndex = 7
        Me.LabelAPN.Text = "APN"
        '
        'TextBoxAPN
        '
        Me.TextBoxAPN.Location = New System.Drawing.Point(149, 70)
        Me.TextBoxAPN.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxAPN.MaxLength = 30
        Me.TextBoxAPN.Name = "TextBoxAPN"
        Me.TextBoxAPN.Size = New System.Drawing.Size(162, 23)
        Me.TextBoxAPN.TabIndex = 8
        '
        'TextBoxIP2
        '
        Me.TextBoxIP2.Location = New System.Drawing.Point(243, 125)
        Me.TextBoxIP2.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxIP2.MaxLength = 3
        Me.TextBoxIP2.Name = "TextBoxIP2"
        Me.TextBoxIP2.Size = New System.Drawing.Size(38, 23)
        Me.TextBoxIP2.TabIndex = 9
        '
        'TextBoxIP3
        '
        Me.TextBoxIP3.Location = New System.Drawing.Point(284, 125)
        Me.TextBoxIP3.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxIP3.MaxLength = 3
        Me.TextBoxIP3.Name = "TextBoxIP3"
        Me.TextBoxIP3.Size = New System.Drawing.Size(38, 23)
        Me.TextBoxIP3.TabIndex = 10
        '
        'TextBoxIP4
        '
        Me.TextBoxIP4.Location = New System.Drawing.Point(326, 125)
        Me.TextBoxIP4.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxIP4.MaxLength = 3
        Me.TextBoxIP4.Name = "TextBoxIP4"
        Me.TextBoxIP4.Size = New System.Drawing.Size(38, 23)
        Me.TextBoxIP4.TabIndex = 11
        '
        'LabelPort
        '
        Me.LabelPort.AutoSize = True
        Me.LabelPort.Location = New System.Drawing.Point(61, 114)
        Me.LabelPort.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelPort.Name = "LabelPort"
        Me.LabelPort.Size = New System.Drawing.Size(73, 15)
        Me.LabelPort.TabIndex = 12
        Me.LabelPort.Text = "Remote Port"
        '
        'TextBoxRemotePort
        '
        Me.TextBoxRemotePort.Location = New System.Drawing.Point(149, 111)
        Me.TextBoxRemotePort.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxRemotePort.MaxLength = 5
        Me.TextBoxRemotePort.Name = "TextBoxRemotePort"
        Me.TextBoxRemotePort.Size = New System.Drawing.Size(80, 23)
        Me.TextBoxRemotePort.TabIndex = 13
        '
        'LabelDeviceName
        '
        Me.LabelDeviceName.AutoSize = True
        Me.LabelDeviceName.Location = New System.Drawing.Point(55, 156)
        Me.LabelDeviceName.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelDeviceName.Name = "LabelDeviceName"
        Me.LabelDeviceName.Size = New System.Drawing.Size(77, 15)
        Me.LabelDeviceName.TabIndex = 14
        Me.LabelDeviceName.Text = "Device Name"
        '
        'TrackBarGate
        '
        Me.TrackBarGate.Location = New System.Drawing.Point(146, 201)
        Me.TrackBarGate.Margin = New System.Windows.Forms.Padding(2)
        Me.TrackBarGate.Maximum = 30
        Me.TrackBarGate.Minimum = 5
        Me.TrackBarGate.Name = "TrackBarGate"
        Me.TrackBarGate.Size = New System.Drawing.Size(109, 45)
        Me.TrackBarGate.TabIndex = 16
        Me.TrackBarGate.Value = 15
        '
        'LabelGatePeriod
        '
        Me.LabelGatePeriod.AutoSize = True
        Me.LabelGatePeriod.Location = New System.Drawing.Point(66, 201)
        Me.LabelGatePeriod.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelGatePeriod.Name = "LabelGatePeriod"
        Me.LabelGatePeriod.Size = New System.Drawing.Size(68, 15)
        Me.LabelGatePeriod.TabIndex = 17
        Me.LabelGatePeriod.Text = "Gate Period"
        '
        'TrackBarRSSI
        '
        Me.TrackBarRSSI.Location = New System.Drawing.Point(147, 245)
        Me.TrackBarRSSI.Margin = New System.Windows.Forms.Padding(2)
        Me.TrackBarRSSI.Maximum = 100
        Me.TrackBarRSSI.Minimum = 40
        Me.TrackBarRSSI.Name = "TrackBarRSSI"
        Me.TrackBarRSSI.Size = New System.Drawing.Size(109, 45)
        Me.TrackBarRSSI.TabIndex = 18
        Me.TrackBarRSSI.Value = 65
        '
        'LabelMinRSSI
        '
        Me.LabelMinRSSI.AutoSize = True
        Me.LabelMinRSSI.Location = New System.Drawing.Point(40, 245)
        Me.LabelMinRSSI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelMinRSSI.Name = "LabelMinRSSI"
        Me.LabelMinRSSI.Size = New System.Drawing.Size(94, 15)
        Me.LabelMinRSSI.TabIndex = 19
        Me.LabelMinRSSI.Text = "Min RSSI (-dBm)"
        '
        'LabelTZ
        '
        Me.LabelTZ.AutoSize = True
        Me.LabelTZ.Location = New System.Drawing.Point(19, 294)
        Me.LabelTZ.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTZ.Name = "LabelTZ"
        Me.LabelTZ.Size = New System.Drawing.Size(115, 15)
        Me.LabelTZ.TabIndex = 20
        Me.LabelTZ.Text = "Timezone (+/- GMT)"
        '
        'TrackBarTimezone
        '
        Me.TrackBarTimezone.Location = New System.Drawing.Point(146, 294)
        Me.TrackBarTimezone.Margin = New System.Windows.Forms.Padding(2)
        Me.TrackBarTimezone.Maximum = 13
        Me.TrackBarTimezone.Minimum = -11
        Me.TrackBarTimezone.Name = "TrackBarTimezone"
        Me.TrackBarTimezone.Size = New System.Drawing.Size(109, 45)
        Me.TrackBarTimezone.TabIndex = 21
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.FirmwareToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(727, 24)
        Me.MenuStrip1.TabIndex = 22
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 22)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'FirmwareToolStripMenuItem
        '
        Me.FirmwareToolStripMenuItem.Name = "FirmwareToolStripMenuItem"
        Me.FirmwareToolStripMenuItem.Size = New System.Drawing.Size(68, 22)
        Me.FirmwareToolStripMenuItem.Text = "Firmware"
        '
        'LabelGate
        '
        Me.LabelGate.AutoSize = True
        Me.LabelGate.Location = New System.Drawing.Point(259, 201)
        Me.LabelGate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelGate.Name = "LabelGate"
        Me.LabelGate.Size = New System.Drawing.Size(19, 15)
        Me.LabelGate.TabIndex = 27
        Me.LabelGate.Text = "15"
        '
        'LabelRSSI
        '
        Me.LabelRSSI.AutoSize = True
        Me.LabelRSSI.Location = New System.Drawing.Point(259, 239)
        Me.LabelRSSI.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelRSSI.Name = "LabelRSSI"
        Me.LabelRSSI.Size = New System.Drawing.Size(19, 15)
        Me.LabelRSSI.TabIndex = 28
        Me.LabelRSSI.Text = "65"
        '
        'LabelTimeZone
        '
        Me.LabelTimeZone.AutoSize = True
        Me.LabelTimeZone.Location = New System.Drawing.Point(260, 277)
        Me.LabelTimeZone.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelTimeZone.Name = "LabelTimeZone"
        Me.LabelTimeZone.Size = New System.Drawing.Size(13, 15)
        Me.LabelTimeZone.TabIndex = 29
        Me.LabelTimeZone.Text = "0"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(139, 26)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(408, 57)
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'LabelRecords
        '
        Me.LabelRecords.AutoSize = True
        Me.LabelRecords.Location = New System.Drawing.Point(82, 157)
        Me.LabelRecords.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LabelRecords.Name = "LabelRecords"
        Me.LabelRecords.Size = New System.Drawing.Size(49, 15)
        Me.LabelRecords.TabIndex = 31
        Me.LabelRecords.Text = "Records"
        '
        'TextBoxRecords
        '
        Me.TextBoxRecords.Location = New System.Drawing.Point(149, 154)
        Me.TextBoxRecords.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxRecords.Name = "TextBoxRecords"
        Me.TextBoxRecords.Size = New System.Drawing.Size(80, 23)
        Me.TextBoxRecords.TabIndex = 32
        '
        'TextBoxTime
        '
        Me.TextBoxTime.ForeColor = System.Drawing.Color.Red
        Me.TextBoxTime.Location = New System.Drawing.Point(150, 31)
        Me.TextBoxTime.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxTime.Name = "TextBoxTime"
        Me.TextBoxTime.Size = New System.Drawing.Size(132, 23)
        Me.TextBoxTime.TabIndex = 36
        Me.TextBoxTime.Text = "no sync"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(96, 34)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 15)
        Me.Label1.TabIndex = 37
        Me.Label1.Text = "Time"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBoxDeviceName)
        Me.GroupBox1.Controls.Add(Me.LabelGatePeriod)
        Me.GroupBox1.Controls.Add(Me.CheckBoxBuzzer)
        Me.GroupBox1.Controls.Add(Me.LabelPort)
        Me.GroupBox1.Controls.Add(Me.TextBoxRemotePort)
        Me.GroupBox1.Controls.Add(Me.LabelDeviceName)
        Me.GroupBox1.Controls.Add(Me.LabelIP)
        Me.GroupBox1.Controls.Add(Me.LabelAPN)
        Me.GroupBox1.Controls.Add(Me.TextBoxIP1)
        Me.GroupBox1.Controls.Add(Me.TextBoxAPN)
        Me.GroupBox1.Controls.Add(Me.TrackBarGate)
        Me.GroupBox1.Controls.Add(Me.TrackBarRSSI)
        Me.GroupBox1.Controls.Add(Me.LabelMinRSSI)
        Me.GroupBox1.Controls.Add(Me.LabelTZ)
        Me.GroupBox1.Controls.Add(Me.TrackBarTimezone)
        Me.GroupBox1.Controls.Add(Me.LabelGate)
        Me.GroupBox1.Controls.Add(Me.LabelRSSI)
        Me.GroupBox1.Controls.Add(Me.LabelTimeZone)
        Me.GroupBox1.Location = New System.Drawing.Point(51, 97)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(325, 378)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Settings"
        '
        'TextBoxDeviceName
        '
        Me.TextBoxDeviceName.Location = New System.Drawing.Point(149, 152)
        Me.TextBoxDeviceName.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxDeviceName.MaxLength = 10
        Me.TextBoxDeviceName.Name = "TextBoxDeviceName"
        Me.TextBoxDeviceName.Size = New System.Drawing.Size(106, 23)
        Me.TextBoxDeviceName.TabIndex = 0
        '
        'ButtonUpdate
        '
        Me.ButtonUpdate.Enabled = False
        Me.ButtonUpdate.Location = New System.Drawing.Point(13, 111)
        Me.ButtonUpdate.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonUpdate.Name = "ButtonUpdate"
        Me.ButtonUpdate.Size = New System.Drawing.Size(78, 31)
        Me.ButtonUpdate.TabIndex = 0
        Me.ButtonUpdate.Text = "Update"
        Me.ButtonUpdate.UseVisualStyleBackColor = True
        '
        'ButtonScanPort
        '
        Me.ButtonScanPort.Location = New System.Drawing.Point(13, 16)
        Me.ButtonScanPort.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonScanPort.Name = "ButtonScanPort"
        Me.ButtonScanPort.Size = New System.Drawing.Size(78, 31)
        Me.ButtonScanPort.TabIndex = 24
        Me.ButtonScanPort.Text = "Scan Ports"
        Me.ButtonScanPort.UseVisualStyleBackColor = True
        '
        'ButtonConnect
        '
        Me.ButtonConnect.Location = New System.Drawing.Point(13, 65)
        Me.ButtonConnect.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonConnect.Name = "ButtonConnect"
        Me.ButtonConnect.Size = New System.Drawing.Size(78, 31)
        Me.ButtonConnect.TabIndex = 25
        Me.ButtonConnect.Text = "Connect"
        Me.ButtonConnect.UseVisualStyleBackColor = True
        '
        'ComboBoxPort
        '
        Me.ComboBoxPort.FormattingEnabled = True
        Me.ComboBoxPort.Location = New System.Drawing.Point(110, 16)
        Me.ComboBoxPort.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBoxPort.Name = "ComboBoxPort"
        Me.ComboBoxPort.Size = New System.Drawing.Size(78, 23)
        Me.ComboBoxPort.TabIndex = 26
        '
        'ButtonClose
        '
        Me.ButtonClose.Enabled = False
        Me.ButtonClose.Location = New System.Drawing.Point(110, 64)
        Me.ButtonClose.Margin = New System.Windows.Forms.Padding(2)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(78, 32)
        Me.ButtonClose.TabIndex = 34
        Me.ButtonClose.Text = "Disconnect"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonClose)
        Me.GroupBox2.Controls.Add(Me.ComboBoxPort)
        Me.GroupBox2.Controls.Add(Me.ButtonConnect)
        Me.GroupBox2.Controls.Add(Me.ButtonScanPort)
        Me.GroupBox2.Controls.Add(Me.ButtonUpdate)
        Me.GroupBox2.Location = New System.Drawing.Point(446, 97)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(205, 147)
        Me.GroupBox2.TabIndex = 39
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Connection"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(97, 15)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Firmware version"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(56, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 15)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Mac Address"
        '
        'MacAddr
        '
        Me.MacAddr.AutoSize = True
        Me.MacAddr.Location = New System.Drawing.Point(150, 97)
        Me.MacAddr.Name = "MacAddr"
        Me.MacAddr.Size = New System.Drawing.Size(16, 15)
        Me.MacAddr.TabIndex = 42
        Me.MacAddr.Text = "   "
        '
        'FW
        '
        Me.FW.AutoSize = True
        Me.FW.Location = New System.Drawing.Point(150, 127)
        Me.FW.Name = "FW"
        Me.FW.Size = New System.Drawing.Size(16, 15)
        Me.FW.TabIndex = 43
        Me.FW.Text = "   "
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBoxGPS)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.MacAddr)
        Me.GroupBox3.Controls.Add(Me.FW)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.TextBoxRecords)
        Me.GroupBox3.Controls.Add(Me.LabelRecords)
        Me.GroupBox3.Controls.Add(Me.TextBoxTime)
        Me.GroupBox3.Location = New System.Drawing.Point(51, 480)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(325, 201)
        Me.GroupBox3.TabIndex = 44
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Parameters"
        '
        'TextBoxGPS
        '
        Me.TextBoxGPS.ForeColor = System.Drawing.Color.Red
        Me.TextBoxGPS.Location = New System.Drawing.Point(150, 67)
        Me.TextBoxGPS.Margin = New System.Windows.Forms.Padding(2)
        Me.TextBoxGPS.Name = "TextBoxGPS"
        Me.TextBoxGPS.Size = New System.Drawing.Size(132, 23)
        Me.TextBoxGPS.TabIndex = 46
        Me.TextBoxGPS.Text = "no fix"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(101, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(28, 15)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "GPS"
        '
        'VersLabel
        '
        Me.VersLabel.AutoSize = True
        Me.VersLabel.Location = New System.Drawing.Point(686, 683)
        Me.VersLabel.Name = "VersLabel"
        Me.VersLabel.Size = New System.Drawing.Size(29, 15)
        Me.VersLabel.TabIndex = 45
        Me.VersLabel.Text = "V1.3"
        '
        'FormConnection
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 707)
        Me.Controls.Add(Me.VersLabel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TextBoxIP4)
        Me.Controls.Add(Me.TextBoxIP3)
        Me.Controls.Add(Me.TextBoxIP2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "FormConnection"
        Me.Text = "Nano Configurator"
        CType(Me.TrackBarGate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarRSSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarTimezone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxIP1 As TextBox
    Friend WithEvents LabelIP As Label
    Friend WithEvents CheckBoxBuzzer As CheckBox
    Friend WithEvents LabelAPN As Label
    Friend WithEvents TextBoxAPN As TextBox
    Friend WithEvents TextBoxIP2 As TextBox
    Friend WithEvents TextBoxIP3 As TextBox
    Friend WithEvents TextBoxIP4 As TextBox
    Friend WithEvents LabelPort As Label
    Friend WithEvents TextBoxRemotePort As TextBox
    Friend WithEvents LabelDeviceName As Label
    Friend WithEvents TrackBarGate As TrackBar
    Friend WithEvents LabelGatePeriod As Label
    Friend WithEvents TrackBarRSSI As TrackBar
    Friend WithEvents LabelMinRSSI As Label
    Friend WithEvents LabelTZ As Label
    Friend WithEvents TrackBarTimezone As TrackBar
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents FileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BindingSource1 As BindingSource
    Friend WithEvents TimerCheckSerial As System.Windows.Forms.Timer
    Friend WithEvents LabelGate As Label
    Friend WithEvents LabelRSSI As Label
    Friend WithEvents LabelTimeZone As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LabelRecords As Label
    Friend WithEvents TextBoxRecords As TextBox
    Friend WithEvents BindingSource2 As BindingSource
    Friend WithEvents TextBoxTime As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents ButtonUpdate As Button
    Friend WithEvents ButtonScanPort As Button
    Friend WithEvents ButtonConnect As Button
    Friend WithEvents ComboBoxPort As ComboBox
    Friend WithEvents ButtonClose As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBoxDeviceName As TextBox
    Friend WithEvents FirmwareToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents MacAddr As Label
    Friend WithEvents FW As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents VersLabel As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxGPS As TextBox
End Class
