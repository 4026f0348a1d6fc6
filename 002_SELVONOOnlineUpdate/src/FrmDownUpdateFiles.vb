Imports System.IO

Public Class FrmDownUpdateFiles
    
    Public Sub New()
        InitializeComponent()

        m_update_service = New SELRETORControlService.OnlineUpdateServiceClient
        ' Overrides whatever endpoint address the client was configured with. Every later service
        ' call in the form goes through this one client instance.
        m_update_service.Endpoint.Address = New System.ServiceModel.EndpointAddress(m_connectionURL)


        ' Setting BackGroundWorker
        bwCheckConnection.WorkerReportsProgress = True
        bwCheckConnection.WorkerSupportsCancellation = True
        ' The worker fields are not declared WithEvents, so the DoWork and RunWorkerCompleted
        ' handlers have to be attached by hand here. Without these lines, RunWorkerAsync would run
        ' nothing.
        AddHandler bwCheckConnection.DoWork, AddressOf bwCheckConnection_DoWork
        AddHandler bwCheckConnection.RunWorkerCompleted, AddressOf bwCheckConnection_RunWorkerComplete
        ' Setting BackGroundWorker CheckVersion
        bwCheckVersion.WorkerReportsProgress = True
        bwCheckVersion.WorkerSupportsCancellation = True
        AddHandler bwCheckVersion.DoWork, AddressOf bwCheckVersion_DoWork
        AddHandler bwCheckVersion.RunWorkerCompleted, AddressOf bwCheckVersion_RunWorkerCompleted
        ' Setting BackGroundWorker DownloadAndInstall
        bwDownloadAndInstall.WorkerReportsProgress = True
        bwDownloadAndInstall.WorkerSupportsCancellation = True
        AddHandler bwDownloadAndInstall.DoWork, AddressOf bwDownloadAndInstall_DoWork
        AddHandler bwDownloadAndInstall.RunWorkerCompleted, AddressOf bwDownloadAndInstall_RunWorkerCompleted
    End Sub

    ''' <summary>
    ''' Delegate signature used to send a label text update back to the UI thread.
    ''' </summary>
    Private Delegate Sub SetText(ByVal txt As String)
    Sub SetTextBox(ByVal txt As String)
        lblProgresstext.Text = txt
    End Sub
    ''' <summary>
    ''' Sets the progress label text safely from the download worker thread. BeginInvoke only queues
    ''' the update on the UI thread and returns at once, so the worker does not wait for the label
    ''' to repaint.
    ''' </summary>
    Sub CheckUICrossThread(ByVal txt As String)
        If lblProgresstext.InvokeRequired = True Then
            Dim del As SetText
            del = New SetText(AddressOf SetTextBox)
            Me.BeginInvoke(del, txt)
        Else
            lblProgresstext.Text = txt
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as CheckUICrossThread, but for the progress bar. When called off the UI thread
    ''' it re-invokes itself on the form's thread. There InvokeRequired is False, so the value is
    ''' set directly.
    ''' </summary>
    Sub CheckProgressCrossThread(ByVal value As Integer)
        If rdProcess.InvokeRequired = True Then
            Me.BeginInvoke(New Action(Of Integer)(AddressOf CheckProgressCrossThread), value)
        Else
            rdProcess.Value1 = value
        End If
    End Sub


    Private m_update_service As SELRETORControlService.OnlineUpdateServiceClient
    ''' <summary>
    ''' Holds the update header returned by CheckNewUpdate. It stays Nothing until DisplayUpdateInfo
    ''' stores a result, and InitialDataControl clears it. DownloadAndUpdate refuses to run while it
    ''' is Nothing.
    ''' </summary>
    Private m_currentUpdateHeader As SELRETORControlService.VersionUpdateInfoDataContract
    ''' <summary>
    ''' Read once per form instance from app.config. If the key is missing, this is Nothing.
    ''' </summary>
    Private m_connectionURL As String = System.Configuration.ConfigurationManager.AppSettings("OnlineUpdateServiceURL")
    ''' <summary>
    ''' Filled from command-line arguments 0 and 1 in the Load handler. m_ApplicationPath is the
    ''' folder the downloaded files are written into.
    ''' </summary>
    Private m_ApplicationId As String
    Private m_ApplicationPath As String

    ''' <summary>
    ''' Version parts of the installed program, from arguments 2 to 4. They are sent to
    ''' CheckNewUpdate so the server can compare them with the newest release.
    ''' </summary>
    Private m_currentMajor As Integer = 0
    Private m_currentBuild As Integer = 0
    Private m_currentRevision As Integer = 0
    Private m_exeFileName As String = ""
    ''' <summary>
    ''' Process id from argument 6. btnUpdate_Click kills this process before writing files.
    ''' </summary>
    Private m_currentProcessId As Integer = 0

