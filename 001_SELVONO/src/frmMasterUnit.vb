' Maintains unit-of-measure records in tbl_mas_Units through one form that both creates new units
' and edits existing ones. On load the controls are reset, the browse button is hidden when the
' form runs as a dialog, and the current user's permission row decides whether the form stays open
' and whether the editing panel shows. The code text box doubles as the mode flag: its Tag holds
' the bound entity while editing and is Nothing for a new record. Saving runs validation, a
' confirmation prompt and saveSOData, then either hands the code back to the caller or reloads the
' saved row for further editing.
Imports Telerik.WinControls.UI

Public Class frmMasterUnit


    ''' <summary>
    ''' One context serves every lookup and save; it is replaced after New, after a non-dialog save
    ''' and after a failed save, so entities tracked earlier are not carried into later work.
    ''' </summary>
    Private m_context As New DataEntities
    Private m_currentDate As Date

#Region "Properties"
    ''' <summary>
    ''' Nullable: when the caller leaves it Nothing, the If tests in Load and in the save handler
    ''' treat it as False, so the form behaves as an ordinary window.
    ''' </summary>
    Private _isOpenAsDialog As Boolean?
    Public Property isOpenAsDialog() As Boolean?
        Get
            Return _isOpenAsDialog
        End Get
        Set(ByVal value As Boolean?)
            _isOpenAsDialog = value
        End Set
    End Property

    ''' <summary>
    ''' Set only after a successful save in dialog mode, to the saved unit code, for the caller to
    ''' read once ShowDialog returns OK.
    ''' </summary>
    Private _returnCodeDialog As String
    Public Property returnCodeDialog As String
        Get
            Return _returnCodeDialog
        End Get
        Set(ByVal value As String)
            _returnCodeDialog = value
        End Set
    End Property

#End Region


