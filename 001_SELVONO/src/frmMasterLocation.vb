' Maintains the storage locations of the current warehouse on one form. The user can start a blank
' entry, pick an existing location from a search dialog, or save the fields shown. Whether the
' form is editing or creating depends on txtLocationCode.Tag, which BindingData fills and
' initialControl clears. Saving runs validateDataSaved, asks for confirmation, then calls
' saveSOData on the shared m_context. After that the form either returns the saved code to the
' caller in dialog mode or reloads the record for further editing.
Imports SELVONO.modUtils
Imports System.Data.Entity
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports System.Drawing
Imports System.Data.SqlClient
Public Class frmMasterLocation

    ''' <summary>
    ''' Shared Entity Framework context for browsing, validation and saving; it is replaced after a
    ''' blank reset and after each non-dialog save, so entities bound earlier stop being tracked by
    ''' it.
    ''' </summary>
    Private m_context As New DataEntities
    Private m_currentDate As Date

    ''' <summary>
    ''' When True, the form acts as a picker: the browse button is hidden, and a successful save
    ''' hands the location code back through returnCodeDialog and closes the form.
    ''' </summary>
    Property isOpenAsDialog As Boolean?
    Property returnCodeDialog As String

#Region "Permission"
    ''' <summary>
    ''' Users in the admin group skip every check; everyone else needs a permission row whose
    ''' function ID matches this form's Name, trimmed and upper-cased.
    ''' </summary>
    Private Sub checkPermission()
        Try

            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then Return

            Dim qPermission = (From elem In SELRETORCurrentUserPerssmion
                               Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                               Select elem).FirstOrDefault

            ' Both the missing-row case and the no-access case close the form from inside Load, so
            ' the user sees only the message.
            If qPermission Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
            Else
                If qPermission.IsAccess = False Then
                    MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Me.Close()
                Else
                    ' IsModify only toggles the edit panel; the form still opens read-only for
                    ' users who have access without modify rights.
                    If qPermission.IsModify = False Then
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
#End Region

    Private Sub frmMasterLocation_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            Cursor.Current = Cursors.WaitCursor

            initialControl()
            lblCurrentWarehouse.Text = "(" & g_current_warehouse.WhouseCode & ") " & g_current_warehouse.WhouseName

            ' The search button is hidden in dialog mode so the caller's flow stays on creating or
            ' editing one location.
            If isOpenAsDialog.GetValueOrDefault(False) Then
                btnBrowseLocation.Visible = False
            End If

            ' Runs after the controls are reset, so the panel visibility it sets is the state that
            ' remains.
            checkPermission()


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Puts the form into new-record mode: the label for new entries shows, the code box is
    ''' editable, Active defaults to checked and the audit fields show "-".
    ''' </summary>
    Private Sub initialControl()
        Try
            m_currentDate = Now()

            lblShowAddNew.Visible = True

            ' Clearing Tag is what marks the entry as new for validateDataSaved's duplicate check.
            txtLocationCode.Tag = Nothing
            txtLocationCode.Text = ""
            txtLocationCode.Enabled = True

            txtLocationName.Text = ""

            chkActive.Checked = True
            chkDefaultLocation.Checked = False

            txtReamark.Text = ""

            txtCreated.Text = "-"
            txtLastUpdated.Text = "-"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Lists every location of the current warehouse, active or not, in the generic search form,
    ''' and binds whichever row the user confirms.
    ''' </summary>
    Private Sub btnBrowseLocation_Click(sender As Object, e As EventArgs) Handles btnBrowseLocation.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            Dim frm As New frmSearchData
            Dim lst As New List(Of FieldInfoSearch)

            Cursor.Current = Cursors.WaitCursor

            lst.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "LocationCode", .FieldName = "LocationCode", .HeaderText = "รหัสที่จัดเก็บ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
            lst.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "LocationName", .FieldName = "LocationName", .HeaderText = "ชื่อที่จัดเก็บ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            ' IsActive is passed as a hidden column, so it is available to the search form but not
            ' displayed.
            lst.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "IsActive", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = False}))

            ' Materialised from m_context, so a picked row is an entity tracked by that context,
            ' and later edits and saves go through the same instance.
            Dim qSource = (From element In m_context.tbl_mas_Locations
                           Where element.WhouseCode = g_current_warehouse.WhouseCode
                           Select element).ToList

            frm.SelectColumn = lst
            frm.ObjectDataSource = qSource
            frm.FormCaption = "ค้นหาที่จัดเก็บ"
            frm.StartPosition = FormStartPosition.CenterScreen
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor

                Dim xObj = frm.ObjectSelected
                If xObj IsNot Nothing Then
                    BindingData(CType(xObj, tbl_mas_Locations))
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Nothing resets the form to a new entry; otherwise the entity is shown and kept in Tag, which
    ''' switches the save path to update mode.
    ''' </summary>
    Private Sub BindingData(pObject As tbl_mas_Locations)


        Try

            If pObject Is Nothing Then
                initialControl()
            Else

                lblShowAddNew.Visible = False

                '-- Text Box --------
                txtLocationCode.Enabled = False
                ' The code box stays disabled while editing because the code is the lookup key
                ' saveSOData uses to find the row to update.
                With pObject
                    txtLocationCode.Tag = pObject 'Store orginal object'
                    txtLocationCode.Text = .LocationCode
                    txtLocationName.Text = .LocationName
                    chkDefaultLocation.Checked = .IsDefaultLocation
                    chkActive.Checked = .IsActive
                    txtReamark.Text = .Remark
                    txtCreated.Text = ValData(.CreateBy, TypeCode.String) & " " & ValData(.CreateDate, TypeCode.String)
                    txtLastUpdated.Text = ValData(.LastUpdateBy, TypeCode.String) & " " & ValData(.LastUpdateDate, TypeCode.String)
                End With


            End If


        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' The cancelled label is shown exactly when Active is unchecked.
    ''' </summary>
    Private Sub chkActive_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Try
            If chkActive.Checked Then
                lblDisplayCancelled.Visible = False
            Else
                lblDisplayCancelled.Visible = True
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Replacing the context after the reset drops any entities the old context was tracking, so
    ''' edits that were never saved are not carried into later saves.
    ''' </summary>
    Private Sub btnNewOrder_Click(sender As Object, e As EventArgs) Handles btnNewOrder.Click
        Try

            Cursor.Current = Cursors.WaitCursor

            initialControl()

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

            ' validateDataSaved returns True when the input is rejected, so True ends the save
            ' here.
            If validateDataSaved() Then
                Return
            End If

            If MessageBox.Show("ต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.No Then
                Return
            End If

            ' saveSOData reports failure through its result instead of throwing, so both outcomes
            ' are handled below.
            Dim itemResult = saveSOData()
            If itemResult.value Then
                MessageBox.Show(itemResult.message, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)


                If isOpenAsDialog.GetValueOrDefault(False) Then

                    returnCodeDialog = itemResult.Refer1Return
                    ' Setting DialogResult on a form shown modally closes it and returns OK to the
                    ' caller, who reads returnCodeDialog.
                    Me.DialogResult = Windows.Forms.DialogResult.OK

                Else


                    ' A fresh context followed by a re-query binds the row as stored, so Tag then
                    ' holds an entity tracked by the context used for the next save.
                    m_context = New DataEntities
                    'Get Order data from database
                    Dim qSource = m_context.tbl_mas_Locations.Where(Function(element) element.WhouseCode = g_current_warehouse.WhouseCode And
                                                                                               element.LocationCode = itemResult.Refer1Return).Select(Function(element) element).FirstOrDefault
                    BindingData(qSource)


                End If


            Else
                MessageBox.Show(itemResult.message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Returns True after showing a warning for a blank code, a blank name, or, for new entries
    ''' only, a code that already exists in this warehouse; otherwise it ends without a Return and
    ''' yields False.
    ''' </summary>
    Private Function validateDataSaved() As Boolean
        Try


            If txtLocationCode.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูลรหัสที่จัดเก็บ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            ElseIf txtLocationName.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูลชื่อที่จัดเก็บ", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return True
            Else

                If txtLocationCode.Tag Is Nothing Then 'New Item
                    Dim locationCode = txtLocationCode.Text.Trim

                    ' This duplicate check compares the trimmed code exactly, while saveSOData
                    ' matches by trimmed, upper-cased code; for example, "a01" passes here when
                    ' "A01" exists, and the save then updates "A01".
                    Dim qSource = m_context.tbl_mas_Locations.Where(Function(element) element.WhouseCode = g_current_warehouse.WhouseCode And
                                                                                               element.LocationCode = locationCode).Select(Function(element) element).FirstOrDefault
                    If qSource IsNot Nothing Then 'Exist Record  '
                        MessageBox.Show("รหัสที่จัดเก็บนี้ มีอยู่ในระบบอยู่แล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Return True
                    End If
                End If

            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Either inserts a new location or updates the one matching the entered code in the current
    ''' warehouse, stamping audit fields with one shared timestamp and the current user.
    ''' </summary>
    Private Function saveSOData() As ResultReturn
        Dim result As New ResultReturn
        Dim tmpObject As tbl_mas_Locations
        Try

            Dim tmpCurrentdate = Now()

            ' Only one default per warehouse is kept: when this entry is marked default, every
            ' location of the warehouse is cleared first, including this one, which then gets its
            ' flag back from the checkbox below.
            If chkDefaultLocation.Checked Then
                'Reset default location       
                Dim qlocationRef = (From elm In m_context.tbl_mas_Locations
                        Where elm.WhouseCode = g_current_warehouse.WhouseCode).ToList

                ' Each cleared flag is committed separately, before the location itself is saved.
                For Each boItem In qlocationRef
                    boItem.IsDefaultLocation = False
                    m_context.SaveChanges()
                Next
            End If

            'Update Existing Record      
            tmpObject = (From element In m_context.tbl_mas_Locations
                    Where element.WhouseCode = g_current_warehouse.WhouseCode And
                    element.LocationCode.Trim.ToUpper = txtLocationCode.Text.Trim.ToUpper).FirstOrDefault

            ' No match means an insert, so the create fields are set here; the update branch
            ' leaves CreateDate and CreateBy as they were.
            If tmpObject Is Nothing Then
                tmpObject = New tbl_mas_Locations
                With tmpObject
                    .WhouseCode = g_current_warehouse.WhouseCode
                    .LocationCode = txtLocationCode.Text.Trim
                    .LocationName = txtLocationName.Text.Trim
                    .Remark = txtReamark.Text.Trim
                    .IsDefaultLocation = chkDefaultLocation.Checked
                    .IsActive = chkActive.Checked
                    .CreateDate = tmpCurrentdate
                    .CreateBy = SELRETORCurrentUser.UserCode
                    .LastUpdateDate = tmpCurrentdate
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.tbl_mas_Locations.Add(tmpObject)
                m_context.SaveChanges()
            Else
                ' The warehouse and code are not reassigned on update, because they are the key
                ' the row was just found by.
                With tmpObject
                    .LocationName = txtLocationName.Text.Trim
                    .IsDefaultLocation = chkDefaultLocation.Checked
                    .Remark = txtReamark.Text.Trim
                    .IsActive = chkActive.Checked
                    .LastUpdateDate = tmpCurrentdate
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.SaveChanges()
            End If
            ' Refer1Return carries the stored code, which btnSaveOrder_Click uses to re-query or
            ' return the record.
            result.message = "ที่จัดเก็บ: " & tmpObject.LocationCode & "  บันทึกเรียบร้อย"
            result.value = True
            result.Refer1Return = tmpObject.LocationCode

            Return result

        Catch ex As Exception
            ' Any exception, including a failed SaveChanges, becomes a False result carrying the
            ' exception's message.
            result.value = False
            result.message = ex.Message
            Return result
        End Try
    End Function

End Class
