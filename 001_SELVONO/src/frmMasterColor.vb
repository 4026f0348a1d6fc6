Imports Telerik.WinControls.UI

''' <summary>
''' Adds or edits one colour record. A Nothing Tag on txtColorCode means a new colour: the code can
''' be typed and is checked for duplicates. After a pick from the search, the code is locked and the
''' save updates that record. In dialog mode the saved code is handed back through returnCodeDialog.
''' </summary>
Public Class frmMasterColor

    ''' <summary>
    ''' The context is replaced on New and after each standalone save, so later reads come from the
    ''' database rather than from entities tracked earlier.
    ''' </summary>
    Private m_context As New DataEntities

    ''' <summary>
    ''' Set by a caller that shows this screen with ShowDialog to add a colour (frmMasterItem).
    ''' </summary>
    Public Property isOpenAsDialog As Boolean?
    ''' <summary>
    ''' The ColorCode saved in dialog mode, read by the caller after DialogResult.OK.
    ''' </summary>
    Public Property returnCodeDialog As String

    Private Sub checkPermission()
        Try
            ' Users in the admin group skip the permission check and keep the edit panel.
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then Exit Sub
            Dim objPermission As tbl_mas_PermissionUser = (From elem In SELRETORCurrentUserPerssmion
                                                           Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                                                           Select elem).FirstOrDefault
            If objPermission Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' Return after Close keeps the checks below from running on a closing form.
                Me.Close()
                Return
            End If
            If objPermission.IsAccess = False Then
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
                Return
            End If
            If objPermission.IsModify = False Then
                ' Without modify rights the edit panel is hidden, so the user can browse but
                ' cannot save.
                Me.RadPanelModify.Visible = False
            Else
                Me.RadPanelModify.Visible = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub frmMasterColor_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            initialControl()
            ' A Nothing isOpenAsDialog counts as False here. In dialog mode the browse button is
            ' hidden, so only the colour being entered can be saved.
            If isOpenAsDialog Then Me.btnBrowseSaleCD.Visible = False
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub initialControl()
        Try
            Me.lblShowAddNew.Visible = True
            ' Clearing Tag marks the screen as a new colour, which turns on the duplicate-code
            ' check in validateDataSaved.
            Me.txtColorCode.Tag = Nothing
            Me.txtColorCode.Text = ""
            Me.txtColorCode.Enabled = True
            Me.txtColorName.Text = ""
            Me.chkActive.Checked = True
            Me.txtReamark.Text = ""
            Me.txtCreated.Text = "-"
            Me.txtLastUpdated.Text = "-"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub btnBrowseSaleCD_Click(sender As Object, e As EventArgs) Handles btnBrowseSaleCD.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frmSearch As New frmSearchData
            Dim SelectColumn As New List(Of FieldInfoSearch)
            SelectColumn.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "ColorCode", .FieldName = "ColorCode", .HeaderText = "รหัสสี", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = True}))
            SelectColumn.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "ColorName", .FieldName = "ColorName", .HeaderText = "ชื่อสี", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            SelectColumn.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "สถานะ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))
            frmSearch.SelectColumn = SelectColumn
            ' Every colour, inactive ones included, goes to the search; the IsActive column is
            ' hidden but present.
            frmSearch.ObjectDataSource = m_context.tbl_mas_Color.ToList()
            frmSearch.FormCaption = "ค้นหาสี"
            frmSearch.StartPosition = FormStartPosition.CenterScreen
            If frmSearch.ShowDialog() = DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor
                If frmSearch.ObjectSelected IsNot Nothing Then BindingData(frmSearch.ObjectSelected)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub BindingData(ByVal pObject As tbl_mas_Color)
        Try
            If pObject Is Nothing Then
                initialControl()
                Return
            End If
            Me.lblShowAddNew.Visible = False
            ' Locking the code fixes which record saveSOData will update.
            Me.txtColorCode.Enabled = False
            With pObject
                ' A non-Nothing Tag marks an existing colour, so the duplicate-code check is
                ' skipped on save.
                Me.txtColorCode.Tag = pObject
                Me.txtColorCode.Text = .ColorCode
                Me.txtColorName.Text = .ColorName
                Me.chkActive.Checked = .IsActive
                Me.txtReamark.Text = .Remark
                ' Date values are joined into text in the current culture's format.
                Me.txtCreated.Text = .CreateBy & " " & .CreateDate
                Me.txtLastUpdated.Text = .LastUpdateBy & " " & .LastUpdateDate
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub chkActive_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Try
            ' The cancelled label shows whenever the active box is cleared, whether by the user or
            ' by loading a record.
            Me.lblDisplayCancelled.Visible = Not Me.chkActive.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNewOrder_Click(sender As Object, e As EventArgs) Handles btnNewOrder.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            initialControl()
            ' A fresh context drops whatever the previous record left tracked.
            m_context = New DataEntities
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnSaveOrder_Click(sender As Object, e As EventArgs) Handles btnSaveOrder.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' validateDataSaved returns True to stop the save.
            If validateDataSaved() Then Exit Sub

            If MessageBox.Show("ต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Dim result As ResultReturn = saveSOData()
            If result.value Then
                MessageBox.Show(result.message, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                If isOpenAsDialog Then
                    ' In dialog mode the saved code is handed back and the form closes with OK.
                    returnCodeDialog = result.Refer1Return
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    m_context = New DataEntities
                    ' The saved colour is reloaded through a new context, so the created and
                    ' updated stamps shown are the stored ones.
                    BindingData(m_context.tbl_mas_Color.Where(Function(element) element.ColorCode = result.Refer1Return).FirstOrDefault)
                End If
            Else
                MessageBox.Show(result.message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the input must not be saved.
    ''' </summary>
    Private Function validateDataSaved() As Boolean
        Try
            If Me.txtColorCode.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Code", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If
            If Me.txtColorName.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Name", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If
            If Me.txtColorCode.Tag Is Nothing Then
                Dim colorCode As String = Me.txtColorCode.Text.Trim
                ' Duplicates are checked only for a new colour; an existing one is simply updated
                ' by its code.
                If m_context.tbl_mas_Color.Where(Function(element) element.ColorCode = colorCode).FirstOrDefault IsNot Nothing Then
                    MessageBox.Show("Code นี้มีอยู่ในระบบอยู่แล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return True
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function saveSOData() As ResultReturn
        Dim result As New ResultReturn
        Try
            Dim CurrentDate As Date = Now
            Dim colorCode As String = Me.txtColorCode.Text.Trim
            ' The colour is found again by its code, so the same method both inserts a new colour
            ' and updates an existing one.
            Dim objColor As tbl_mas_Color = m_context.tbl_mas_Color.Where(Function(element) element.ColorCode = colorCode).FirstOrDefault
            If objColor Is Nothing Then
                ' The create stamps are set only when inserting; an update keeps the original
                ' ones.
                objColor = New tbl_mas_Color With {.ColorCode = colorCode, .CreateDate = CurrentDate, .CreateBy = SELRETORCurrentUser.UserCode}
                m_context.tbl_mas_Color.Add(objColor)
            End If
            With objColor
                .ColorName = Me.txtColorName.Text.Trim
                .Remark = Me.txtReamark.Text.Trim
                .IsActive = Me.chkActive.Checked
                ' Both the update stamps and the other fields are written on insert and on update
                ' alike.
                .LastUpdateDate = CurrentDate
                .LastUpdateBy = SELRETORCurrentUser.UserCode
            End With
            m_context.SaveChanges()

            result.message = "สี: " & objColor.ColorCode & "  has been saved."
            result.value = True
            result.Refer1Return = objColor.ColorCode
            Return result
        Catch ex As Exception
            ' Errors are not thrown; the caller shows the message as a warning and keeps the
            ' screen as it is.
            result.value = False
            result.message = ex.Message
            Return result
        End Try
    End Function

End Class
