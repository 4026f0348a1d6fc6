Imports System.Data.Entity
Imports System.Drawing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.Data

''' <summary>
''' Maintains user accounts in tbl_mas_Users through one form-wide DataEntities context. The form
''' starts in create mode with empty fields. A search dialog loads an existing user into the fields
''' and switches to update mode, and the save button inserts or updates according to that mode. The
''' mode is carried by txtUserCode.ReadOnly: False means insert and True means update.
''' InitialControlData sets the first state and BindingData the second. The chosen user group is
''' kept as its code in txtUserGroup.Tag while its name is shown as text, and on load
''' checkPermission applies the current user's rights for this form.
''' </summary>
Public Class frmMasterUser
    ''' <summary>
    ''' One context serves the searches, BindingData and the saves for the form's lifetime, so the
    ''' rows a search loads are the same tracked entities that SaveChanges writes back.
    ''' </summary>
    Dim m_context As New DataEntities
    Private bitmaps As New List(Of Bitmap)()

    ''' <summary>
    ''' Matches the permission row whose function ID equals this form's Name, with both sides
    ''' trimmed and upper-cased. For example, a stored ID of " FRMMASTERUSER " matches the form
    ''' frmMasterUser. Admins return before the lookup, so the modify panel keeps its designer
    ''' visibility for them.
    ''' </summary>
    Private Sub checkPermission()
        Try
            'ให้ admin ใช้งานได้ทุกฟังชั่น
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then
                Exit Sub
            End If

            Dim qryPer = From elem In SELRETORCurrentUserPerssmion
                         Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                         Select elem
            ' FirstOrDefault takes only the first matching row if several exist; with no row the
            ' form is closed.
            Dim obj = qryPer.FirstOrDefault
            If obj Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' The close happens during Load, after InitialControlData has already reset the
                ' fields.
                Me.Close()
            Else
                If obj.IsAccess = False Then
                    MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Me.Close()
                Else
                    ' Access without modify rights hides RadPanelModify but leaves the rest of the
                    ' form open.
                    If obj.IsModify = False Then
                        RadPanelModify.Visible = False
                    Else
                        RadPanelModify.Visible = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Both InitialControlData and checkPermission rethrow their errors, so any failure in them
    ''' ends up in this message box.
    ''' </summary>
    Private Sub frmMasterUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitialControlData()
            txtUserCode.Focus()
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form into create mode: the user code becomes editable and the label shows the
    ''' create caption. All text fields and the group Tag are cleared, and Active is checked by
    ''' default. Load, the New User button and BindingData (when a code is not found) all call this.
    ''' </summary>
    Private Sub InitialControlData()
        Try
            lblUserCode.Text = "ชื่อเข้าระบบ(สร้าง)"
            txtUserCode.ReadOnly = False

            txtUserGroup.Tag = Nothing
            txtUserGroup.Text = ""
            txtUserCode.Text = ""
            txtPassword.Text = ""
            txtFirstName.Text = ""
            txtLastName.Text = ""
            chkIsAcive.Checked = True


        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Lists every user in the shared search dialog with four columns. The group column reads
    ''' through the tbl_mas_UserGroups navigation path. The selection comes back as Object, so
    ''' UserCode is resolved late-bound at run time.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseProduct.Click
        Dim frm As New frmSearchData
        Dim lstFinfo As New List(Of FieldInfoSearch)
        Try
            Cursor.Current = Cursors.WaitCursor

            'set column data
            lstFinfo.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "UserCode", .FieldName = "UserCode", .HeaderText = "ชื่อเข้าระบบ", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 100, .IsVisible = True}))
            lstFinfo.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "FirstName", .FieldName = "FirstName", .HeaderText = "ชื่อจริง", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 130, .IsVisible = True}))
            lstFinfo.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "LastName", .FieldName = "LastName", .HeaderText = "นามสกุล", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 80, .IsVisible = True}))
            lstFinfo.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "tbl_mas_UserGroups.UserGroupName", .FieldName = "tbl_mas_UserGroups.UserGroupName", .HeaderText = "กลุ่มผู้ใช้งาน", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 80, .IsVisible = True}))
            frm.SelectColumn = lstFinfo
            ' ToList pulls all users through m_context, so each listed row becomes an entity
            ' tracked by the form's context.
            frm.ObjectDataSource = (From element In m_context.tbl_mas_Users Select element).ToList
            frm.FormCaption = "Search User"
            frm.StartPosition = FormStartPosition.CenterScreen
            If frm.ShowDialog() = DialogResult.OK Then
                Dim obj As Object = frm.ObjectSelected
                If obj Is Nothing Then Exit Sub
                BindingData(obj.UserCode)
                txtUserCode.ReadOnly = True
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Re-queries the context by code instead of using the search result, then switches to update
    ''' mode. The group code goes into Tag and the group name, read through navigation, into Text.
    ''' IsActive is nullable, and .Value throws when it holds Nothing; the caller receives that
    ''' error through the rethrow.
    ''' </summary>
    Private Sub BindingData(ByVal pUsreCode As String)
        Try
            Dim obj = (From element In m_context.tbl_mas_Users Where element.UserCode = pUsreCode Select element).FirstOrDefault

            If obj Is Nothing Then
                MessageBox.Show("ไม่พบข้อมูล", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                InitialControlData()
                Exit Sub
            End If

            lblUserCode.Text = "ชื่อเข้าระบบ(อัพเดต)"
            txtUserCode.ReadOnly = True
            txtUserCode.Text = obj.UserCode
            txtUserGroup.Tag = obj.UserGroup
            txtUserGroup.Text = obj.tbl_mas_UserGroups.UserGroupName
            txtPassword.Text = obj.Password
            txtFirstName.Text = obj.FirstName
            txtLastName.Text = obj.LastName
            chkIsAcive.Checked = obj.IsActive.Value

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Saving runs in this order: validate, confirm, pick insert or update from the mode, save,
    ''' then rebind. On failure, the catch below runs before the message is shown.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveUser.Click
        Cursor = Cursors.Default
        Try
            Dim isInsert As Boolean

            'Validate data
            If ValidateDataSave() = True Then Exit Sub

            If MessageBox.Show("คุณต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' The mode flag decides the path. After a user is picked in the search, ReadOnly is
            ' True and the existing row is updated; after New User it is False and a new row is
            ' inserted.
            isInsert = IIf(txtUserCode.ReadOnly = False, True, False)

            If isInsert Then
                Dim newData As New tbl_mas_Users
                newData.UserCode = txtUserCode.Text.Trim
                ' Tag holds the group code set by btnUserGroup_Click or BindingData, and
                ' ValidateDataSave has already rejected a Nothing Tag.
                newData.UserGroup = txtUserGroup.Tag.ToString
                newData.Password = txtPassword.Text.Trim
                newData.FirstName = txtFirstName.Text.Trim
                newData.LastName = txtLastName.Text.Trim
                newData.IsActive = chkIsAcive.Checked
                m_context.tbl_mas_Users.Add(newData)
                ' A duplicate code or a rejected row makes SaveChanges throw, which leaves the new
                ' entity in the Added state for the catch below.
                m_context.SaveChanges()
            Else
                ' In update mode the code box is read-only, so this lookup finds the row that
                ' BindingData loaded into the tracked context.
                Dim obj = (From element In m_context.tbl_mas_Users Where element.UserCode = txtUserCode.Text Select element).FirstOrDefault
                obj.UserGroup = txtUserGroup.Tag.ToString
                obj.Password = txtPassword.Text
                obj.FirstName = txtFirstName.Text
                obj.LastName = txtLastName.Text
                obj.IsActive = chkIsAcive.Checked
                m_context.SaveChanges()
            End If
            ' Rebinding refreshes the fields and leaves the form in update mode. A second save
            ' after an insert therefore updates the new row instead of inserting it again.
            BindingData(txtUserCode.Text)
            MessageBox.Show("บันทึกข้อมูลเรียบร้อย", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            ' A failed insert stays tracked as Added; detaching it lets the next save start clean
            ' while the user groups already loaded stay in the context.
            For Each entry In m_context.ChangeTracker.Entries.Where(Function(x) x.State = EntityState.Added).ToList
                entry.State = EntityState.Detached
            Next
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor = Cursors.Default

        End Try
    End Sub
    ''' <summary>
    ''' Returns True when saving must stop. It checks the code, the group Tag, the password, the
    ''' first name and the last name, in that order, and reports only the first gap. The text checks
    ''' compare with "" exactly, so a value of only spaces counts as filled.
    ''' </summary>
    Private Function ValidateDataSave() As Boolean
        Try
            If txtUserCode.Text = "" Then
                MessageBox.Show("ไม่พบข้อมูล User code.", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            End If

            If txtUserGroup.Tag Is Nothing Then
                MessageBox.Show("ไม่พบข้อมูล User Group.", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            End If

            If txtPassword.Text = "" Then
                MessageBox.Show("ไม่พบข้อมูล Password", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            End If

            If txtFirstName.Text = "" Then
                MessageBox.Show("ไม่พบข้อมูล First Name", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            End If

            If txtLastName.Text = "" Then
                MessageBox.Show("ไม่พบข้อมูล Last Name", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            End If

            Return False

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Releases a COM reference and forces a garbage collection in Finally whether or not the
    ''' release succeeds; a failure is rethrown. Setting obj to Nothing changes only this ByVal
    ''' local copy.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
            Throw ex
        Finally
            GC.Collect()
        End Try
    End Sub

    ''' <summary>
    ''' Shows all user groups in the shared search dialog. The second column is named UserCode but
    ''' is bound to UserGroupName.
    ''' </summary>
    Private Sub btnUserGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserGroup.Click
        Dim frm As New frmSearchData
        Dim lstFinfo As New List(Of FieldInfoSearch)
        Try
            Cursor.Current = Cursors.WaitCursor

            'set column data
            lstFinfo.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "UserGroupCode", .FieldName = "UserGroupCode", .HeaderText = "UserGroup Code", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 100, .IsVisible = True}))
            lstFinfo.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "UserCode", .FieldName = "UserGroupName", .HeaderText = "UserGroup Name", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            frm.SelectColumn = lstFinfo
            frm.ObjectDataSource = (From element In m_context.tbl_mas_UserGroups Select element).ToList
            frm.FormCaption = "Search User Group"
            frm.StartPosition = FormStartPosition.CenterScreen
            If frm.ShowDialog() = DialogResult.OK Then
                Dim obj As Object = frm.ObjectSelected
                If obj Is Nothing Then Exit Sub

                ' The name goes into Text and the code into Tag. ValidateDataSave and the save
                ' path rely on this pair.
                txtUserGroup.Text = obj.UserGroupName
                txtUserGroup.Tag = obj.UserGroupCode

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub txtUserGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserGroup.KeyPress
        Try
            ' Enter (character code 13) opens the group search with Nothing as sender and e. Any
            ' exception from this handler is swallowed.
            If Asc(e.KeyChar) = 13 Then
                btnUserGroup_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to create mode. Entities already loaded or saved stay tracked in m_context.
    ''' </summary>
    Private Sub btnNewUser_Click(sender As Object, e As EventArgs) Handles btnNewUser.Click
        Try
            InitialControlData()
            txtUserCode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
