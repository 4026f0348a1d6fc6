Imports Telerik.WinControls.UI

Public Class frmMasterSupplier
    ''' <summary>
    ''' Context shared by the search, the duplicate check and the save. btnNewOrder and a successful
    ''' save replace it, so a supplier shown after either of them comes from the new context.
    ''' </summary>
    Private m_context As New DataEntities

    Private Sub checkPermission()
        Try
            ' Users of the admin group skip every check below, so RadPanelModify keeps whatever
            ' visibility it already had. The group is compared after upper-casing and trimming.
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then Exit Sub
            ' The permission row is found by matching its function ID to this form's Name, both
            ' upper-cased and trimmed, so the form's Name is the key. If several rows match, the
            ' first is used.
            Dim r As tbl_mas_PermissionUser = (From elem In SELRETORCurrentUserPerssmion
                                               Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                                               Select elem).FirstOrDefault
            ' When no row exists for this form, the user is told and the form closes. Because this
            ' runs inside the Load handler, the form closes from within its own loading.
            If r Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
                Exit Sub
            End If
            ' A row that denies access closes the form in the same way.
            If r.IsAccess = False Then
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
                Exit Sub
            End If
            ' With access but no modify right, the form stays open but RadPanelModify is hidden.
            If r.IsModify = False Then
                RadPanelModify.Visible = False
            Else
                RadPanelModify.Visible = True
            End If
        Catch ex As Exception
            ' Rethrown to frmMasterSupplier_Load, which shows the message.
            Throw ex
        End Try
    End Sub

    Private Sub frmMasterSupplier_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The fields are reset to add-new mode first. checkPermission may then close the form
            ' or hide RadPanelModify.
            initialControl()
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form in add-new mode: every text box is emptied, the code box is editable, the
    ''' record is marked active and the audit boxes show "-".
    ''' </summary>
    Private Sub initialControl()
        Try
            lblShowAddNew.Visible = True
            ' A Nothing Tag is the add-new marker. validateDataSaved checks for a duplicate code
            ' only in that case, and BindingData stores the loaded supplier here.
            txtSupplierCode.Tag = Nothing
            txtSupplierCode.Text = ""
            txtSupplierCode.Enabled = True
            txtSupplierName.Text = ""
            txtAddress1.Text = ""
            txtAddress2.Text = ""
            txtPostalCode.Text = ""
            txtTelephone.Text = ""
            txtMobile.Text = ""
            txtEmail.Text = ""
            txtContactName.Text = ""
            txtTaxID.Text = ""
            txtBranchName.Text = ""
            ' Setting Checked raises ToggleStateChanged when the state changes, which hides
            ' lblDisplayCancelled.
            chkActive.Checked = True
            txtReamark.Text = ""
            txtCreated.Text = "-"
            txtLastUpdated.Text = "-"
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens frmSearchData over every supplier. On OK with a selection, it loads that supplier into
    ''' the form for editing.
    ''' </summary>
    Private Sub btnBrowseSaleCD_Click(sender As Object, e As EventArgs) Handles btnBrowseSaleCD.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frm As New frmSearchData
            Dim s As New List(Of FieldInfoSearch)
            s.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "SupplierCode", .FieldName = "SupplierCode", .HeaderText = "รหัสผู้จำหน่าย", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = True}))
            s.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "SupplierName", .FieldName = "SupplierName", .HeaderText = "ชื่อผู้จำหน่าย", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            ' IsActive is passed as a column but hidden, so the list shows active and inactive
            ' suppliers alike.
            s.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "สถานะ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))
            frm.SelectColumn = s
            ' ToList reads every supplier row through m_context, with no IsActive filter.
            ' saveSOData's lookup by code in the same context therefore reaches the same supplier.
            frm.ObjectDataSource = (From element In m_context.tbl_mas_Supplier Select element).ToList
            frm.FormCaption = "ค้นหาผู้จำหน่าย"
            frm.StartPosition = FormStartPosition.CenterScreen
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor
                ' Cancel, or OK with nothing selected, leaves the form as it was.
                If frm.ObjectSelected IsNot Nothing Then BindingData(frm.ObjectSelected)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Shows a supplier for editing. When given Nothing, it resets to add-new mode instead; this
    ''' happens when btnSaveOrder_Click's reload finds no row.
    ''' </summary>
    Private Sub BindingData(pObject As tbl_mas_Supplier)
        Try
            If pObject Is Nothing Then
                initialControl()
                Exit Sub
            End If
            lblShowAddNew.Visible = False
            ' The code is locked in edit mode because saveSOData finds the row to update by the
            ' code in this box.
            txtSupplierCode.Enabled = False
            With pObject
                ' A non-Nothing Tag switches off validateDataSaved's duplicate check.
                txtSupplierCode.Tag = pObject
                txtSupplierCode.Text = .SupplierCode
                txtSupplierName.Text = .SupplierName
                txtAddress1.Text = .Address1
                txtAddress2.Text = .Address2
                txtPostalCode.Text = .PostalCode
                txtTelephone.Text = .Telephone
                txtMobile.Text = .Mobile
                txtEmail.Text = .Email
                txtContactName.Text = .ContactName
                txtTaxID.Text = .TaxID
                txtBranchName.Text = .BranchName
                chkActive.Checked = .IsActive
                txtReamark.Text = .Remark
                ' VB's & turns Nothing into empty text, so a missing user or date leaves only the
                ' other part. The date is formatted with the current culture.
                txtCreated.Text = .CreateBy & " " & .CreateDate
                txtLastUpdated.Text = .LastUpdateBy & " " & .LastUpdateDate
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub chkActive_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Try
            ' The label is shown while the supplier is marked inactive. Any error here is ignored.
            lblDisplayCancelled.Visible = Not chkActive.Checked
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNewOrder_Click(sender As Object, e As EventArgs) Handles btnNewOrder.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            initialControl()
            ' A fresh context drops everything the old one had loaded, so the next search reads
            ' the stored data again.
            m_context = New DataEntities()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnSaveOrder_Click(sender As Object, e As EventArgs) Handles btnSaveOrder.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' validateDataSaved returns True on invalid input and has already shown its own
            ' message, so True stops the save here.
            If validateDataSaved() = True Then Exit Sub

            If MessageBox.Show("ต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' saveSOData catches its own errors and reports them in the result instead of
            ' throwing, so failures land in the Else branch below.
            Dim result = saveSOData()
            If result.value = True Then
                MessageBox.Show(result.message, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' After saving, a new context is made and the supplier is read back by the code in
                ' Refer1Return. The form then shows the stored values with their audit stamps, and
                ' a new supplier moves to edit mode.
                m_context = New DataEntities()
                BindingData((From element In m_context.tbl_mas_Supplier Where element.SupplierCode = result.Refer1Return Select element).FirstOrDefault)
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
    ''' Returns True when the input is invalid and saving must stop.
    ''' </summary>
    Private Function validateDataSaved() As Boolean
        ' Valid input reaches End Function with no Return, so the function gives Boolean's
        ' default, False, and the save goes on.
        Try
            ' Code and name are required, and a box holding only spaces counts as empty.
            If txtSupplierCode.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Code", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If
            If txtSupplierName.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Name", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If
            ' The trimmed code is looked up only in add-new mode, and an existing row means the
            ' code is taken. In edit mode the code box is disabled, so the code cannot change.
            If txtSupplierCode.Tag Is Nothing Then
                Dim c As String = txtSupplierCode.Text.Trim
                If (From element In m_context.tbl_mas_Supplier Where element.SupplierCode = c Select element).FirstOrDefault IsNot Nothing Then
                    MessageBox.Show("Code นี้มีอยู่ในระบบอยู่แล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return True
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Inserts or updates the supplier whose code is in txtSupplierCode. The row is looked up by
    ''' trimmed code and created, with its creation stamp, only when missing. Then every editable
    ''' field and the update stamp are written and saved.
    ''' </summary>
    Private Function saveSOData() As ResultReturn
        Dim rtn As New ResultReturn
        Try
            ' One timestamp serves as both CreateDate and LastUpdateDate for a new supplier.
            Dim dtmNow As DateTime = Now
            Dim pSupplierCode As String = txtSupplierCode.Text.Trim
            Dim q = (From element In m_context.tbl_mas_Supplier Where element.SupplierCode = pSupplierCode Select element).FirstOrDefault
            If q Is Nothing Then
                q = New tbl_mas_Supplier With {.SupplierCode = pSupplierCode, .CreateDate = dtmNow, .CreateBy = SELRETORCurrentUser.UserCode}
                m_context.tbl_mas_Supplier.Add(q)
            End If
            With q
                ' Name and remark are stored trimmed. The other text fields are stored exactly as
                ' typed.
                .SupplierName = txtSupplierName.Text.Trim
                .Address1 = txtAddress1.Text
                .Address2 = txtAddress2.Text
                .PostalCode = txtPostalCode.Text
                .Telephone = txtTelephone.Text
                .Mobile = txtMobile.Text
                .Email = txtEmail.Text
                .ContactName = txtContactName.Text
                .TaxID = txtTaxID.Text
                .BranchName = txtBranchName.Text
                .Remark = txtReamark.Text.Trim
                .IsActive = chkActive.Checked
                .LastUpdateDate = dtmNow
                .LastUpdateBy = SELRETORCurrentUser.UserCode
            End With
            m_context.SaveChanges()

            ' Refer1Return carries the code back so btnSaveOrder_Click can reload the saved row.
            rtn.message = "ผู้จำหน่าย: " & q.SupplierCode & "  has been saved."
            rtn.value = True
            rtn.Refer1Return = q.SupplierCode
            Return rtn
        Catch ex As Exception
            ' Any failure, including one from SaveChanges, becomes value False with the
            ' exception's message.
            rtn.value = False
            rtn.message = ex.Message
            Return rtn
        End Try
    End Function

End Class
