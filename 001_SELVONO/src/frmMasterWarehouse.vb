' Maintains warehouse master records on one form: it shows one warehouse at a time, lets the user
' pick an existing one from a search dialog, and inserts or updates rows through the Entity
' Framework context held in m_context. Load clears the controls, binds g_current_warehouse, then
' runs the permission check, which may close the form or hide the modify panel.
' txtWarehouseCode.Tag holds the bound entity and marks edit mode; Nothing there means a new
' record. Saving runs validateDataSaved, asks for confirmation and calls saveSOData, then either
' hands the code back to a dialog caller or reloads and rebinds the saved row.
Imports System.Data.Entity.Core.Objects

Public Class frmMasterWarehouse
    ''' <summary>
    ''' One context serves browsing, validation and saving, so entities found in the search dialog
    ''' can be updated without attaching. It is replaced after New, after a failed save and after a
    ''' non-dialog save, so an entity bound earlier may belong to an older context.
    ''' </summary>
    Private m_context As New DataEntities
    Private m_currentDate As DateTime

    ''' <summary>
    ''' Nullable, so an unset value counts as not a dialog: Nothing = True gives Nothing, which an
    ''' If treats as false.
    ''' </summary>
    Public Property isOpenAsDialog As Boolean?
    ''' <summary>
    ''' Set to the saved warehouse code only when the form runs as a dialog and a save succeeds.
    ''' </summary>
    Public Property returnCodeDialog As String

