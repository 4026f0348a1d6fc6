''' <summary>
''' Lets an operator pick a user and set, for each active permission function, whether that user may
''' access it or modify it, then stores those rights. On load the grid gets one row per active
''' function, in sequence order, with both flags unchecked. checkPermission then decides whether the
''' current operator may use the form and whether the modify panel shows. Browsing picks a user
''' through a search dialog, and BindingData lays that user's stored flags over the existing rows by
''' FunctionKey. Saving replaces the user's stored rows with one row per grid row inside one
''' transaction, and every query shares m_context.
''' </summary>
Public Class frmMasterUserPermission
    ''' <summary>
    ''' Shared by every query and by the save; the save's error handler replaces it, so later loads
    ''' and saves use the new context.
    ''' </summary>
    Dim m_context As New DataEntities
    Dim bitmaps As New List(Of Bitmap)

    ''' <summary>
    ''' An operator whose trimmed, upper-cased group equals g_usergroup_admin returns before any
    ''' lookup, so RadPanelModify visibility is left untouched. Other operators are matched by this
    ''' form's Name against FuntionID, both upper-cased and trimmed.
    ''' </summary>
    Private Sub checkPermission()
        Try
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then
                Return
            End If

            ' When several entries match, FirstOrDefault takes the first; no match at all leads to
            ' the warning and close below.
            Dim per = (From elem In SELRETORCurrentUserPerssmion
                       Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                       Select elem).FirstOrDefault

            If per Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ",
                 MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
            Else
                'no permission access
                If Not per.IsAccess Then
                    MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง",
                     MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Me.Close()
                Else

                    ' With access but no modify right the form still opens, but RadPanelModify is
                    ' hidden.
                    If Not per.IsModify Then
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

    Private Sub frmMasterUserPermission_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Try

            ' The fields and the grid are filled before checkPermission runs, so the grid is
            ' already built when the permission check closes the form.
            InitialControlData()
            LoadAllFunction()
            txtUserCode.Focus()

            checkPermission()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub LoadAllFunction()
        Try

            ' Each row keeps the function's ROWID in FunctionKey, and both BindingData and the
            ' save match that value against tbl_mas_PermissionUser.FunctionKey.
            Dim result = (From element In m_context.tbl_mas_PermissionFunction Where element.IsActive = True
                         Order By element.FunctionSeq Select element).ToList


            For Each f In result
                ' Rows are appended without clearing the grid; in this form only Load calls this
                ' method.
                Dim row = rgvDetails.Rows.AddNew
                row.Cells("FunctionKey").Value = f.ROWID
                row.Cells("FunctionID").Value = f.FuntionID
                row.Cells("FunctionGroup").Value = f.FunctionGroup
                row.Cells("Description").Value = f.Description
                row.Cells("IsAccess").Value = False
                row.Cells("IsModify").Value = False

            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Resets only the header fields and unlocks the user code box; grid flags keep their current
    ''' values.
    ''' </summary>
    Private Sub InitialControlData()
        Try

            lblUserCode.Text = "User Code"
            txtUserCode.ReadOnly = False
            txtUserCode.Text = ""
            txtFirstName.Text = ""
            txtLastName.Text = ""

        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowseProduct.Click
        Dim fs As New frmSearchData()
        Dim listFields As New List(Of FieldInfoSearch)

        Try

            Cursor.Current = Cursors.WaitCursor


            ' The FieldName values match the tbl_mas_Users properties UserCode, FirstName and
            ' LastName, which are set as the dialog's data source below.
            listFields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn() With {
                                                   .Name = "UserCode",
                                                   .FieldName = "UserCode",
                                                   .HeaderText = "User Code",
                                                   .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft,
                                                    .Width = 100, .IsVisible = True
                            }))

            listFields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn() With {
                                             .Name = "FirstName",
                                             .FieldName = "FirstName",
                                             .HeaderText = "FirstName",
                                             .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft,
                                              .Width = 130, .IsVisible = True
                      }))

            listFields.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn() With {
                                            .Name = "LastName",
                                            .FieldName = "LastName",
                                            .HeaderText = "LastName",
                                            .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft,
                                             .Width = 80, .IsVisible = True
                     }))

            fs.SelectColumn = listFields
            ' Every user is loaded, with no filter.
            fs.ObjectDataSource = (From element In m_context.tbl_mas_Users Select element).ToList
            fs.FormCaption = "Search User"
            fs.StartPosition = FormStartPosition.CenterScreen

            If fs.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The selection is read late-bound through .UserCode; Nothing means no row was
                ' chosen, and the form stays unchanged.
                Dim ele = fs.ObjectSelected

                If ele Is Nothing Then
                    Return
                End If

                BindingData(ele.UserCode)
                ' Locks the code once a user is picked; only InitialControlData unlocks it again.
                txtUserCode.ReadOnly = True

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub BindingData(pUsreCode As String)
        Try

            ' Matches the code exactly, with no trimming here; the save passes trimmed text, and
            ' browsing passes the stored code.
            Dim user = (From element In m_context.tbl_mas_Users Where element.UserCode = pUsreCode).FirstOrDefault

            If user Is Nothing Then
                MessageBox.Show("ไม่พบข้อมูล", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' An unknown code clears the header fields, but the grid keeps the flags it
                ' already shows.
                InitialControlData()
            Else
                lblUserCode.Text = "User Code"
                txtUserCode.Text = user.UserCode
                txtFirstName.Text = user.FirstName
                txtLastName.Text = user.LastName

                Dim per = (From element In m_context.tbl_mas_PermissionUser Where element.UserCode = pUsreCode).ToList

                ' Every row is reset to False first, so a row with no stored match shows
                ' unchecked. Example: stored FunctionKey 5 with IsAccess Nothing and IsModify True
                ' makes the row with key 5 show access unchecked and modify checked.
                For Each r As Telerik.WinControls.UI.GridViewRowInfo In rgvDetails.Rows

                    r.Cells("IsAccess").Value = False
                    r.Cells("IsModify").Value = False

                    For Each p In per
                        ' The cell holds an Object, so this comparison is late-bound; the inner
                        ' loop stops at the first stored row with the same key.
                        If r.Cells("FunctionKey").Value = p.FunctionKey Then
                            r.Cells("IsAccess").Value = p.IsAccess.GetValueOrDefault(False)
                            r.Cells("IsModify").Value = p.IsModify.GetValueOrDefault(False)
                            Exit For
                        End If
                    Next

                Next


            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub rgvDetails_ViewCellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles rgvDetails.ViewCellFormatting
        Try

            ' Row headers show 1-based numbers, so RowIndex 0 shows "1".
            If TypeOf e.CellElement Is Telerik.WinControls.UI.GridRowHeaderCellElement Then

                'do not show row indicator if this is a new row
                If e.CellElement.RowIndex <> -1 Then
                    e.CellElement.Text = (e.CellElement.RowIndex + 1).ToString()
                    e.CellElement.Image = Nothing
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnSavePermission_Click(sender As Object, e As EventArgs) Handles btnSavePermission.Click
        Try

            Cursor.Current = Cursors.WaitCursor

            ' A blank code stops the save before the confirmation is asked.
            If txtUserCode.Text.Trim = "" Then

                MessageBox.Show("ไม่พบข้อมูล User Code", "Not found usercode",
                              MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                Return
            End If


            ' Only No cancels; Yes is the default button.
            If MessageBox.Show("ต้องการบันทึกสิทธิการใช้งานโปรแกรม ใช่หรือไม่?", "ยืนยัน",
                                     MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                Return
            End If

            ' A typed code must belong to a user.
            Dim userCode As String = txtUserCode.Text.Trim
            If Not m_context.tbl_mas_Users.Any(Function(u) u.UserCode = userCode) Then
                MessageBox.Show("ไม่พบข้อมูล", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return
            End If

            ''clear previous data.
            Dim permission = (From elemnent In m_context.tbl_mas_PermissionUser Where elemnent.UserCode = txtUserCode.Text.Trim).ToList

            ' The deletes and the inserts are committed together, so a failed save leaves the
            ' stored rights as they were.
            Dim tx = m_context.Database.BeginTransaction()
            ' All of the user's stored rows are removed, and each removal is saved inside the open
            ' transaction.
            If permission.Count > 0 Then

                For Each p In permission
                    m_context.tbl_mas_PermissionUser.Remove(p)
                    m_context.SaveChanges()
                Next

            End If

            'insert permission.
            For Each r As Telerik.WinControls.UI.GridViewRowInfo In rgvDetails.Rows

                ' A row is written for every grid row, unchecked ones included, so after a save
                ' the user has a stored row for each listed function.
                Dim p As New tbl_mas_PermissionUser
                With p
                    .UserCode = txtUserCode.Text.Trim
                    .FunctionKey = r.Cells("FunctionKey").Value
                    .IsAccess = CBool(r.Cells("IsAccess").Value)
                    .IsModify = CBool(r.Cells("IsModify").Value)

                    ' Modify implies access: a row with access unchecked and modify checked is
                    ' stored with IsAccess True.
                    If p.IsModify.GetValueOrDefault(False) Then
                        .IsAccess = True
                    End If

                End With

                m_context.tbl_mas_PermissionUser.Add(p)
            Next

            m_context.SaveChanges()
            ' The commit runs only after the final SaveChanges succeeds; an exception before it
            ' skips the commit.
            tx.Commit()

            MessageBox.Show("User rule has been updated.", "Successfully",
                                     MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

            ' Reloading from the database shows what was stored, including any access flag forced
            ' on by modify.
            BindingData(txtUserCode.Text.Trim)

        Catch ex As Exception
            ' Disposing the context rolls back the open transaction; a fresh one lets the next
            ' save start clean.
            m_context.Dispose()
            m_context = New DataEntities
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub MasterTemplate_Click(sender As Object, e As EventArgs) Handles rgvDetails.Click

    End Sub
End Class
