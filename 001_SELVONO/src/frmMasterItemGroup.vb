' Maintains item group master records through a single entry form that starts in an "add new"
' state, lets the user pick an existing group from a search dialog, and saves it as an insert or
' an update. One Entity Framework context, m_context, serves the browse, the duplicate check and
' the save, and is replaced after clearing, after a successful non-dialog save and after a failed
' save. txtCode.Tag holds the loaded entity; Nothing there means a new record. On load the
' controls are reset first and then the current user's permission for this form's Name is checked.
' After a save, a dialog caller gets the saved code, while a standalone form reloads the record.
#Region "Imports"

Imports System.Data.Entity
Imports Telerik.WinControls.UI

#End Region

Public Class frmMasterItemGroup

#Region "Constructor"
    ''' <summary>
    ''' Shared by browse, validation and save, so entities loaded by the search stay tracked and the
    ''' save's lookup returns the same instance it then modifies.
    ''' </summary>
    Private m_context As DataEntities = New DataEntities
#End Region

#Region "Varible"

    Private m_currentDate As Date
    ''' <summary>
    ''' Nullable; an If test treats Nothing the same as False. When True, the browse button is
    ''' hidden and a successful save sets returnCodeDialog and closes the form with DialogResult OK.
    ''' </summary>
    Public Property isOpenAsDialog As Boolean?
    Public Property returnCodeDialog As String

#End Region