#Region "CheckPermission"
    ''' <summary>
    ''' Users in the admin group skip every check. Anyone else needs a permission row whose function
    ''' ID matches this form's Name, compared trimmed and upper-cased. Without that row, or without
    ''' access, the form closes; IsModify then decides whether RadPanelModify is shown.
    ''' </summary>
    Private Sub checkPermission()
        Try

            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then
                Exit Sub
            End If

            '   Check Audit and Permission
            Dim q = From elem In SELRETORCurrentUserPerssmion
                    Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                    Select elem

            ' With duplicate rows for the same function, only the first match counts.
            Dim r As tbl_mas_PermissionUser = q.FirstOrDefault
            If r Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
            Else

                '   Check Permission For Accessing Menu
                If r.IsAccess = False Then
                    MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Me.Close()
                    Exit Sub
                End If


                ' A user with access but no modify right can still view and browse, but the panel
                ' is hidden.
                If r.IsModify = False Then
                    RadPanelModify.Visible = False
                Else
                    RadPanelModify.Visible = True
                End If

            End If
        Catch ex As Exception
            ' Rethrown so the caller's handler shows the message box.
            Throw ex
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Permission is checked last, after binding, so the panel visibility it sets is what the user
    ''' finally sees.
    ''' </summary>
    Private Sub frmMasterWarehouse_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = Cursors.WaitCursor

            '   Initial Data Control
            initialControl()

            ' In dialog mode the user cannot switch records; the caller gets back whatever code is
            ' saved here.
            If isOpenAsDialog = True Then
                btnBrowseSaleCD.Visible = False
            End If


            '   Bind Data ถ้ามีค่า g_current_warehouse ถูกส่งมาจากหน้า default
            BindingData(g_current_warehouse)


            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Resets the form to new-record state: no entity in Tag, editable code, active checked, and
    ''' "-" in both audit fields.
    ''' </summary>
    Private Sub initialControl()
        Try

            m_currentDate = Now
            lblShowAddNew.Visible = True


            ' A Nothing Tag is what makes validateDataSaved run its duplicate-code check.
            txtWarehouseCode.Tag = Nothing
            txtWarehouseCode.Text = ""
            txtWarehouseCode.Enabled = True
            txtWarehouseName.Text = ""
            txtAddress1.Text = ""
            txtAddress2.Text = ""
            txtProvince.Text = ""
            txtTelephone.Text = ""
            ' When the state actually changes, ToggleStateChanged fires and hides the cancelled
            ' label.
            chkActive.Checked = True
            txtReamark.Text = ""
            txtCreated.Text = "-"
            txtLastUpdated.Text = "-"

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' Offers three columns, with IsActive hidden, over every warehouse row, inactive ones
    ''' included. The chosen row is bound in edit mode.
    ''' </summary>
    Private Sub btnBrowseSaleCD_Click(sender As Object, e As EventArgs) Handles btnBrowseSaleCD.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frm As New frmSearchData

            Dim s As New List(Of FieldInfoSearch)
            '   Set Select Column To Display
            Cursor.Current = Cursors.WaitCursor

            s.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "WhouseCode", .FieldName = "WhouseCode", .HeaderText = "รหัสคลังสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = True}))
            s.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "WhouseName", .FieldName = "WhouseName", .HeaderText = "ชื่อคลังสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            s.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "สถานะ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))

            ' Loaded through m_context so the chosen entity is tracked by the same context
            ' saveSOData later saves.
            Dim r = (From element In m_context.tbl_mas_Warehouse
                     Select element).ToList

            frm.SelectColumn = s
            frm.ObjectDataSource = r
            frm.FormCaption = "ค้นหาคลังสินค้า"
            frm.StartPosition = FormStartPosition.CenterScreen

            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor


                Dim q As Object = frm.ObjectSelected

                If (Not q Is Nothing) Then
                    '   Bind Data To Control

                    BindingData(q)

                End If


            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Nothing resets the form to new-record state. Otherwise the entity is shown, the code is
    ''' locked and the entity is stored in Tag.
    ''' </summary>
    Private Sub BindingData(pObject As tbl_mas_Warehouse)
        Try
            If pObject Is Nothing Then
                initialControl()
            Else
                lblShowAddNew.Visible = False

                '   แก้ไข Code จะไม่อนุญาติ
                txtWarehouseCode.Enabled = False

                With pObject
                    txtWarehouseCode.Tag = pObject
                    txtWarehouseCode.Text = .WhouseCode
                    txtWarehouseName.Text = .WhouseName
                    txtAddress1.Text = .Address1
                    txtAddress2.Text = .Address2
                    txtProvince.Text = .Province
                    txtTelephone.Text = .Telephone
                    chkActive.Checked = .IsActive
                    txtReamark.Text = .Remark

                    ' For example, CreateBy "A1" shows as "A1 " followed by CreateDate converted
                    ' to text.
                    txtCreated.Text = .CreateBy & " " & .CreateDate
                    txtLastUpdated.Text = .LastUpdateBy & " " & .LastUpdateDate
                End With
            End If


        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' The cancelled label is shown whenever the box is unchecked; any error here is ignored.
    ''' </summary>
    Private Sub chkActive_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Try
            If chkActive.Checked = True Then
                lblDisplayCancelled.Visible = False
            Else
                lblDisplayCancelled.Visible = True
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnNewOrder_Click(sender As Object, e As EventArgs) Handles btnNewOrder.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            initialControl()

            ' A fresh context drops entities and pending changes from earlier browsing or failed
            ' saves.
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

            ' True means a check failed and its message has already been shown.
            If validateDataSaved() = True Then
                Exit Sub
            End If

            If MessageBox.Show("ต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' saveSOData catches its own errors and reports them through value and message.
            Dim result = saveSOData()


            If result.value = True Then
                MessageBox.Show(result.message, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

                ' Setting DialogResult closes the modal form and returns OK to the caller, which
                ' can read returnCodeDialog.
                If isOpenAsDialog = True Then
                    returnCodeDialog = result.Refer1Return
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    '   New Context
                    m_context = New DataEntities()
                    ' Re-reading through a new context shows the stored values, including the
                    ' audit fields just written.
                    Dim q = (From element In m_context.tbl_mas_Warehouse
                             Where element.WhouseCode = result.Refer1Return
                             Select element).FirstOrDefault

                    BindingData(q)
                    ' Keeps the global current warehouse in step when the saved warehouse is the
                    ' current one.
                    If q.WhouseCode = g_current_warehouse.WhouseCode Then g_current_warehouse = q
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
    ''' Runs in order: code present, name present, code not already taken (new records only), and a
    ''' deactivation that still leaves an active warehouse. It returns True at the first failure; if
    ''' every check passes it falls through and returns the Boolean default, False.
    ''' </summary>
    Private Function validateDataSaved() As Boolean
        Try
            If txtWarehouseCode.Text.Trim = "" Then

                MessageBox.Show("ไม่พบข้อมูล Code", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If


            If txtWarehouseName.Text.Trim = "" Then

                MessageBox.Show("ไม่พบข้อมูล Name", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If


            ' Only new records are checked, because in edit mode the code is locked to an existing
            ' row.
            If txtWarehouseCode.Tag Is Nothing Then
                Dim c As String = txtWarehouseCode.Text.Trim

                Dim q = (From element In m_context.tbl_mas_Warehouse
                         Where element.WhouseCode = c
                         Select element).FirstOrDefault

                If (Not q Is Nothing) Then
                    MessageBox.Show("Code นี้มีอยู่ในระบบอยู่แล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return True
                End If


            End If


            ' Example: the database holds A active and B inactive, and A is being unchecked.
            ' Active rows other than A number 0, so the save is refused.
            If chkActive.Checked = False Then
                Dim c As String = txtWarehouseCode.Text.Trim

                Dim q = (From element In m_context.tbl_mas_Warehouse
                         Where element.IsActive = True And element.WhouseCode <> c
                         Select element).ToList

                ' Deactivation is refused only when no other warehouse is active in the
                ' database. The count comes from saved rows, not from this edit.
                If q.Count = 0 Then
                    MessageBox.Show("ไม่อนุญาติให้ยกเลิกคลังสินค้านี้" & vbNewLine & "(เนื่องจากระบบจำเป็นต้องคลังสินค้าอย่างน้อย 1 คลัง)", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return True
                End If


            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Looks the row up by code, inserts it when absent, otherwise updates it in place. An update
    ''' never touches the code or the create fields. On success, Refer1Return carries the code for
    ''' rebinding or for the dialog caller.
    ''' </summary>
    Private Function saveSOData() As ResultReturn
        Dim rtn As New ResultReturn
        Try
            ' One timestamp serves both fields, so a new row's CreateDate equals its
            ' LastUpdateDate.
            Dim dtmNow As DateTime = Now
            ' Used as typed, without Trim, both for the lookup and as the new row's key, while
            ' validation compares the trimmed text.
            Dim pWarehouseCode As String = txtWarehouseCode.Text
            Dim q = (From element In m_context.tbl_mas_Warehouse
                     Where element.WhouseCode = pWarehouseCode
                     Select element).FirstOrDefault

            If q Is Nothing Then

                '   New Object
                q = New tbl_mas_Warehouse
                With q
                    .WhouseCode = pWarehouseCode
                    .WhouseName = txtWarehouseName.Text.Trim
                    .Address1 = txtAddress1.Text
                    .Address2 = txtAddress2.Text
                    .Province = txtProvince.Text
                    .Telephone = txtTelephone.Text
                    .Remark = txtReamark.Text.Trim
                    .IsActive = chkActive.Checked
                    .CreateDate = dtmNow
                    .CreateBy = SELRETORCurrentUser.UserCode
                    .LastUpdateDate = dtmNow
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.tbl_mas_Warehouse.Add(q)
                m_context.SaveChanges()
            Else

                '   Update Object
                With q
                    .WhouseName = txtWarehouseName.Text.Trim
                    .Address1 = txtAddress1.Text
                    .Address2 = txtAddress2.Text
                    .Province = txtProvince.Text
                    .Telephone = txtTelephone.Text
                    .Remark = txtReamark.Text.Trim
                    .IsActive = chkActive.Checked
                    .LastUpdateDate = dtmNow
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.SaveChanges()
            End If

            ' The message names the saved code; the caller shows it as the success message.
            rtn.message = "คลังสินค้า: " & q.WhouseCode & "  has been saved."
            rtn.value = True
            rtn.Refer1Return = q.WhouseCode
            Return rtn
        Catch ex As Exception
            ' A failed save leaves its entities tracked; a fresh context lets the next save start clean.
            m_context = New DataEntities()
            rtn.value = False
            rtn.message = ex.Message
            Return rtn
        End Try
    End Function

End Class
