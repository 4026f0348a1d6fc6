''' <summary>
''' A Windows Forms dialog that shows the database file path stored in a local configuration object
''' and lets the user replace it. On load it clears the fields, reads the saved configuration, and
''' shows the current path and the machine's IP address. A new path is entered by browsing for an
''' .sdf file or by taking the default path. Saving checks the file and asks for confirmation. It
''' then writes and reloads the configuration through the one shared _objConfig instance and
''' restarts the application.
''' </summary>
Public Class FrmDatabaseSetup

    ''' <summary>
    ''' One instance is used by both LoadCurrentConfig and SaveConfig, so the path set in SaveConfig
    ''' is the one SaveConfigAndReload persists.
    ''' </summary>
    Dim _objConfig As New ConfigurationLocal

    Private Sub FrmDatabaseSetup_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' init blanks the labels, so it must run before the loaded path and IP are assigned or
            ' it would erase them.
            init()
            LoadCurrentConfig()
            lblCurrentIpAddress.Text = modUtils.GetIPAddress
        Catch ex As Exception
            ' Exceptions rethrown by init or LoadCurrentConfig end up here; the form still opens
            ' with whatever was already filled in.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

#Region "Loick"
    Private Sub init()
        Try
            lblCurrentIpAddress.Text = ""
            lblCurrentPath.Text = ""
            txtNewPath.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub LoadCurrentConfig()
        Try
            _objConfig.LoadConfigSetting()
            ' A path of Nothing or only spaces (for example "   " trims to "") falls back to the
            ' global g_database_path for display.
            If _objConfig.database_path Is Nothing OrElse _objConfig.database_path.Trim = "" Then
                lblCurrentPath.Text = g_database_path
            Else
                lblCurrentPath.Text = _objConfig.database_path
            End If
            ' Clearing the box here also empties it after a successful save, since btnSave_Click
            ' calls this again.
            txtNewPath.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim temp$ = txtNewPath.Text.Trim
            ' An empty box fails here too, because File.Exists returns False for an empty path.
            If Not IO.File.Exists(temp) Then
                MessageBox.Show("ไม่พบข้อมูลไฟล์ฐานข้อมูล", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            ' This is a case-insensitive substring test, not an ending test. Both "data.SDF" and
            ' "data.sdf.bak" pass.
            If Not temp.Trim.ToUpper.Contains(".SDF") Then
                MessageBox.Show("ไม่พบข้อมูลไฟล์ฐานข้อมูล : " & " ในตำแหน่งที่เลือก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            Dim Result As DialogResult
            ' The default button is No (Button2), so pressing Enter cancels the save.
            Result = MessageBox.Show("คุณต้องการบันทึกการเปลี่ยนแปลงการตั้งค่าระบบ ใช่หรือไม่?", "Save Config", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If Result = DialogResult.Yes Then
                SaveConfig()
                LoadCurrentConfig()
                MessageBox.Show("บันทึกเรียบร้อย และโปรแกรมจะปิดการทำงาน." & vbCrLf & "และเปิดโปรแกรมใหม่อีกครั้ง.", "Configuration has been Changed.", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' The application closes and relaunches, so nothing after this line in the handler
                ' runs in the current process.
                Application.Restart()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub SaveConfig()
        Try
            ' Stores the same trimmed text that passed the checks in btnSave_Click.
            _objConfig.database_path = txtNewPath.Text.Trim
            _objConfig.SaveConfigAndReload()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region


    Private Sub btnBrowsePath_Click(sender As Object, e As EventArgs) Handles btnBrowsePath.Click
        Try
            Dim openFileDialog As New OpenFileDialog()
            Dim myStream As IO.Stream = Nothing
            openFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            openFileDialog.Filter = "ไฟล์ฐานข้อมูล|*.sdf"
            If (openFileDialog.ShowDialog(Me) = DialogResult.OK) Then
                Cursor.Current = Cursors.WaitCursor
                Try
                    ' Opening the stream proves the file can be read. The path is copied only if
                    ' this succeeds, so on failure the box keeps its previous text.
                    myStream = openFileDialog.OpenFile
                    If (myStream IsNot Nothing) Then
                        txtNewPath.Text = openFileDialog.FileName
                    End If
                Catch Ex As Exception
                    MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (openFileDialog IsNot Nothing) Then
                        If (myStream IsNot Nothing) Then
                            ' The stream is opened only as a readability test, so it is closed
                            ' right away.
                            myStream.Close()
                        End If
                    End If
                End Try
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnSetDefault_Click(sender As Object, e As EventArgs) Handles btnSetDefault.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If MessageBox.Show("ต้องการตั้งค่าเริ่มต้นของตำแหน่งฐานข้อมูล ใช่หรือ?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' This only fills the box. Nothing is saved until btnSave is pressed, which still
                ' applies the existence and extension checks.
                txtNewPath.Text = g_database_path_default
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
