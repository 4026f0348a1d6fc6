''' <summary>
''' Copies the database file named by modUtils.g_database_path into a folder the user picks, naming
''' the copy with the current time, and reports success, a missing source file or any exception in a
''' message box.
''' </summary>
Public Class FrmBackupData

    Dim objDataContext As DataEntities = New DataEntities
    Private Sub btnBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackUp.Click
        Try

            Cursor.Current = Cursors.WaitCursor
            Dim targetFolder As String

            ' Cancelling the folder dialog leaves without copying; the Finally block still
            ' restores the default cursor.
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                targetFolder = FolderBrowserDialog1.SelectedPath
            Else
                Exit Sub
            End If

            Cursor.Current = Cursors.WaitCursor

            ' The 14-digit yyyyMMddHHmmss stamp uses a 24-hour clock, so a copy made at 2:05:09 pm
            ' ends in 140509.sdf; two backups in the same second to one folder get the same name.
            Dim backupFileName As String = IO.Path.Combine(targetFolder, "DATABASE-" & Now.ToString("yyyyMMddHHmmss") & ".sdf")
            Dim currentDatabasePath As String = modUtils.g_database_path

            If IO.File.Exists(currentDatabasePath) Then

                ' File.Copy without an overwrite flag throws if the target already exists, and the
                ' Catch block then shows that exception's message.
                IO.File.Copy(currentDatabasePath, backupFileName)
                MessageBox.Show("สำรองข้อมูลเรียบร้อย" & vbNewLine & _
                                                   backupFileName, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("ไม่พบไฟล์ฐานข้อมูล!!", "ติดต่อผู้พัฒนา", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub FrmBackupData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub
End Class
