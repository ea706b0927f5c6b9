Public Class FormFirmware
    Private Sub FormFirmware_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' FW_Version is set by the status poll of the connected device.
        LabelVersion.Text = CStr(FW_Version)
    End Sub

    Private Sub ButtonCloseFirmware_Click(sender As Object, e As EventArgs) Handles ButtonCloseFirmware.Click
        Me.Close()
    End Sub
End Class
