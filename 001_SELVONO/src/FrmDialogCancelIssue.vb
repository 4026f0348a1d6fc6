' Cancels one issue record and returns its quantity to stock, as a modal dialog. The caller sets
' CancelObject before showing the form. Load clears the labels with init, then fills them from
' that object with bindginData, or closes with Cancel when the object is Nothing. On confirm,
' btnConfirm_Click needs a reason and a Yes answer, then reads the stored IsActive flag. It then
' calls updateIssue to deactivate the row, and calls updateInventory only when the row was active;
' each step opens its own DataEntities context and saves separately.
Imports System.Data.Entity
Public Class FrmDialogCancelIssue
    Private _CancelObject As tbl_trx_Issue
    ''' <summary>
    ''' Must be set before the form loads. ItemCode, LocationCode, ReferNumber and ActualQty are
    ''' read from this object, while the issue row itself is found again in the database by
    ''' IssueRunning.
    ''' </summary>
    Public Property CancelObject() As tbl_trx_Issue
        Get
            Return _CancelObject
        End Get
        Set(ByVal value As tbl_trx_Issue)
            _CancelObject = value
        End Set
    End Property
    ''' <summary>
    ''' Setting DialogResult while loading ends the modal dialog before any data is shown.
    ''' </summary>
    Private Sub FrmDialogCancelIssue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            init()
            If _CancelObject Is Nothing Then
                MessageBox.Show("ไม่พบข้อมูลที่ต้องการยกเลิก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Exit Sub
            End If
            bindginData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Reads the navigation properties tbl_mas_items and tbl_mas_Locations, so the object passed in
    ''' must still be able to reach them; if one throws, Load shows the message. Null amounts show
    ''' as 0. For example, an ActualQty of 1234.5 formatted with "#,##0" shows as "1,235", while the
    ''' money fields keep two decimals.
    ''' </summary>
    Private Sub bindginData()
        Try
            lblItemCode.Text = _CancelObject.ItemCode
            lblItemDescription.Text = _CancelObject.tbl_mas_items.ItemDescription1
            lblReferNum.Text = _CancelObject.ReferNumber
            lblIssueRunning.Text = _CancelObject.IssueRunning.ToString
            lblActualQty.Text = _CancelObject.ActualQty.GetValueOrDefault(0).ToString("#,##0")
            lblLocation.Text = _CancelObject.tbl_mas_Locations.LocationCode + "-" + _CancelObject.tbl_mas_Locations.LocationName
            lblTotal.Text = _CancelObject.TotalPrice.GetValueOrDefault(0).ToString("#,##0.00")
            lblDiscount.Text = _CancelObject.DiscountByItem.GetValueOrDefault(0).ToString("#,##0.00")
            txtReason.Text = _CancelObject.CancelReason
            txtReason.Focus()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Sets placeholder text first, so a bind that fails part way leaves these values rather than
    ''' designer text.
    ''' </summary>
    Private Sub init()
        Try
            lblItemCode.Text = ""
            lblItemDescription.Text = ""
            lblReferNum.Text = ""
            lblIssueRunning.Text = ""
            lblActualQty.Text = "0"
            lblLocation.Text = "-"
            lblTotal.Text = "0"
            lblDiscount.Text = "0"
            txtReason.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub btnConfirm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConfirm.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A reason made only of spaces counts as empty, and the reason that is saved is the
            ' trimmed text.
            If txtReason.Text.Trim = "" Then
                MessageBox.Show("กรุณาระบุเหตุผลของการยกเลิกการเบิก/ขาย", "ระบุเหตุผล", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Dim askResult As DialogResult = MessageBox.Show("การยกเลิก ระบบจะคืนยอดเข้าสู่ระบบอัตโนมัติ." & Chr(13) & Chr(10) & "คุณต้องการยืนยันการยกเลิก ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If askResult = System.Windows.Forms.DialogResult.No Then Exit Sub
            ' Read from the database before updateIssue sets IsActive to False, so stock is returned
            ' only when the stored issue was still active, and cancelling it again (here or by
            ' another user) returns nothing.
            Dim oldStatus As Boolean
            Using dbContext As New DataEntities
                ' When no row matches, or IsActive is null, FirstOrDefault and
                ' GetValueOrDefault(False) give False, so no stock is returned.
                oldStatus = (From elm In dbContext.tbl_trx_Issue Where elm.IssueRunning = _CancelObject.IssueRunning Select elm.IsActive).FirstOrDefault.GetValueOrDefault(False)
            End Using
            updateIssue()
            If oldStatus = True Then
                updateInventory()
            End If
            MessageBox.Show("ยกเลิกรายการนี้เรียบร้อย", "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Reached only after both steps succeed. If updateInventory throws, the issue is
            ' already saved as inactive, DialogResult stays unset and the dialog stays open.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub updateIssue()
        Try
            Using dbContext As New DataEntities
                ' When no row matches, nothing is written here, and btnConfirm returns no stock.
                Dim issueEntiry = (From elm In dbContext.tbl_trx_Issue Where elm.IssueRunning = _CancelObject.IssueRunning Select elm).FirstOrDefault
                If issueEntiry IsNot Nothing Then
                    issueEntiry.CancelReason = txtReason.Text.Trim
                    issueEntiry.IsActive = False
                    issueEntiry.LastUpdateBy = SELRETORCurrentUser.UserCode
                    issueEntiry.LastUpdateDate = Now
                    dbContext.SaveChanges()
                End If
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Uses the global current warehouse code, together with the item and location taken from the
    ''' cancelled issue, to find the inventory row. The row, the stock change and the history entry
    ''' are saved with three separate SaveChanges calls on one context.
    ''' </summary>
    Private Sub updateInventory()
        Try
            Dim itemCode As String = _CancelObject.ItemCode
            Dim locationCode As String = _CancelObject.LocationCode
            Dim ActualQty As Decimal = _CancelObject.ActualQty.GetValueOrDefault(0)
            Dim LastUpdate As DateTime = Now
            Using dbContext As New DataEntities
                ' Called before the inventory row changes, with warehouse and item only and no
                ' location, so the history entry records what it returns for the state before the
                ' return.
                Dim lastStockOnhand As Object = getLastStockOnhand(dbContext, g_current_warehouse.WhouseCode, _CancelObject.ItemCode)
                Dim inventoryEntiry = (From element In dbContext.tbl_trx_Inventory
                Where element.WhouseCode = g_current_warehouse.WhouseCode _
                And element.ItemCode = itemCode _
                And element.LocationCode = locationCode).FirstOrDefault
                If inventoryEntiry IsNot Nothing Then
                    With inventoryEntiry
                        ' Adds the cancelled quantity back. For example, an on-hand of 10 with an
                        ' ActualQty of 3 becomes 13.
                        .OnhandQty = .OnhandQty.Value + ActualQty
                        .LastUpdateBy = SELRETORCurrentUser.UserCode
                        .LastUpdateDate = LastUpdate
                    End With
                    dbContext.SaveChanges()
                Else
                    ' With no row for this warehouse, item and location, a new one starts with the
                    ' returned quantity as its on-hand and no held stock.
                    inventoryEntiry = New tbl_trx_Inventory
                    With inventoryEntiry
                        .WhouseCode = g_current_warehouse.WhouseCode
                        .ItemCode = itemCode
                        .LocationCode = locationCode
                        .OnhandQty = ActualQty
                        .HoldQty = 0
                        .LastUpdateBy = SELRETORCurrentUser.UserCode
                        .LastUpdateDate = LastUpdate
                    End With
                    dbContext.tbl_trx_Inventory.Add(inventoryEntiry)
                    dbContext.SaveChanges()
                End If
                ' Records the return under g_operation_return, with the issue's running number
                ' stored as text in DocumentRunning. It is saved after the stock change, so a
                ' failure here leaves the stock already increased.
                Dim historyEntity As New tbl_trx_TransactionHistory
                With historyEntity
                    .WhouseCode = g_current_warehouse.WhouseCode
                    .DocumentRunning = _CancelObject.IssueRunning.ToString
                    .ReferNumber = _CancelObject.ReferNumber
                    .ItemCode = _CancelObject.ItemCode
                    .LocationCode = _CancelObject.LocationCode
                    .OperationCode = g_operation_return
                    .Refer1 = ""
                    .Refer2 = ""
                    .Refer3 = ""
                    .LastOnhandQty = lastStockOnhand
                    .ActualQty = ActualQty
                    .ActualBy = SELRETORCurrentUser.UserCode
                    .ActualDate = LastUpdate
                End With
                dbContext.tbl_trx_TransactionHistory.Add(historyEntity)
                dbContext.SaveChanges()
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Escape closes the dialog with Cancel, as btnExit does, and any error here is ignored.
    ''' </summary>
    Private Sub FrmDialogCancelIssue_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
