' Loads, saves and requests device configurations held in the shared byte buffer Config, using the
' folder in Label_path.Text for every dialog and file name. Opening a .p_c file fills Config and
' shows it only if Check_config returns True. Saving writes Config after refresh_config runs,
' under a name built from HW, IMEI, SW and the current time. Uploading goes over the serial port
' when COMconnected is set, otherwise over the network client when connected is set.
Imports System.IO.Ports
Imports System.Windows.Forms
Imports System.Net.Sockets

Imports ObvoLix.Transliteration_cyr_lat

Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Private Sub Button_open_file_Click(sender As Object, e As EventArgs) Handles Button_open_file.Click
        Try
            Dim file As String = OpenFile()
            ' OpenFile returns an empty string when the dialog is cancelled or fails, so nothing
            ' is read.
            If (file = "") Then
                Exit Sub
            End If
            Using fstream As IO.FileStream = IO.File.OpenRead(file)
                ' Reads at most Config.Length bytes into the existing buffer, and the count read
                ' is not checked.
                fstream.Read(Config, 0, Config.Length)
            End Using
            If (Check_config() = False) Then
                MsgBox("ОШИБКА КОНТРОЛЬНОЙ СУММЫ!!!")
            Else
                show_config()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the chosen path, or an empty string on cancel or error.
    ''' </summary>
    Public Function OpenFile() As String
        Dim fileName As String = ""
        Try
            Dim openFileDialog As New OpenFileDialog()
            openFileDialog.Filter = ("NAVICOUNT Format (*.p_c)|*.p_c")
            openFileDialog.InitialDirectory = Label_path.Text
            If openFileDialog.ShowDialog() = DialogResult.OK Then
                fileName = openFileDialog.FileName
            End If
            Return fileName
        Catch ex As Exception
            MsgBox(ex.Message)
            Return fileName
        End Try
    End Function

    Private Sub Button_save_file_Click(sender As Object, e As EventArgs) Handles Button_save_file.Click
        Try
            Dim DT As DateTime = DateTime.Now
            refresh_config()
            Dim t1 As String
            ' The DateTime becomes text in the current culture, and separators are replaced so the
            ' name is valid, e.g. a time "13:45:07" becomes "13-45-07".
            t1 = Replace(DT, ":", "-")
            t1 = Replace(t1, " ", "-")
            t1 = Replace(t1, ".", "-")
            t1 = Replace(t1, "\", "-")
            t1 = Replace(t1, "/", "-")
            ' Gives HW_IMEI_SW_s_time, with dots in each part turned into underscores; "s" marks a
            ' saved file and "u" an uploaded one.
            t1 = Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_s_" + t1
            SaveFileDialog1.Filter = ("NAVICOUNT Format (*.p_c)|*.p_c")
            SaveFileDialog1.FileName = t1
            SaveFileDialog1.InitialDirectory = Label_path.Text
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' FileMode.Create overwrites a file with the same name.
                Using fstream As New IO.FileStream(SaveFileDialog1.FileName, IO.FileMode.Create)
                    fstream.Write(Config, 0, Config.Length)
                End Using
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

    End Sub

    Private Sub Button_upload_Click(sender As Object, e As EventArgs) Handles Button_upload.Click
        upload_config()
    End Sub

    Private Sub upload_config()
        Try
            ' The serial path takes precedence when both connections are up.
            If COMconnected Then
                Dim DT As DateTime = DateTime.Now
                Button_upload.Enabled = False
                Button_start.Enabled = True
                Button_start_.Enabled = True
                Button_stop.Enabled = False
                Button_stop_.Enabled = False
                Button_start_state.Enabled = True
                Button_stop_state.Enabled = False
                Dim t1 As String
                t1 = Replace(DT, ":", "-")
                t1 = Replace(t1, ":", "-")
                t1 = Replace(t1, " ", "-")
                t1 = Replace(t1, ".", "-")
                t1 = Replace(t1, "\", "-")
                t1 = Replace(t1, "/", "-")
                File_Name_load = Label_path.Text + "\config\" + Replace(HW, ".", "_") + "_" + Replace(IMEI, ".", "_") + "_" + Replace(SW, ".", "_") + "_u_" + t1 + ".p_c"
                ' Mode is set to 2 before the "U" command is sent.
                Mode = 2
                port.SendCommand("U")
            ElseIf connected Then
                Button_upload.Enabled = False
                ' The flags are set before sending, so they are already in place when a reply
                ' arrives.
                uploadClicked = True
                uploadDone = False
                connClient.SendMessage("{" & TextBox_imei.Text & "/COMMAND:" & TextBox_code_.Text & "UPLOAD" & TextBox_imei.Text & "u;/OKO-CONFIGURATOR}" + vbNewLine)
            End If

        Catch ex As Exception
            ' Re-enables the button so the upload can be retried.
            Button_upload.Enabled = True
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
