''' <summary>
''' Lets the user fetch records from the serial device, preview them, save them to a text file, or
''' erase them. Download and Save both send "!" and then pull lines through SP_ReadLine until it
''' returns an empty string. Each line goes through Dataparser, which reshapes the comma-separated
''' record according to FileFormat and Checkbox_Show_Pings. The combo box and check box handlers
''' keep those two fields in step, so they must be set before a download or save.
''' </summary>
Public Class FormPreview
    Dim FileFormat As Integer
    Dim Checkbox_Show_Pings As Boolean

    Private Sub ButtonDownload_Click(sender As Object, e As EventArgs) Handles ButtonDownload.Click
        Dim Buffer As String = ""

        TextBoxPreview.Clear()
        SP_Write("!")

        Buffer = SP_ReadLine()
        ' A timeout in SP_ReadLine yields an empty string, so the loop stops once the device sends
        ' nothing for 500 ms or sends a blank line.
        While Buffer <> ""
            Dim Data As String = Dataparser(True, Buffer)
            TextBoxPreview.AppendText(Data)
            Buffer = SP_ReadLine()
        End While
    End Sub

    Private Sub FormPreview_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting the selection fires SelectedIndexChanged, which sets FileFormat from the index.
        ComboBox1.SelectedItem = "SyvaLio"
    End Sub

    Private Function Dataparser(type_output As Boolean, in_string As String)
        Dim OutString As String
        Dim data() As String

        data = Split(in_string, ",")
        ' Field 2 must hold a count of seconds. For "a,b,3661,c,d" with FileFormat 0 the result is
        ' "1,b,0,01:01:01.000"; with ping display on in the preview it becomes
        ' "a,1,b,0,01:01:01.000,c,d", which needs at least five fields.
        data(2) = Time_Convert(FileFormat, Val(data(2)))

        If FileFormat = 0 Then
            OutString = "1" & "," & data(1) & "," & "0" & "," & data(2)
        Else
            OutString = data(1) & vbTab & data(2)
        End If

        If Checkbox_Show_Pings And type_output Then
            OutString = data(0) & "," & OutString & "," & data(3) & "," & data(4)
        End If

        OutString = OutString & vbCrLf

        Return OutString
    End Function

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim Buffer As String
        Dim File As String

        SaveFileDialog1.Filter = "TXT Files (*.txt*)|*.txt"
        If SaveFileDialog1.ShowDialog() = vbOK Then
            If SaveFileDialog1.FileName <> "" Then

                ' The records are requested only after a file name has been chosen, so cancelling
                ' the dialog leaves the device untouched.
                SP_Write("!")

                File = SaveFileDialog1.FileName
                Dim SaveStream As IO.StreamWriter
                SaveStream = My.Computer.FileSystem.OpenTextFileWriter(File, False)

                Try
                    Buffer = SP_ReadLine()
                    While Buffer <> ""
                        ' Passing False means the ping fields are never written to the file,
                        ' whatever the check box says.
                        Dim Data As String = Dataparser(False, Buffer)
                        SaveStream.Write(Data)
                        Buffer = SP_ReadLine()
                    End While
                Finally
                    SaveStream.Close()
                End Try

            End If
        End If
    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        Dim response As MsgBoxResult = MsgBox("WARNING: Will delete all records on flash", vbYesNo, "Warning")
        If response = vbYes Then
            SP_Write("$")
        End If
    End Sub

    Private Sub ButtonClosePreview_Click(sender As Object, e As EventArgs) Handles ButtonClosePreview.Click
        Me.Close()
    End Sub

    Private Sub SaveFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 gives the time-only comma layout; any other index, including no selection, gives
        ' the tab-separated date-and-time layout.
        If ComboBox1.SelectedIndex = 0 Then
            FileFormat = 0
        Else
            FileFormat = 1
        End If
    End Sub

    Private Sub CheckBoxRSSI_Ping_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxRSSI_Ping.CheckedChanged
        Checkbox_Show_Pings = CheckBoxRSSI_Ping.Checked
    End Sub
End Class
