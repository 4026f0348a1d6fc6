''' <summary>
''' Lets an administrator wipe stored data at one of three levels, and opens a backup dialog. Each
''' reset button requires an OK from FrmConfirmResetData and then a Yes/No answer. It then calls
''' reset helpers in a fixed order. Those helpers call per-table delete methods that share the
''' form's single m_context, and each method commits with its own SaveChanges. After a successful
''' reset the application restarts, while any exception is shown in a message box and stops the
''' remaining steps. Tables for units, item groups and locations get default rows back after they
''' are emptied.
''' </summary>
Public Class FrmDataManagement

    ''' <summary>
    ''' One context lives as long as the form, and every delete and reset method uses it, so rows
    ''' they load stay tracked by it until the application restarts.
    ''' </summary>
    Private m_context As New DataEntities

    Private Sub FrmDataManagement_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Admin check: if the current user's group, trimmed and upper-cased, equals g_usergroup_admin,
    ''' nothing happens; otherwise a warning is shown and the form closes. Because the user value is
    ''' upper-cased, a match requires g_usergroup_admin to be upper case too.
    ''' </summary>
    Private Sub checkPermission()
        Try
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then
                Return
            Else
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้ กรุณาเข้าระบบด้วยผู้ใช้งานของผู้ดูแลระบบ (admin)", "ตรวจสอบสิทธิ์การเข้าถึง",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Exclamation,
                                MessageBoxDefaultButton.Button1)
                ' This runs from the Load handler, so a non-admin sees the message and the form
                ' closes before it is used.
                Me.Close()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lightest reset: only the transaction tables cleared by reset_transaction. Answering No in
    ''' the second prompt returns without deleting, and closing the confirm form with anything other
    ''' than OK does nothing.
    ''' </summary>
    Private Sub btnResetTransactionOnly_Click(sender As Object, e As EventArgs) Handles btnResetTransactionOnly.Click
        Try
            Dim m_frm As New FrmConfirmResetData
            If m_frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If MessageBox.Show("ต้องการลบข้อมูล ""การเคลื่อนไหว"" ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Return
                reset_transaction()
                MessageBox.Show("ล้างข้อมูลเรียบร้อย", "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' Restarting ends this instance and starts a new one, so nothing loaded before the
                ' wipe stays in memory. It is skipped when an exception is thrown, because control
                ' jumps to the Catch block.
                Application.Restart()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Middle reset: transactions, then inventory rows.
    ''' </summary>
    Private Sub btnResetTransactionAndStock_Click(sender As Object, e As EventArgs) Handles btnResetTransactionAndStock.Click
        Try
            Dim m_frm As New FrmConfirmResetData
            If m_frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If MessageBox.Show("ต้องการลบข้อมูล ""การเคลื่อนไหว"" ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Return
                reset_transaction()
                reset_inventory()
                MessageBox.Show("ล้างข้อมูลเรียบร้อย", "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Application.Restart()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Full reset: transactions, inventory, master data, and finally the transaction license
    ''' counter.
    ''' </summary>
    Private Sub btnResetAllData_Click(sender As Object, e As EventArgs) Handles btnResetAllData.Click
        Try
            Dim m_frm As New FrmConfirmResetData
            If m_frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If MessageBox.Show("ต้องการลบข้อมูล ""การเคลื่อนไหว"" ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then Return
                reset_transaction()
                reset_inventory()
                ' Master data is cleared after the transaction and inventory tables have already
                ' been committed as empty.
                reset_master()
                Reset_Transaction_License()
                MessageBox.Show("ล้างข้อมูลเรียบร้อย", "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Application.Restart()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the backup form modally and keeps the wait cursor on this form until that dialog
    ''' closes.
    ''' </summary>
    Private Sub btnBrowseLocation_Click(sender As Object, e As EventArgs) Handles btnBrowseLocation.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim m_frm As New FrmBackupData
            m_frm.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#Region "REST function"

    ''' <summary>
    ''' Each call below commits separately. If one fails, the tables before it are already emptied
    ''' and the ones after it are left untouched.
    ''' </summary>
    Private Sub reset_transaction()
        Try
            Delete_trx_Transaction()
            Delete_trx_Receives()
            Delete_trx_Issues()
            Delete_trx_Adjustment()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Wrapper around a single delete, kept so the button handlers read as a sequence of reset
    ''' levels.
    ''' </summary>
    Private Sub reset_inventory()
        Try
            Delete_trx_Inventory()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Items are deleted first, then units and item groups, which are re-seeded with defaults, then
    ''' customers, locations (re-seeded) and suppliers. Each step commits before the next begins.
    ''' </summary>
    Private Sub reset_master()
        Try
            Delete_mas_Items()
            Delete_mas_Units()
            Delete_mas_ItemGroups()
            Delete_mas_Customers()
            Delete_mas_Locations()
            Delete_mas_Suppliers()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Sets TransactionCount to 0 on the first license row only. If the table is empty, nothing is
    ''' changed and no error is raised.
    ''' </summary>
    Private Sub Reset_Transaction_License()
        Try
            Dim m_license As tbl_sys_TransactionLicense = (From elm In m_context.tbl_sys_TransactionLicense Select elm).FirstOrDefault
            If m_license IsNot Nothing Then
                m_license.TransactionCount = 0
                m_context.SaveChanges()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#Region "Delete Transaction"

    Private Sub Delete_trx_Receives()
        Try
            ' Every row is loaded into memory and then marked for removal, so the work grows with
            ' table size. On an empty table, RemoveRange gets an empty list and SaveChanges has
            ' nothing to send.
            Dim m_receives As List(Of tbl_trx_Receive) = (From elm In m_context.tbl_trx_Receive Select elm).ToList
            m_context.tbl_trx_Receive.RemoveRange(m_receives)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Delete_trx_Issues()
        Try
            Dim m_issues As List(Of tbl_trx_Issue) = (From elm In m_context.tbl_trx_Issue Select elm).ToList
            m_context.tbl_trx_Issue.RemoveRange(m_issues)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Delete_trx_Adjustment()
        Try
            Dim m_adjs As List(Of tbl_trx_Adjustment) = (From elm In m_context.tbl_trx_Adjustment Select elm).ToList
            m_context.tbl_trx_Adjustment.RemoveRange(m_adjs)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Transaction history is cleared first inside reset_transaction, before receives, issues and
    ''' adjustments.
    ''' </summary>
    Private Sub Delete_trx_Transaction()
        Try
            Dim m_trx As List(Of tbl_trx_TransactionHistory) = (From elm In m_context.tbl_trx_TransactionHistory Select elm).ToList
            m_context.tbl_trx_TransactionHistory.RemoveRange(m_trx)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears every inventory row, so stock is reset whatever the state of the transaction tables.
    ''' </summary>
    Private Sub Delete_trx_Inventory()
        Try
            Dim m_trx As List(Of tbl_trx_Inventory) = (From elm In m_context.tbl_trx_Inventory Select elm).ToList
            m_context.tbl_trx_Inventory.RemoveRange(m_trx)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Delete mas_"

    ''' <summary>
    ''' After deleting all groups, one active group with code "99" is re-added. The table is
    ''' therefore never left empty after this method completes.
    ''' </summary>
    Private Sub Delete_mas_ItemGroups()
        Try
            Dim m_groups As List(Of tbl_mas_ItemGroup) = (From elm In m_context.tbl_mas_ItemGroup Select elm).ToList
            m_context.tbl_mas_ItemGroup.RemoveRange(m_groups)
            m_context.SaveChanges()

            'Add default group 
            Dim m_default_group As New tbl_mas_ItemGroup()
            ' The re-created default group is stamped with the current user, so
            ' SELRETORCurrentUser must be set.
            With m_default_group
                .ItemGroupCode = "99"
                .Desciption = "สินค้าทั่วไป"
                .IsActive = True
                .CreateBy = SELRETORCurrentUser.UserCode
                .CreateDate = Now
                .LastUpdateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = Now
                .Remark = ""
                m_context.tbl_mas_ItemGroup.Add(m_default_group)
            End With
            ' This second commit inserts the default group. If it fails, the deletion above has
            ' already been saved.
            m_context.SaveChanges()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Empties the units table and re-adds three active units: EA, BOX and SET. The same user stamp
    ''' applies as for item groups.
    ''' </summary>
    Private Sub Delete_mas_Units()
        Try
            Dim m_units As List(Of tbl_mas_Units) = (From elm In m_context.tbl_mas_Units Select elm).ToList
            m_context.tbl_mas_Units.RemoveRange(m_units)
            m_context.SaveChanges()


            Dim m_ea As New tbl_mas_Units()
            With m_ea
                .UnitCode = "EA"
                .Description = "ชิ้น"
                .IsActive = True
                .CreateBy = SELRETORCurrentUser.UserCode
                .CreateDate = Now
                .LastUpdateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = Now
                .Remark = ""
                m_context.tbl_mas_Units.Add(m_ea)
            End With


            Dim m_box As New tbl_mas_Units()
            With m_box
                .UnitCode = "BOX"
                .Description = "กล่อง"
                .IsActive = True
                .CreateBy = SELRETORCurrentUser.UserCode
                .CreateDate = Now
                .LastUpdateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = Now
                .Remark = ""
                m_context.tbl_mas_Units.Add(m_box)
            End With
            ' EA and BOX are inserted together in this commit, and SET is inserted in a separate
            ' commit below. If that later save fails, the table ends up with only two units.
            m_context.SaveChanges()


            Dim m_set As New tbl_mas_Units()
            With m_set
                .UnitCode = "SET"
                .Description = "ชุด"
                .IsActive = True
                .CreateBy = SELRETORCurrentUser.UserCode
                .CreateDate = Now
                .LastUpdateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = Now
                .Remark = ""
                m_context.tbl_mas_Units.Add(m_set)
            End With
            m_context.SaveChanges()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Items have no default row added back, so the item table is empty after a full reset.
    ''' </summary>
    Private Sub Delete_mas_Items()
        Try
            Dim m_items As List(Of tbl_mas_items) = (From elm In m_context.tbl_mas_items Select elm).ToList
            m_context.tbl_mas_items.RemoveRange(m_items)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub Delete_mas_Customers()
        Try
            Dim m_customers As List(Of tbl_mas_Customers) = (From elm In m_context.tbl_mas_Customers Select elm).ToList
            m_context.tbl_mas_Customers.RemoveRange(m_customers)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Empties the locations table and re-adds one default location, "MAIN", in the current
    ''' warehouse.
    ''' </summary>
    Private Sub Delete_mas_Locations()
        Try
            Dim m_locations As List(Of tbl_mas_Locations) = (From elm In m_context.tbl_mas_Locations Select elm).ToList
            m_context.tbl_mas_Locations.RemoveRange(m_locations)
            m_context.SaveChanges()

            'Add default location
            Dim m_default_local As New tbl_mas_Locations()
            With m_default_local
                ' g_current_warehouse must be set before this runs. The new location belongs only
                ' to the warehouse that is current at reset time.
                .WhouseCode = g_current_warehouse.WhouseCode
                .LocationCode = "MAIN"
                .LocationName = "ที่จัดเก็บหลัก"
                ' After the reset, this row is the only one with the default-location flag set.
                .IsDefaultLocation = True
                .IsActive = True
                .CreateBy = SELRETORCurrentUser.UserCode
                .CreateDate = Now
                .LastUpdateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = Now
                .Remark = ""
                m_context.tbl_mas_Locations.Add(m_default_local)
            End With
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Suppliers, like customers and items, are left empty with no default row.
    ''' </summary>
    Private Sub Delete_mas_Suppliers()
        Try
            Dim m_suppliers As List(Of tbl_mas_Supplier) = (From elm In m_context.tbl_mas_Supplier Select elm).ToList
            m_context.tbl_mas_Supplier.RemoveRange(m_suppliers)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

End Class