#Region "BackGroundWorker"

    ''' <summary>
    ''' Three workers chain together: connection check, then version check, then download and
    ''' install. Each one starts only if it is not already running.
    ''' </summary>
    Private bwCheckConnection As New System.ComponentModel.BackgroundWorker
    Private bwCheckVersion As New System.ComponentModel.BackgroundWorker
    Private bwDownloadAndInstall As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Runs on a worker thread. A failed service call is turned into a failure result instead of an
    ''' error. The completed handler then takes its normal path and shows the disconnected status,
    ''' rather than the error message box.
    ''' </summary>
    Private Sub bwCheckConnection_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            Try
                Dim result As SELRETORControlService.resultDataContract = m_update_service.CheckConnectionServer()
                e.Result = result
            Catch ex As Exception
                e.Result = New SELRETORControlService.resultDataContract With {.value = False, .message = "Cannot connect server"}
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Any exception thrown in DoWork arrives here as e.Error. A successful
    ''' connection result starts the version check automatically, so the user does not have to press
    ''' the button.
    ''' </summary>
    Private Sub bwCheckConnection_RunWorkerComplete(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            If e.Cancelled = True Then
            ElseIf Not e.Error Is Nothing Then
                RadWaitingBar1.ResetWaiting()
                RadWaitingBar1.StopWaiting()
                MessageBox.Show(e.Error.Message & vbCrLf & "เชื่อมต่อเซิร์ฟเวอร์ไม่ได้!", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                RadWaitingBar1.ResetWaiting()
                RadWaitingBar1.StopWaiting()

                If Not e.Result Is Nothing Then
                    ' Late-bound use of e.Result: it is expected to be a resultDataContract from
                    ' the DoWork above.
                    CheckingConnection(e.Result)
                    If e.Result.value = True Then
                        If bwCheckVersion.IsBusy <> True Then
                            ' Reuses the button handler with Nothing arguments; that handler does
                            ' not read sender or e.
                            btnCheckUpdate_Click(Nothing, Nothing)
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The application id comes from the label text, which the Load handler set to m_ApplicationId.
    ''' An exception thrown here surfaces as e.Error in bwCheckVersion_RunWorkerCompleted.
    ''' </summary>
    Private Sub bwCheckVersion_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim result As SELRETORControlService.resultCheckNewUpdate = m_update_service.CheckNewUpdate(lblApplicationId.Text, m_currentMajor, m_currentBuild, m_currentRevision)
            e.Result = result
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Stops the waiting bar in both the error and success branches. Then it hands the result to
    ''' DisplayUpdateInfo, which decides whether an update can be offered.
    ''' </summary>
    Private Sub bwCheckVersion_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            If e.Cancelled = True Then
            ElseIf Not e.Error Is Nothing Then
                RadWaitingBar1.ResetWaiting()
                RadWaitingBar1.StopWaiting()
                MessageBox.Show(e.Error.Message & vbCrLf & "เชื่อมต่อเซิร์ฟเวอร์ไม่ได้!", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                RadWaitingBar1.ResetWaiting()
                RadWaitingBar1.StopWaiting()

                If Not e.Result Is Nothing Then
                    DisplayUpdateInfo(e.Result)
                End If

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region


#Region "Control"

    ''' <summary>
    ''' The form takes exactly seven positional command-line arguments, with "$#" standing for a
    ''' space. For example, "C:\My$#App" becomes "C:\My App". If an argument is missing, or a
    ''' version or process id is not numeric, the conversion throws; the catch block shows the
    ''' message and closes the application.
    ''' </summary>
    Private Sub FrmDownUpdateFiles_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            Cursor.Current = Cursors.WaitCursor
            m_ApplicationId = My.Application.CommandLineArgs.Item(0).Replace("$#", " ")
            m_ApplicationPath = My.Application.CommandLineArgs.Item(1).Replace("$#", " ")

            ' The string is implicitly converted to Integer. A value like "1$#2" becomes "1 2" and
            ' fails to convert.
            m_currentMajor = My.Application.CommandLineArgs.Item(2).Replace("$#", " ")
            m_currentBuild = My.Application.CommandLineArgs.Item(3).Replace("$#", " ")
            m_currentRevision = My.Application.CommandLineArgs.Item(4).Replace("$#", " ")
            m_exeFileName = My.Application.CommandLineArgs.Item(5).Replace("$#", " ")
            m_currentProcessId = My.Application.CommandLineArgs.Item(6).Replace("$#", " ")

            InitialDataControl()

            lblApplicationId.Text = m_ApplicationId
            lblCurrentVersion.Text = m_currentMajor.ToString & "." & m_currentBuild.ToString & "." & m_currentRevision.ToString
            RadWaitingBar1.ResetWaiting()
            RadWaitingBar1.StartWaiting()
            ' Starts the chain: connection check, then version check, then the enabled update
            ' button.
            If bwCheckConnection.IsBusy <> True Then
                ' Start the asynchronous operation.
                bwCheckConnection.RunWorkerAsync()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' Without valid arguments the updater has nothing to work on, so it exits instead of
            ' showing an empty form.
            Application.Exit()
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Shows the server status returned by the connection check. The check-update button is enabled
    ''' only when the server reports value = True. The server's own message is displayed in both
    ''' cases.
    ''' </summary>
    Private Sub CheckingConnection(ByVal pvalue As SELRETORControlService.resultDataContract)
        Try

            Cursor.Current = Cursors.WaitCursor

            With pvalue
                If .value = True Then
                    PictureBox1.Image = My.Resources.cloud_check
                    txtStatusConnect.Text = .message
                    txtStatusConnect.BackColor = Color.FromArgb(178, 210, 53)
                    btnCheckUpdate.Enabled = True
                Else
                    PictureBox1.Image = My.Resources.cloud_outline_off
                    txtStatusConnect.Text = .message
                    txtStatusConnect.BackColor = Color.FromArgb(236, 0, 140)
                    btnCheckUpdate.Enabled = False
                End If
            End With

        Catch ex As Exception
            Throw ex
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Resets the form to its "no update selected" state. It clears m_currentUpdateHeader and
    ''' disables both action buttons, so a stale update cannot be installed. It touches controls, so
    ''' callers on the worker thread marshal it through BeginInvoke.
    ''' </summary>
    Private Sub InitialDataControl()
        Try
            m_currentUpdateHeader = Nothing
            lblApplicationId.Text = ""
            lblCurrentVersion.Text = ""

            lblNewVersion.Text = "-"
            lblReleaseDate.Text = "-"
            lblFileSize.Text = "-"
            lblReleaseBy.Text = "-"
            lblUpdateInfo.Text = ""

            lblShowTextNewVersion.Visible = False
            lblProgresstext.Visible = False
            rdProcess.Visible = False
            ' Progress starts from zero for every new attempt.
            rdProcess.Value1 = 0

            PictureBox1.Image = My.Resources.signal
            btnCheckUpdate.Enabled = False
            btnUpdate.Enabled = False

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Three outcomes. A failed check resets the form and leaves it open. A successful check with
    ''' no result means no newer version exists, so the updater exits. A result is stored as the
    ''' current header and the update button is enabled.
    ''' </summary>
    Private Sub DisplayUpdateInfo(ByVal pResult As SELRETORControlService.resultCheckNewUpdate)
        Try

            With pResult
                If .isSuccess = False Then
                    MessageBox.Show("ไม่สามารถตรวจสอบการอัพเดตกับเซิร์ฟเวอร์ได้" & vbCrLf & .message, "ตรวจสอบไม่สำเร็จ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    InitialDataControl()
                    Exit Sub
                End If

                ' A Nothing result is how this code reads "no newer version than the one sent".
                If .result Is Nothing Then
                    MessageBox.Show("ไม่พบเวอร์ชั่นใหม่", "Not found", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    InitialDataControl()
                    Application.Exit()
                Else
                    m_currentUpdateHeader = .result
                    lblShowTextNewVersion.Visible = True

                    With m_currentUpdateHeader
                        lblNewVersion.Text = .MajorVersion.ToString & "." & .BuildVersion.ToString & "." & .RevisionVersion.ToString
                        lblReleaseDate.Text = .ReleaseDate.ToString("dd/MM/yyyy")
                        ' Size is divided by 1,000,000, not 1,048,576. For example, TotalSize
                        ' 2500000 shows as "2.50 MB", and 1234567890 shows as "1,234.57 MB".
                        lblFileSize.Text = (.TotalSize / 1000000).ToString("#,##0.00") & " MB"
                        lblReleaseBy.Text = .ReleaseBy
                        lblUpdateInfo.Text = .UpdateDetails
                        ' Only here does the install path become reachable.
                        btnUpdate.Enabled = True
                    End With
                End If
            End With

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Checks that the target folder exists and asks the user to confirm. Then it stops the running
    ''' program so its files can be overwritten, and starts the download worker.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        Try

            ' Dir with the Directory attribute returns an empty string when the path does not
            ' exist, so the update is refused before anything is downloaded or killed.
            If Dir(m_ApplicationPath, FileAttribute.Directory) = "" Then
                MessageBox.Show("ไม่พบตำแหน่งโฟลเดอร์สำหรับการอัพเดต", "Please contact administrator", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            If MessageBox.Show("ต้องการอัพเดต ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' ปิดการทำงาน ก่อนอัพเดต
            Dim prs() As Process = Process.GetProcesses
            ' Scans all processes for the id passed on the command line. At most one process is
            ' killed. If none matches, the update continues anyway.
            For Each p As Process In prs
                If p.Id = m_currentProcessId Then
                    p.Kill()
                    Exit For
                Else
                    Continue For
                End If
            Next


            RadWaitingBar1.ResetWaiting()
            RadWaitingBar1.StartWaiting()

            rdProcess.Visible = True
            lblProgresstext.Visible = True

            ' The IsBusy guard avoids the exception RunWorkerAsync raises when a worker is already
            ' running, for example after a double click.
            If bwDownloadAndInstall.IsBusy <> True Then
                ' Start the asynchronous operation.
                bwDownloadAndInstall.RunWorkerAsync()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the download worker thread, so all UI changes go through the cross-thread helpers or
    ''' BeginInvoke. Every file is downloaded into memory before any file is written. A failed
    ''' download therefore leaves the application folder untouched. Errors are returned as a
    ''' clsResultUpdate, not thrown.
    ''' </summary>
    Public Function DownloadAndUpdate() As clsResultUpdate
        Try
            ' Guards against being called before DisplayUpdateInfo has stored a header, or after
            ' InitialDataControl has cleared it.
            If m_currentUpdateHeader Is Nothing Then
                Return New clsResultUpdate With {.value = False, .message = "not found m_currentUpdateHeader"}
            End If

            If m_currentUpdateHeader.ListFileRowId Is Nothing Then
                Return New clsResultUpdate With {.value = False, .message = "not found m_currentUpdateHeader.ListFileRowId"}
            End If

            ' Collects file contents from every download call. The write phase starts only after
            ' this list is complete.
            Dim listFileUpdate As New List(Of SELRETORControlService.filesUpdateDataContract)
            Dim updateStream As FileStream
            Dim currentCount As Integer = 0


            ' If ListFileRowId is empty, the download loop never runs: progress stays at 0,
            ' nothing is written, and the method still reports success.
            CheckProgressCrossThread(0)
            CheckUICrossThread("Downloading... 0/" & m_currentUpdateHeader.ListFileRowId.Count.ToString)

            ' Download files update 
            For Each fId As Integer In m_currentUpdateHeader.ListFileRowId
                ' The 1-based counter drives both the "n/total" text and the percentage.
                currentCount += 1
                ' A single file id may return several file entries; AddRange below keeps all of
                ' them.
                Dim result As SELRETORControlService.ResultGetFileUpdate = m_update_service.getFileUpdate(fId)

                If result.isSuccess = False Then
                    ' InitialDataControl touches controls, so it is posted to the UI thread when
                    ' this runs on the worker.
                    If Me.InvokeRequired = True Then Me.BeginInvoke(New MethodInvoker(AddressOf InitialDataControl)) Else InitialDataControl()
                    Return New clsResultUpdate With {.value = False, .message = "ไม่สามารถดาวน์โหลดไฟล์กับเซิร์ฟเวอร์ได้" & vbCrLf & result.message}
                End If
                If result.result Is Nothing Then
                    If Me.InvokeRequired = True Then Me.BeginInvoke(New MethodInvoker(AddressOf InitialDataControl)) Else InitialDataControl()
                    Return New clsResultUpdate With {.value = False, .message = "ไม่พบรายละเอียดไฟล์สำหรับการอัพเดต"}
                End If

                listFileUpdate.AddRange(result.result)

                ' Example with 3 ids: 33.33, 66.67 and 100. CInt rounds these to 33, 67 and 100.
                Dim progresspercent As Double = (currentCount / m_currentUpdateHeader.ListFileRowId.Count) * 100


                CheckUICrossThread("Downloading... " & currentCount.ToString & "/" & m_currentUpdateHeader.ListFileRowId.Count.ToString)

                ' Clamps the bar at 100 so it never receives a value above its maximum.
                If progresspercent > 100 Then
                    CheckProgressCrossThread(100)
                Else
                    CheckProgressCrossThread(CInt(progresspercent))
                End If

            Next

            ' Update files

            Try
                ' Files are written in the order they were downloaded. If one write fails, the
                ' method returns at once. Files written before it keep their new content, and
                ' files after it are not touched.
                For Each fUpdate As SELRETORControlService.filesUpdateDataContract In listFileUpdate

                    Try

                        ' Copy files update
                        Dim targetFile As String = m_ApplicationPath & "\" & fUpdate.FileName
                        ' File names from the server that resolve outside the application folder,
                        ' such as "..\x.dll", are skipped silently rather than failing the update.
                        If Not IsInsideFolder(m_ApplicationPath, targetFile) Then
                            Continue For
                        End If
                        ' FileMode.Create replaces an existing file with the same name and
                        ' truncates it before the chunks are written.
                        updateStream = New FileStream(targetFile, IO.FileMode.Create, IO.FileAccess.Write, IO.FileShare.ReadWrite)
                        ' The chunks are written back to back in list order to rebuild the file.
                        For Each chunk As Byte() In fUpdate.ListOfFile
                            updateStream.Write(chunk, 0, chunk.Length)
                        Next
                        updateStream.Close()
                        updateStream.Dispose()

                    Catch ex As Exception
                        ' Returning inside Try still runs the Finally below, so the open stream is
                        ' disposed.
                        Return New clsResultUpdate With {.value = False, .message = "ไม่สามารถเขียนไฟล์อัพเดตได้" & vbCrLf & ex.Message}
                    Finally
                        If updateStream IsNot Nothing Then updateStream.Dispose()
                    End Try
                Next
            Catch ex As Exception
                Return New clsResultUpdate With {.value = False, .message = ex.Message}
            End Try

            ' Reached only after every listed file has been either written or skipped.
            Return New clsResultUpdate With {.value = True, .message = "อัพเดตเรียบร้อย"}

        Catch ex As Exception
            Return New clsResultUpdate With {.value = False, .message = ex.Message}
        End Try

    End Function
    ''' <summary>
    ''' Returns True only when targetPath resolves strictly below basePath. Appending "\" stops a
    ''' sibling folder from matching: base "C:\App" becomes "C:\App\", so "C:\AppOld\a.dll" fails.
    ''' "C:\App\..\a.dll" resolves to "C:\a.dll" and also fails, while "C:\App\bin\a.dll" passes.
    ''' The length check rejects the folder itself. Comparison ignores case, as Windows paths do.
    ''' </summary>
    Private Function IsInsideFolder(ByVal basePath As String, ByVal targetPath As String) As Boolean
        Dim baseFull As String = Path.GetFullPath(basePath & "\")
        Dim targetFull As String = Path.GetFullPath(targetPath)
        Return targetFull.Length > baseFull.Length AndAlso targetFull.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub FrmDownUpdateFiles_Shown(sender As Object, e As EventArgs) Handles Me.Shown
    End Sub
#End Region

#Region "BackgroundWorker"
    ''' <summary>
    ''' Runs DownloadAndUpdate off the UI thread. Its result object, success or failure, becomes
    ''' e.Result.
    ''' </summary>
    Private Sub bwDownloadAndInstall_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim result As clsResultUpdate = DownloadAndUpdate()
            e.Result = result
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' On success it restarts the updated program from the application folder and exits the
    ''' updater. On failure it shows the returned message and keeps the form open.
    ''' </summary>
    Private Sub bwDownloadAndInstall_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            If e.Cancelled = True Then
            ElseIf Not e.Error Is Nothing Then
                RadWaitingBar1.ResetWaiting()
                RadWaitingBar1.StopWaiting()
                MessageBox.Show(e.Error.Message & vbCrLf & "เชื่อมต่อเซิร์ฟเวอร์ไม่ได้!", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                RadWaitingBar1.ResetWaiting()
                RadWaitingBar1.StopWaiting()

                If Not e.Result Is Nothing Then
                    ' Late-bound conversion from Object; e.Result comes from
                    ' bwDownloadAndInstall_DoWork.
                    Dim result As clsResultUpdate = e.Result
                    With result
                        If result.value = True Then
                            ' Successfully
                            MessageBox.Show("อัพเดตเรียบร้อย", "Successfully", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                            ' open program
                            Dim processStartInfo As ProcessStartInfo = New ProcessStartInfo

                            With processStartInfo
                                ' The executable name is argument 5 from the command line,
                                ' combined with the application folder from argument 1.
                                .FileName = Path.Combine(m_ApplicationPath, m_exeFileName)
                            End With

                            Process.Start(processStartInfo)
                            Application.Exit()
                        Else
                            ' Fail
                            MessageBox.Show(result.message, "fail", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        End If
                    End With
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region


    Private Sub lblProgresstext_Click(sender As Object, e As EventArgs) Handles lblProgresstext.Click

    End Sub


    ''' <summary>
    ''' Also called directly by bwCheckConnection_RunWorkerComplete after a successful connection
    ''' check. For that reason it does not use sender or e.
    ''' </summary>
    Private Sub btnCheckUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckUpdate.Click
        Try
            RadWaitingBar1.ResetWaiting()
            RadWaitingBar1.StartWaiting()
            If bwCheckVersion.IsBusy <> True Then
                ' Start the asynchronous operation.
                bwCheckVersion.RunWorkerAsync()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Repeats the connection check. If the server is reachable,
    ''' bwCheckConnection_RunWorkerComplete runs the version check again as well.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            RadWaitingBar1.ResetWaiting()
            RadWaitingBar1.StartWaiting()
            If bwCheckConnection.IsBusy <> True Then
                ' Start the asynchronous operation.
                bwCheckConnection.RunWorkerAsync()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
