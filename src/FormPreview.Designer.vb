<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormPreview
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
        ButtonDownload = New Button()
        TextBoxPreview = New TextBox()
        ButtonSave = New Button()
        SaveFileDialog1 = New SaveFileDialog()
        ButtonDelete = New Button()
        ButtonClosePreview = New Button()
        ComboBox1 = New ComboBox()
        Label1 = New Label()
        CheckBoxRSSI_Ping = New CheckBox()
        SuspendLayout()
        ' 
        ' ButtonDownload
        ' 
        ButtonDownload.Location = New Point(309, 17)
        ButtonDownload.Margin = New Padding(2)
        ButtonDownload.Name = "ButtonDownload"
        ButtonDownload.Size = New Size(89, 30)
        ButtonDownload.TabIndex = 1
        ButtonDownload.Text = "Preview"
        ButtonDownload.UseVisualStyleBackColor = True
        ' 
        ' TextBoxPreview
        ' 
        TextBoxPreview.AcceptsReturn = True
        TextBoxPreview.Location = New Point(17, 17)
        TextBoxPreview.Margin = New Padding(2)
        TextBoxPreview.Multiline = True
        TextBoxPreview.Name = "TextBoxPreview"
        TextBoxPreview.ScrollBars = ScrollBars.Vertical
        TextBoxPreview.Size = New Size(255, 560)
        TextBoxPreview.TabIndex = 2
        ' 
        ' ButtonSave
        ' 
        ButtonSave.Location = New Point(309, 62)
        ButtonSave.Margin = New Padding(2)
        ButtonSave.Name = "ButtonSave"
        ButtonSave.Size = New Size(89, 30)
        ButtonSave.TabIndex = 3
        ButtonSave.Text = "Save"
        ButtonSave.UseVisualStyleBackColor = True
        ' 
        ' SaveFileDialog1
        ' 
        SaveFileDialog1.CreatePrompt = True
        ' 
        ' ButtonDelete
        ' 
        ButtonDelete.Location = New Point(309, 108)
        ButtonDelete.Margin = New Padding(2)
        ButtonDelete.Name = "ButtonDelete"
        ButtonDelete.Size = New Size(89, 30)
        ButtonDelete.TabIndex = 4
        ButtonDelete.Text = "Delete"
        ButtonDelete.UseVisualStyleBackColor = True
        ' 
        ' ButtonClosePreview
        ' 
        ButtonClosePreview.Location = New Point(309, 546)
        ButtonClosePreview.Margin = New Padding(2)
        ButtonClosePreview.Name = "ButtonClosePreview"
        ButtonClosePreview.Size = New Size(89, 30)
        ButtonClosePreview.TabIndex = 5
        ButtonClosePreview.Text = "Close"
        ButtonClosePreview.UseVisualStyleBackColor = True
        ' 
        ' ComboBox1
        ' 
        ComboBox1.FormattingEnabled = True
        ComboBox1.Items.AddRange(New Object() {"SyvaLio", "Racetec"})
        ComboBox1.Location = New Point(286, 193)
        ComboBox1.Margin = New Padding(2)
        ComboBox1.Name = "ComboBox1"
        ComboBox1.Size = New Size(129, 23)
        ComboBox1.TabIndex = 6
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(286, 171)
        Label1.Margin = New Padding(2, 0, 2, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(83, 15)
        Label1.TabIndex = 7
        Label1.Text = "Saving Format"
        ' 
        ' CheckBoxRSSI_Ping
        ' 
        CheckBoxRSSI_Ping.AutoSize = True
        CheckBoxRSSI_Ping.Location = New Point(302, 257)
        CheckBoxRSSI_Ping.Name = "CheckBoxRSSI_Ping"
        CheckBoxRSSI_Ping.Size = New Size(82, 19)
        CheckBoxRSSI_Ping.TabIndex = 8
        CheckBoxRSSI_Ping.Text = "Pings/RSSI"
        CheckBoxRSSI_Ping.UseVisualStyleBackColor = True
        ' 
        ' FormPreview
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(422, 593)
        Controls.Add(CheckBoxRSSI_Ping)
        Controls.Add(Label1)
        Controls.Add(ComboBox1)
        Controls.Add(ButtonClosePreview)
        Controls.Add(ButtonDelete)
        Controls.Add(ButtonSave)
        Controls.Add(TextBoxPreview)
        Controls.Add(ButtonDownload)
        Margin = New Padding(2)
        Name = "FormPreview"
        Text = "Records"
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents ListViewPreview As ListView
    Friend WithEvents ButtonDownload As Button
    Friend WithEvents TextBoxPreview As TextBox
    Friend WithEvents ButtonSave As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ButtonDelete As Button
    Friend WithEvents ButtonClosePreview As Button
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents CheckBoxRSSI_Ping As CheckBox
End Class