#Region "Check Permission"

    ''' <summary>
    ''' Admin users skip every check. Otherwise the first permission row whose function ID matches
    ''' this form's Name, compared trimmed and upper-cased, decides the outcome: a missing row or
    ''' IsAccess False closes the form, and IsModify shows or hides the modify panel.
    ''' </summary>
    Private Sub checkPermission()
        Try
            ' Only the user's group is trimmed and upper-cased, so g_usergroup_admin must already
            ' be upper-case with no spaces to match.
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then
                Exit Sub
            End If

            Dim PersmissionUser = SELRETORCurrentUserPerssmion.Where(Function(elem) elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim).Select(Function(elem) elem).FirstOrDefault
            If PersmissionUser Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
                Exit Sub
            End If

            If PersmissionUser.IsAccess = False Then
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
                Exit Sub
            End If

            If PersmissionUser.IsModify = False Then
                RadPanelModify.Visible = False
            Else
                RadPanelModify.Visible = True
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Form Event"

    ''' <summary>
    ''' initialControl runs before checkPermission, so the controls are reset even when the
    ''' permission check closes the form during Load. An exception from either call is shown in a
    ''' message box.
    ''' </summary>
    Private Sub frmMasterItemGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            initialControl()
            If isOpenAsDialog Then btnBrowseSaleCD.Visible = False
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form into "add new" mode. Clearing txtCode.Tag is what makes validateDataSaved run
    ''' the duplicate-code check and lets the code box be edited again.
    ''' </summary>
    Private Sub initialControl()
        Try
            m_currentDate = Now
            lblShowAddNew.Visible = True

            txtCode.Tag = Nothing
            txtCode.Text = ""
            txtCode.Enabled = True
            txtName.Text = ""
            chkActive.Checked = True
            txtReamark.Text = ""
            txtCreated.Text = "-"
            txtLastUpdated.Text = "-"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Opens the generic search dialog over every item group, with the status column hidden. The
    ''' selected object is cast to tbl_mas_ItemGroup and bound, and a cast failure lands in the
    ''' error message box.
    ''' </summary>
    Private Sub btnBrowseSaleCD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseSaleCD.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frmSearch As New frmSearchData
            Dim searchObject As List(Of FieldInfoSearch) = New List(Of FieldInfoSearch)

            Cursor.Current = Cursors.WaitCursor
            searchObject.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "ItemGroupCode", .FieldName = "ItemGroupCode", .HeaderText = "รหัสประเภทสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = True}))
            searchObject.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "Desciption", .FieldName = "Desciption", .HeaderText = "ชื่อประเภทสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            searchObject.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "สถานะ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))

            ' Loads the whole table through m_context, including inactive groups, so the chosen
            ' entity is tracked by the same context that saveSOData later queries.
            Dim dtSrcItem = m_context.tbl_mas_ItemGroup.Select(Function(element) element).ToList
            frmSearch.SelectColumn = searchObject
            frmSearch.ObjectDataSource = dtSrcItem
            frmSearch.FormCaption = "ค้นหาประเภทสินค้า"
            frmSearch.StartPosition = FormStartPosition.CenterScreen
            Dim SELRETORSearchResult = frmSearch.ShowDialog()


            If SELRETORSearchResult = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor
                Dim objSelect = frmSearch.ObjectSelected
                If objSelect IsNot Nothing Then BindingData(CType(objSelect, tbl_mas_ItemGroup))
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Nothing resets the form to "add new". Otherwise the form switches to edit mode, locking the
    ''' code and storing the entity in Tag.
    ''' </summary>
    Private Sub BindingData(ByVal pObject As tbl_mas_ItemGroup)
        Try

            If pObject Is Nothing Then
                initialControl()
                Exit Sub
            End If

            With pObject
                lblShowAddNew.Visible = False
                txtCode.Enabled = False
                txtCode.Tag = pObject
                txtCode.Text = .ItemGroupCode
                txtName.Text = .Desciption
                ' Setting Checked raises chkActive_ToggleStateChanged, which updates the cancelled
                ' label to match.
                chkActive.Checked = .IsActive
                txtReamark.Text = .Remark
                ' Creator and date are joined with one space, and the date is shown in its default
                ' string form.
                txtCreated.Text = .CreateBy & " " & .CreateDate
                txtLastUpdated.Text = .LastUpdateBy & " " & .LastUpdateDate
            End With


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The cancelled label is visible exactly when the checkbox is unchecked. Any exception here is
    ''' ignored.
    ''' </summary>
    Private Sub chkActive_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Try
            If chkActive.Checked Then
                lblDisplayCancelled.Visible = False
            Else
                lblDisplayCancelled.Visible = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnNewOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewOrder.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            initialControl()
            ' Replacing the context drops entities tracked by earlier browses, so the next save
            ' looks the code up fresh.
            m_context = New DataEntities
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnSaveOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveOrder.Click
        Try
            Dim rs As ResultReturn
            Cursor.Current = Cursors.WaitCursor

            ' validateDataSaved returns True when a problem was found and already reported, so
            ' True aborts the save.
            If validateDataSaved() = True Then Exit Sub

            If MessageBox.Show("ต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Exit Sub

            ' saveSOData catches its own exceptions, so a failure comes back as rs.value False
            ' with the exception message.
            rs = saveSOData()

            If rs.value Then
                MessageBox.Show(rs.message, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                If isOpenAsDialog Then
                    returnCodeDialog = rs.Refer1Return
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    'Clear Context
                    m_context = New DataEntities
                    ' Re-reads the saved row by its code in a new context so the audit fields show
                    ' the stored values. If the row is not found, BindingData resets the form.
                    Dim objData = m_context.tbl_mas_ItemGroup.Where(Function(element) element.ItemGroupCode = rs.Refer1Return).Select(Function(element) element).FirstOrDefault
                    BindingData(objData)
                End If

            Else
                MessageBox.Show(rs.message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Returns True to block the save, checking in order an empty code, an empty name and, for new
    ''' records only, an existing code. If no check fails, the function ends without a Return and
    ''' yields False.
    ''' </summary>
    Private Function validateDataSaved() As Boolean
        Try

            If txtCode.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Code", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            End If

            If txtName.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Name", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            End If


            ' Edit mode skips the duplicate check because the locked code is the record's own.
            If txtCode.Tag Is Nothing Then
                If m_context.tbl_mas_ItemGroup.Where(Function(element) element.ItemGroupCode = txtCode.Text.Trim).Select(Function(element) element).FirstOrDefault IsNot Nothing Then
                    MessageBox.Show("Code นี้มีอยู่ในระบบอยู่แล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Return True
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try



    End Function
#End Region

#Region "Save Data"

    ''' <summary>
    ''' Upserts by the trimmed code. A new row gets the same timestamp and user for both the create
    ''' and last-update fields, while an update changes only the description, remark, active flag
    ''' and last-update fields and leaves the creation fields as they were.
    ''' </summary>
    Private Function saveSOData() As ResultReturn

        Dim rs As New ResultReturn
        Try

            Dim dtDataSaved As tbl_mas_ItemGroup
            Dim dtDateNow = Now
            Dim groupCode As String = txtCode.Text.Trim

            ' This lookup uses the trimmed code text, as the duplicate check does.
            dtDataSaved = m_context.tbl_mas_ItemGroup.Where(Function(element) element.ItemGroupCode = groupCode).Select(Function(element) element).FirstOrDefault
            ' Only a missing code leads to an insert. In edit mode the locked code finds the
            ' existing tracked row, so that row is updated in place.
            If dtDataSaved Is Nothing Then
                dtDataSaved = New tbl_mas_ItemGroup
                With dtDataSaved
                    .ItemGroupCode = groupCode
                    .Desciption = txtName.Text.Trim
                    .Remark = txtReamark.Text.Trim
                    .IsActive = chkActive.Checked
                    .CreateDate = dtDateNow
                    .CreateBy = SELRETORCurrentUser.UserCode
                    .LastUpdateDate = dtDateNow
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.tbl_mas_ItemGroup.Add(dtDataSaved)
                m_context.SaveChanges()
            Else
                With dtDataSaved
                    .Desciption = txtName.Text.Trim
                    .Remark = txtReamark.Text.Trim
                    .IsActive = chkActive.Checked
                    .LastUpdateDate = dtDateNow
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.SaveChanges()
            End If

            ' Refer1Return carries the saved code back to btnSaveOrder_Click, which uses it as the
            ' dialog result or to reload the record.
            rs.message = "กลุ่มสินค้า: " & dtDataSaved.ItemGroupCode & "  has been saved."
            rs.value = True
            rs.Refer1Return = dtDataSaved.ItemGroupCode
            Return rs
        Catch ex As Exception
            ' A failed save leaves its entities tracked; a fresh context lets the next save start clean.
            m_context = New DataEntities
            ' The failure is reported through the result rather than thrown, and the caller shows
            ' the message as a warning.
            rs.value = False
            rs.message = ex.Message
            Return rs
        End Try
    End Function

#End Region

End Class