#Region "Private Function"

    ''' <summary>
    ''' The admin group skips every check. Other users need a permission row whose function ID
    ''' equals this form's Name. A missing row or IsAccess False closes the form; otherwise IsModify
    ''' alone decides whether RadPanelModify is shown.
    ''' </summary>
    Private Sub checkPermission()
        Try
            'Check Permission
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then Exit Sub
            Dim objPermission As tbl_mas_PermissionUser = (From elem In SELRETORCurrentUserPerssmion
                                           Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                                           Select elem).FirstOrDefault
            If objPermission Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
                Return
            End If
            'Check Access
            If objPermission.IsAccess = False Then
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
                Return
            End If
            'Check Modify
            If objPermission.IsModify = False Then
                Me.RadPanelModify.Visible = False
            Else
                Me.RadPanelModify.Visible = True
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Controls are reset before the permission check runs; any exception from these steps is shown
    ''' in a message box, and the Finally restores the cursor either way.
    ''' </summary>
    Private Sub frmMasterUnit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            initialControl()
            If Me._isOpenAsDialog Then
                Me.btnBrowseSaleCD.Visible = False
            End If
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Puts the form into new-record mode: clearing Tag makes validateDataSaved run its
    ''' duplicate-code check, the code box becomes editable again, new units default to active, and
    ''' the audit boxes show "-" until a record is bound.
    ''' </summary>
    Private Sub initialControl()
        Try
            m_currentDate = Now
            Me.lblShowAddNew.Visible = True
            Me.txtUnitCode.Tag = Nothing
            Me.txtUnitCode.Text = ""
            Me.txtUnitCode.Enabled = True
            Me.txtUnitName.Text = ""

            Me.chkActive.Checked = True

            Me.txtReamark.Text = ""
            Me.txtCreated.Text = "-"
            Me.txtLastUpdated.Text = "-"
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub


    Private Sub btnBrowseSaleCD_Click(sender As Object, e As EventArgs) Handles btnBrowseSaleCD.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Dim frmSearch = New frmSearchData
            Dim SelectColumn As New List(Of FieldInfoSearch)
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            SelectColumn.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "UnitCode", .FieldName = "UnitCode", .HeaderText = "รหัสหน่วยนับ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = True}))
            SelectColumn.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "Description", .FieldName = "Description", .HeaderText = "ชื่อหน่วยนับ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            SelectColumn.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "สถานะ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))
            ' Loads every unit, active or not, into memory for the search form; the IsActive
            ' column is passed along but kept hidden.
            Dim objs = m_context.tbl_mas_Units.Select(Function(element) element).ToList()
            frmSearch.SelectColumn = SelectColumn
            frmSearch.ObjectDataSource = objs
            frmSearch.FormCaption = "ค้นหาหน่วยนับ"

            frmSearch.StartPosition = FormStartPosition.CenterScreen
            ' Only an OK result with a selection binds a record; cancelling leaves whatever is on
            ' screen untouched.
            If (frmSearch.ShowDialog() = DialogResult.OK) Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                Dim objSelected = frmSearch.ObjectSelected
                If objSelected IsNot Nothing Then
                    BindingData(objSelected)
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Switches the form to edit mode for the given unit. A Nothing argument falls back to
    ''' initialControl, which covers the reload after a save finding no row.
    ''' </summary>
    Private Sub BindingData(ByVal pObject As tbl_mas_Units)
        Try
            If pObject Is Nothing Then
                Me.initialControl()
                Return
            End If

            Me.lblShowAddNew.Visible = False
            Me.txtUnitCode.Enabled = False

            With pObject
                ' Storing the entity in Tag is what marks edit mode for validateDataSaved, which
                ' skips the duplicate-code check once Tag is set.
                Me.txtUnitCode.Tag = pObject
                Me.txtUnitCode.Text = .UnitCode
                Me.txtUnitName.Text = .Description
                Me.chkActive.Checked = .IsActive

                Me.txtReamark.Text = .Remark
                ' With CreateBy "U01", the text becomes "U01 " followed by CreateDate as CStr
                ' formats it under the current culture.
                Me.txtCreated.Text = .CreateBy + " " + CStr(.CreateDate)
                Me.txtLastUpdated.Text = .LastUpdateBy + " " + CStr(.LastUpdateDate)
            End With
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The cancelled label mirrors the inverse of the check box; it also reacts when BindingData
    ''' sets Checked from a loaded record.
    ''' </summary>
    Private Sub chkActive_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Try
            If Me.chkActive.Checked Then
                Me.lblDisplayCancelled.Visible = False
            Else
                Me.lblDisplayCancelled.Visible = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnNewOrder_Click(sender As Object, e As EventArgs) Handles btnNewOrder.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            initialControl()
            ' A fresh context drops entities tracked by earlier browsing or saving before the next
            ' record is entered.
            m_context = New DataEntities

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnSaveOrder_Click(sender As Object, e As EventArgs) Handles btnSaveOrder.Click
        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' validateDataSaved returns True when a check fails and has already shown the reason,
            ' so True here stops the save.
            If Me.validateDataSaved Then Exit Sub

            If MessageBox.Show("ต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            Dim result As ResultReturn = Me.saveSOData()
            If result.value Then
                MessageBox.Show(result.message, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' In dialog mode, setting DialogResult closes the modal form and the caller reads
                ' returnCodeDialog. Otherwise the row is re-read through a new context and bound,
                ' which locks the code box and sets Tag, so the next save updates that row.
                If Me._isOpenAsDialog Then
                    Me._returnCodeDialog = result.Refer1Return
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Else
                    m_context = New DataEntities
                    Dim itemobj As tbl_mas_Units = m_context.tbl_mas_Units.Where(Function(element) element.UnitCode = result.Refer1Return).Select(Function(element) element).FirstOrDefault
                    Me.BindingData(itemobj)
                End If
            Else
                MessageBox.Show(result.message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Returns True to mean stop: the trimmed code or name is blank, or in new mode the code
    ''' already exists. Reaching the end returns the Visual Basic default False, meaning the data
    ''' may be saved.
    ''' </summary>
    Private Function validateDataSaved() As Boolean
        Try
            If Me.txtUnitCode.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Code", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If

            If Me.txtUnitName.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Name", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If

            ' The lookup runs only in new mode; in edit mode the code box is disabled, so the code
            ' cannot have changed.
            If Me.txtUnitCode.Tag Is Nothing Then
                Dim unitCode As String = Me.txtUnitCode.Text.Trim
                Dim objunit As tbl_mas_Units = m_context.tbl_mas_Units.Where(Function(element) element.UnitCode = unitCode).Select(Function(element) element).FirstOrDefault
                If objunit IsNot Nothing Then
                    MessageBox.Show("Code นี้มีอยู่ในระบบอยู่แล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return True
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Looks the unit up by trimmed code and inserts it when absent, otherwise updates description,
    ''' remark, active flag and last-update fields, leaving code and creation fields as stored.
    ''' Exceptions do not propagate: they come back as value False with the exception message, and
    ''' on success Refer1Return carries the code.
    ''' </summary>
    Private Function saveSOData() As ResultReturn
        Dim result As New ResultReturn
        Try

            Dim objeUnit As tbl_mas_Units
            ' One timestamp is taken so that, on insert, CreateDate and LastUpdateDate hold the
            ' same instant.
            Dim CurrentDate As Date = Now
            Dim unitCode As String = Me.txtUnitCode.Text.Trim
            objeUnit = m_context.tbl_mas_Units.Where(Function(element) element.UnitCode = unitCode).Select(Function(element) element).FirstOrDefault
            If objeUnit Is Nothing Then
                objeUnit = New tbl_mas_Units
                With objeUnit
                    .UnitCode = unitCode
                    .Description = Me.txtUnitName.Text.Trim
                    .Remark = Me.txtReamark.Text.Trim
                    .IsActive = Me.chkActive.Checked
                    .CreateDate = CurrentDate
                    .CreateBy = SELRETORCurrentUser.UserCode
                    .LastUpdateDate = CurrentDate
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.tbl_mas_Units.Add(objeUnit)
                m_context.SaveChanges()
            Else
                With objeUnit
                    .Description = Me.txtUnitName.Text.Trim
                    .Remark = Me.txtReamark.Text.Trim
                    .IsActive = Me.chkActive.Checked
                    .LastUpdateDate = CurrentDate
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.SaveChanges()
            End If

            ' The message and Refer1Return use the entity's code, which on insert is the trimmed
            ' text from the code box.
            result.message = "หน่วยนับ: " + objeUnit.UnitCode + "  has been saved."
            result.value = True
            result.Refer1Return = objeUnit.UnitCode
            Return result
        Catch ex As Exception
            ' A failed save leaves its entities tracked; a fresh context lets the next save start clean.
            m_context = New DataEntities
            result.value = False
            result.message = ex.Message
            Return result
        End Try
    End Function


#End Region

End Class
