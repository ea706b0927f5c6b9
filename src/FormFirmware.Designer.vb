<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormFirmware
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        LabelFirmware = New Label()
        LabelVersion = New Label()
        ButtonCloseFirmware = New Button()
        SuspendLayout()
        ' 
        ' LabelFirmware
        ' 
        LabelFirmware.AutoSize = True
        LabelFirmware.Location = New Point(17, 22)
        LabelFirmware.Name = "LabelFirmware"
        LabelFirmware.Size = New Size(97, 15)
        LabelFirmware.TabIndex = 0
        LabelFirmware.Text = "Firmware version"
        ' 
        ' LabelVersion
        ' 
        LabelVersion.AutoSize = True
        LabelVersion.Location = New Point(130, 22)
        LabelVersion.Name = "LabelVersion"
        LabelVersion.Size = New Size(16, 15)
        LabelVersion.TabIndex = 1
        LabelVersion.Text = "   "
        ' 
        ' ButtonCloseFirmware
        ' 
        ButtonCloseFirmware.Location = New Point(57, 55)
        ButtonCloseFirmware.Margin = New Padding(2)
        ButtonCloseFirmware.Name = "ButtonCloseFirmware"
        ButtonCloseFirmware.Size = New Size(89, 30)
        ButtonCloseFirmware.TabIndex = 2
        ButtonCloseFirmware.Text = "Close"
        ButtonCloseFirmware.UseVisualStyleBackColor = True
        ' 
        ' FormFirmware
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(204, 100)
        Controls.Add(ButtonCloseFirmware)
        Controls.Add(LabelVersion)
        Controls.Add(LabelFirmware)
        Margin = New Padding(2)
        Name = "FormFirmware"
        Text = "Firmware"
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents LabelFirmware As Label
    Friend WithEvents LabelVersion As Label
    Friend WithEvents ButtonCloseFirmware As Button
End Class
