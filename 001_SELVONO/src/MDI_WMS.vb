Partial Public Class MDI_WMS
    Dim bLogoutState As Boolean = False
    Dim _objConfig As New ConfigurationLocal
    Dim _SPAREPARET_EXCEL_PATH As String

    Dim ObjectDataContext As New DataEntities
    ''' <summary>
    ''' Looks for an open MDI child whose Name equals pForm.Name and brings it to the front. Callers
    ''' build a fresh form only to read its Name, so the match is by name, not by instance. It
    ''' returns True only when a match was activated; a Nothing argument, no match, or an exception
    ''' in the loop all give False, because the Function then ends with its default value.
    ''' </summary>
    Public Function GetCurrentForm(ByVal pForm As Form) As Boolean
        Try
            If pForm IsNot Nothing Then
                ' Only children of RadDockMain are searched, so a form opened with ShowDialog or
                ' without this MdiParent is never found and a second copy can be opened.
                For Each e As Form In Me.RadDockMain.MdiChildren
                    If (e.Name = pForm.Name) Then
                        Me.RadDockMain.ActivateMdiChild(e)
                        ' Returning at the first match means that if two children share a name,
                        ' only the first one in MdiChildren is activated.
                        Return True
                    End If
                Next
                Return False
            Else
                Return False
            End If
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Closing this window ends the whole application unless btnLogout_Click set bLogoutState
    ''' first. In that case the process stays alive so the login form can be shown again.
    ''' </summary>
    Private Sub MDI_WMS_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            If bLogoutState = False Then Application.Exit()
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Startup sequence. It registers this window in MOD_MDI_ACTIVE, runs DisplayEdtion, then opens
    ''' the dashboard as the first MDI child. Any exception is shown in a message box, and the
    ''' Finally block restores the cursor on every path.
    ''' </summary>
    Private Sub MDI_WMS_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            MOD_MDI_ACTIVE = Me
            Call DisplayEdtion()
            Dim _FrmDashboard As New FrmDashboard
            ' On first load no children exist yet, so this normally returns False and the
            ' dashboard is shown. The Else branch disposes the unused instance if a dashboard is
            ' somehow already open.
            If Not GetCurrentForm(_FrmDashboard) Then
                _FrmDashboard.MdiParent = Me
                _FrmDashboard.Show()
            Else
                _FrmDashboard.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RadListControlTask_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadListControlOption_Click(sender As Object, e As EventArgs) Handles RadListControlOption.Click

    End Sub

    ''' <summary>
    ''' Each pick in the options list opens one tool through DisplayOptionSelected. Exceptions are
    ''' swallowed here.
    ''' </summary>
    Private Sub RadListControlOption_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadListControlOption.SelectedIndexChanged
        Try
            Call DisplayOptionSelected(RadListControlOption.SelectedIndex)
        Catch ex As Exception
        Finally
            ' Clearing the selection lets the user pick the same entry again and still raise
            ' SelectedIndexChanged. If clearing raises the event once more, the index is -1, which
            ' matches no Case in DisplayOptionSelected, so nothing opens.
            RadListControlOption.SelectedItem = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Maps a position in RadListControlOption to a tool. The Select reads the control's current
    ''' SelectedIndex rather than pIndex; the two are equal when called from the handler above. Most
    ''' cases follow one pattern: build the form, and either show it as an MDI child or, if one with
    ''' the same Name is already open, activate that one and dispose the new instance. Reordering
    ''' the list items changes which form each index opens.
    ''' </summary>
    Private Sub DisplayOptionSelected(pIndex As Integer)
        Try
            Select Case (RadListControlOption.SelectedIndex)
                Case 0
                    Cursor = Cursors.WaitCursor
                    Dim _FrmConfig As New FrmConfig
                    If Not GetCurrentForm(_FrmConfig) Then
                        _FrmConfig.MdiParent = Me
                        _FrmConfig.Show()
                    Else
                        ' The throwaway instance was never shown, so it is disposed here to free
                        ' its handle and controls. The already-open form has already been brought
                        ' forward by GetCurrentForm.
                        _FrmConfig.Dispose()
                    End If

                Case 1
                    Cursor = Cursors.WaitCursor
                    Dim _frmMasterUser As New frmMasterUser
                    If Not GetCurrentForm(_frmMasterUser) Then
                        _frmMasterUser.MdiParent = Me
                        _frmMasterUser.Show()
                    Else
                        _frmMasterUser.Dispose()
                    End If
                Case 2
                    Cursor = Cursors.WaitCursor
                    Dim _frmMasterUserPermission As New frmMasterUserPermission
                    If Not GetCurrentForm(_frmMasterUserPermission) Then
                        _frmMasterUserPermission.MdiParent = Me
                        _frmMasterUserPermission.Show()
                    Else
                        _frmMasterUserPermission.Dispose()
                    End If

                Case 3
                    Cursor = Cursors.WaitCursor
                    Dim _FrmBackupData As New FrmBackupData
                    If Not GetCurrentForm(_FrmBackupData) Then
                        _FrmBackupData.MdiParent = Me
                        _FrmBackupData.Show()
                    Else
                        _FrmBackupData.Dispose()
                    End If
                Case 4
                    ' Unlike the other cases, this form opens modally with ShowDialog, so the code
                    ' below runs only after the dialog closes.
                    Try
                        Cursor = Cursors.WaitCursor
                        Dim _frmNewActivate As New frmActivate
                        _frmNewActivate.ShowDialog()
                        ' isRefresh is read after the dialog returns. When it is True,
                        ' DisplayEdtion runs again so that what it shows reflects the dialog's
                        ' result without restarting.
                        If _frmNewActivate.isRefresh = True Then
                            Call DisplayEdtion()
                        End If
                    Catch ex As Exception
                        ' MsgBox receives the exception object itself, so the text shown is the
                        ' exception's string form, not just its Message.
                        MsgBox(ex)
                    Finally
                        Cursor = Cursors.Default
                    End Try
                Case 5
                    Try
                        Call OnlineUpdate.checkingUpdate()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
                        ' Exit Sub still runs the outer Finally, so the cursor is restored even
                        ' when the error box was shown.
                        Exit Sub
                    End Try
                Case 6
                    Try
                        Dim _startinfo_teamviewer As New ProcessStartInfo
                        Dim startTeamView As New Process
                        With _startinfo_teamviewer
                            ' The path is built by plain concatenation from the folder of the
                            ' running executable. The program must sit beside the application's
                            ' own exe, and a missing file raises an exception that the Catch below
                            ' reports.
                            .FileName = Application.StartupPath + "\TeamViewerQS.exe"
                        End With

                        ' Process.Start can return Nothing when no new process is created, so the
                        ' result is checked before use.
                        startTeamView = Process.Start(_startinfo_teamviewer)
                        ' Disposing the Process object only releases this application's handle to
                        ' it; the started program keeps running.
                        If startTeamView IsNot Nothing Then startTeamView.Dispose()
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End Try
                Case 7
                    Cursor = Cursors.WaitCursor
                    Dim _FrmDatabaseSetup As New FrmDatabaseSetup
                    If Not GetCurrentForm(_FrmDatabaseSetup) Then
                        _FrmDatabaseSetup.MdiParent = Me
                        _FrmDatabaseSetup.Show()
                    Else
                        _FrmDatabaseSetup.Dispose()
                    End If
                Case 8
                    Cursor = Cursors.WaitCursor
                    Dim _FrmLineNotifySetting As New frmLineNotifySetting
                    If Not GetCurrentForm(_FrmLineNotifySetting) Then
                        _FrmLineNotifySetting.MdiParent = Me
                        _FrmLineNotifySetting.Show()
                    Else
                        _FrmLineNotifySetting.Dispose()
                    End If
                Case 9
                    Cursor = Cursors.WaitCursor
                    Dim _FrmDataManagement As New FrmDataManagement

                    If Not GetCurrentForm(_FrmDataManagement) Then
                        _FrmDataManagement.MdiParent = Me
                        _FrmDataManagement.Show()
                    Else
                        _FrmDataManagement.Dispose()
                    End If
            End Select

        Catch ex As Exception
            ' Errors from any case end the method silently. The Finally below still resets the
            ' cursor, so a failed open never leaves the wait cursor showing.
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Master-data counterpart of DisplayOptionSelected for RadListControlMaster, with indexes 0 to
    ''' 7. It uses the same open-or-activate pattern in every case and also switches on the
    ''' control's SelectedIndex instead of pIndex.
    ''' </summary>
    Private Sub DisplayMasterSelected(pIndex As Integer)
        Try

            Select Case (RadListControlMaster.SelectedIndex)
                Case 0
                    Cursor = Cursors.WaitCursor
                    Dim _frmMasterCompany As New frmMasterCompany
                    ' For example, if a company form is already open and the user clicks entry 0
                    ' again, GetCurrentForm activates the open one and returns True, so the new
                    ' frmMasterCompany is disposed without being shown.
                    If Not Me.GetCurrentForm(_frmMasterCompany) Then
                        _frmMasterCompany.MdiParent = Me
                        _frmMasterCompany.Show()
                    Else
                        _frmMasterCompany.Dispose()
                    End If
                Case 1
                    Cursor = Cursors.WaitCursor
                    Dim _frmMasterWarehouse As New frmMasterWarehouse
                    If Not Me.GetCurrentForm(_frmMasterWarehouse) Then
                        _frmMasterWarehouse.MdiParent = Me
                        _frmMasterWarehouse.Show()
                    Else
                        _frmMasterWarehouse.Dispose()
                    End If
                Case 2
                    Cursor = Cursors.WaitCursor
                    Dim _FrmMasterLocation As New frmMasterLocation
                    If Not Me.GetCurrentForm(_FrmMasterLocation) Then
                        _FrmMasterLocation.MdiParent = Me
                        _FrmMasterLocation.Show()
                    Else
                        _FrmMasterLocation.Dispose()
                    End If
                Case 3
                    Cursor = Cursors.WaitCursor
                    Dim _frmItem As New frmMasterItem
                    If Not GetCurrentForm(_frmItem) Then
                        _frmItem.MdiParent = Me
                        _frmItem.Show()
                    Else
                        _frmItem.Dispose()
                    End If
                Case 4
                    Cursor = Cursors.WaitCursor
                    Dim _frmItemGroup As New frmMasterItemGroup
                    If Not GetCurrentForm(_frmItemGroup) Then
                        _frmItemGroup.MdiParent = Me
                        _frmItemGroup.Show()
                    Else
                        _frmItemGroup.Dispose()
                    End If
                Case 5
                    Cursor = Cursors.WaitCursor
                    Dim _frmMasterUnit As New frmMasterUnit
                    If Not Me.GetCurrentForm(_frmMasterUnit) Then
                        _frmMasterUnit.MdiParent = Me
                        _frmMasterUnit.Show()
                    Else
                        _frmMasterUnit.Dispose()
                    End If
                Case 6
                    Cursor = Cursors.WaitCursor
                    Dim _frmSupplier As New frmMasterSupplier
                    If Not Me.GetCurrentForm(_frmSupplier) Then
                        _frmSupplier.MdiParent = Me
                        _frmSupplier.Show()
                    Else
                        _frmSupplier.Dispose()
                    End If
                Case 7
                    Cursor = Cursors.WaitCursor
                    Dim _frmMasterCustomer As New frmMasterCustomer
                    If Not Me.GetCurrentForm(_frmMasterCustomer) Then
                        _frmMasterCustomer.MdiParent = Me
                        _frmMasterCustomer.Show()
                    Else
                        _frmMasterCustomer.Dispose()
                    End If
            End Select

        Catch ex As Exception
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the options list. The master routine runs first, and then the selection is
    ''' cleared in Finally so the list acts like a row of buttons.
    ''' </summary>
    Private Sub RadListControlMaster_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadListControlMaster.SelectedIndexChanged
        Try
            Call DisplayMasterSelected(RadListControlMaster.SelectedIndex)
        Catch ex As Exception
        Finally
            RadListControlMaster.SelectedItem = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' The order matters here. bLogoutState must be True before Close, because Close raises
    ''' FormClosed, and with the flag still False that handler would call Application.Exit.
    ''' </summary>
    Private Sub btnLogout_Click(sender As Object, e As EventArgs) Handles btnLogout.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            bLogoutState = True
            Me.Close()
            ' MOD_LOGIN_ACTIVE is shown after this window has closed. It is expected to hold a
            ' login form that still exists.
            MOD_LOGIN_ACTIVE.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            Exit Sub
        Finally
            ' This resets the form's Cursor, while the wait cursor above was set through
            ' Cursor.Current.
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills the status labels from globals once the window first appears. Shown is raised only on
    ''' the first display of a form, so the title suffix below is appended once per MDI_WMS
    ''' instance.
    ''' </summary>
    Private Sub MDI_WMS_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            ' The warehouse label reads as "(" code ") " name. A Nothing g_current_warehouse
            ' raises an exception here, which is reported by the Catch.
            lblCurrentWarhouse.Text = "(" & g_current_warehouse.WhouseCode & ") " & g_current_warehouse.WhouseName
            ' Appends rather than replaces, so a designer title T becomes T followed by the
            ' g_current_verstion value in parentheses.
            Me.Text = Me.Text & "(" & g_current_verstion & ")"
            Rle_Name.Text = "UserName " & SELRETORCurrentUser.FirstName & " " & SELRETORCurrentUser.LastName
            lblCurrentDatbasePath.Text = g_database_path
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            Exit Sub
        End Try

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub RadLabel3_Click(sender As Object, e As EventArgs) Handles RadLabel3.Click

    End Sub

    ''' <summary>
    ''' Entry point for the task list. It routes the picked index to DisplayTaskSelected and clears
    ''' the selection afterwards so the same task can be chosen again.
    ''' </summary>
    Private Sub RadListControlTask_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadListControlTask.SelectedIndexChanged
        Try
            Call DisplayTaskSelected(RadListControlTask.SelectedIndex)
        Catch ex As Exception
        Finally
            RadListControlTask.SelectedItem = Nothing
            Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Task-list routing for indexes 0 to 10, using the same build, check, then show-or-dispose
    ''' pattern for every form. Case 0 lets the user reopen the dashboard that MDI_WMS_Load opened,
    ''' or bring it forward if it is still open.
    ''' </summary>
    Private Sub DisplayTaskSelected(pIndex As Integer)
        Try

            Select Case (RadListControlTask.SelectedIndex)
                Case 0
                    Cursor = Cursors.WaitCursor
                    Dim _FrmDashboard As New FrmDashboard
                    If Not GetCurrentForm(_FrmDashboard) Then
                        _FrmDashboard.MdiParent = Me
                        _FrmDashboard.Show()
                    Else
                        _FrmDashboard.Dispose()
                    End If
                Case 1
                    Cursor = Cursors.WaitCursor
                    Dim _frmStockBalance As New frmStockBalance
                    If Not GetCurrentForm(_frmStockBalance) Then
                        _frmStockBalance.MdiParent = Me
                        _frmStockBalance.Show()
                    Else
                        _frmStockBalance.Dispose()
                    End If
                Case 2
                    Cursor = Cursors.WaitCursor
                    Dim _frmStockMovement As New frmStockMovement
                    If Not GetCurrentForm(_frmStockMovement) Then
                        _frmStockMovement.MdiParent = Me
                        _frmStockMovement.Show()
                    Else
                        _frmStockMovement.Dispose()
                    End If
                Case 3
                    Cursor = Cursors.WaitCursor
                    Dim _frmPrintBarcode As New FrmPrintBarcode
                    If Not GetCurrentForm(_frmPrintBarcode) Then
                        _frmPrintBarcode.MdiParent = Me
                        _frmPrintBarcode.Show()
                    Else
                        _frmPrintBarcode.Dispose()
                    End If
                Case 4
                    Cursor = Cursors.WaitCursor
                    Dim _frmImportExcelData As New frmImportExcelData
                    If Not GetCurrentForm(_frmImportExcelData) Then
                        _frmImportExcelData.MdiParent = Me
                        _frmImportExcelData.Show()
                    Else
                        _frmImportExcelData.Dispose()
                    End If
                Case 5
                    Cursor = Cursors.WaitCursor
                    Dim _frmReceive As New frmReceive
                    If Not GetCurrentForm(_frmReceive) Then
                        _frmReceive.MdiParent = Me
                        _frmReceive.Show()
                    Else
                        _frmReceive.Dispose()
                    End If
                Case 6
                    Cursor = Cursors.WaitCursor
                    Dim _frmReceiveInquiry As New frmReceiveInquiry
                    If Not GetCurrentForm(_frmReceiveInquiry) Then
                        _frmReceiveInquiry.MdiParent = Me
                        _frmReceiveInquiry.Show()
                    Else
                        _frmReceiveInquiry.Dispose()
                    End If
                Case 7
                    Cursor = Cursors.WaitCursor
                    Dim _frmIssue As New frmIssue
                    If Not GetCurrentForm(_frmIssue) Then
                        _frmIssue.MdiParent = Me
                        _frmIssue.Show()
                    Else
                        _frmIssue.Dispose()
                    End If
                Case 8
                    Cursor = Cursors.WaitCursor
                    Dim _frmIssueInquiry As New frmIssueInquiry
                    If Not GetCurrentForm(_frmIssueInquiry) Then
                        _frmIssueInquiry.MdiParent = Me
                        _frmIssueInquiry.Show()
                    Else
                        _frmIssueInquiry.Dispose()
                    End If
                Case 9
                    Cursor = Cursors.WaitCursor
                    Dim _frmAdjustment As New frmAdjustment
                    If Not GetCurrentForm(_frmAdjustment) Then
                        _frmAdjustment.MdiParent = Me
                        _frmAdjustment.Show()
                    Else
                        _frmAdjustment.Dispose()
                    End If
                Case 10
                    Cursor = Cursors.WaitCursor
                    Dim _frmAdjustmentInquiry As New frmAdjustmentInquiry
                    If Not GetCurrentForm(_frmAdjustmentInquiry) Then
                        _frmAdjustmentInquiry.MdiParent = Me
                        _frmAdjustmentInquiry.Show()
                    Else
                        _frmAdjustmentInquiry.Dispose()
                    End If

            End Select

        Catch ex As Exception
            ' As in the other routing methods, exceptions are dropped without a message, and only
            ' the cursor reset in Finally runs.
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
