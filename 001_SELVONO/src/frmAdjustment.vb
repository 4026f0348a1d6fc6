Imports System.ComponentModel

''' <summary>
''' Sets counted quantities in the current warehouse. Lines come from the scan box or the item
''' search, each at the default location shown when it was added, starting at that location's
''' on-hand; one save books them all under one AD document number.
''' </summary>
Public Class frmAdjustment

    Private m_context As New DataEntities
    Private m_lines As New BindingList(Of AdjustmentLine)

    Private Sub frmAdjustment_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' When the trial check returns True, the form closes before the grid is bound or a
            ' location is set.
            If modUtils.checkOverTrialLimit() Then
                Me.Close()
                Return
            End If
            rgvDetails.DataSource = m_lines
            ' The default location may come back as Nothing; setDefaultLocation then shows an
            ' empty box, and addItem refuses items until a location is browsed.
            setDefaultLocation(getDefaultLocation(m_context))
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' As frmImportExcelData: no row or IsAccess = False closes the form, IsModify = False hides
    ''' the save button.
    ''' </summary>
    Private Sub checkPermission()
        Try
            ' The permission row is matched on the form's Name, with case and outer spaces ignored
            ' on both sides.
            Dim p As tbl_mas_PermissionUser = (From elem In modUtils.SELRETORCurrentUserPerssmion Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim Select elem).FirstOrDefault

            If p Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
            ElseIf p.IsAccess = False Then
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
            ElseIf p.IsModify = False Then
                btnSave.Visible = False
            Else
                btnSave.Visible = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub setDefaultLocation(pLocation As tbl_mas_Locations)
        ' Tag holds the location entity that addItem reads back. Text is only for display, e.g.
        ' code A01 with name Front shows "A01-Front".
        txtDefaultLocation.Tag = pLocation
        txtDefaultLocation.Text = If(pLocation Is Nothing, "", pLocation.LocationCode & "-" & pLocation.LocationName)
    End Sub

    Private Sub txtScanBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScanBarcode.KeyDown
        Try
            If e.KeyCode <> Keys.Enter Then Exit Sub
            e.SuppressKeyPress = True
            Dim code = txtScanBarcode.Text.Trim
            If code = "" Then Exit Sub

            Dim item As tbl_mas_items = findActiveItem(m_context, code)
            If item Is Nothing Then
                MessageBox.Show("ไม่พบข้อมูลสินค้า " & code, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                addItem(item)
            End If
            txtScanBarcode.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' An item already listed at the location is not added twice; a new line starts at the
    ''' location's on-hand, to be overwritten with the counted quantity.
    ''' </summary>
    Private Sub addItem(pItem As tbl_mas_items)
        Dim loc = DirectCast(txtDefaultLocation.Tag, tbl_mas_Locations)
        If loc Is Nothing Then
            MessageBox.Show("กรุณาเลือกที่จัดเก็บสินค้า", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Lines are keyed by item and location together, so the same item can be listed once per
        ' location if the default location changes between scans.
        Dim line = m_lines.FirstOrDefault(Function(elm) elm.ItemCode = pItem.ItemCode And elm.LocationCode = loc.LocationCode)
        If line Is Nothing Then
            ' The four-argument call reads the on-hand at this location only, not the warehouse
            ' total.
            Dim onhand As Decimal = getLastStockOnhand(m_context, g_current_warehouse.WhouseCode, pItem.ItemCode, loc.LocationCode)
            ' ActualQty starts equal to the on-hand, so a line left untouched books a difference
            ' of zero.
            m_lines.Add(New AdjustmentLine With {.ItemCode = pItem.ItemCode, .ItemDescription1 = pItem.ItemDescription1, .LocationCode = loc.LocationCode,
                                                 .OnhandQty = onhand, .ActualQty = onhand, .Remark = ""})
        End If
    End Sub

    Private Sub btnAddItem_Click(sender As Object, e As EventArgs) Handles btnAddItem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim item = searchItem(m_context)
            If item IsNot Nothing Then addItem(item)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnBrowseLocation_Click(sender As Object, e As EventArgs) Handles btnBrowseLocation.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim loc = searchLocation(m_context)
            If loc IsNot Nothing Then setDefaultLocation(loc)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnRemoveItem_Click(sender As Object, e As EventArgs) Handles btnRemoveItem.Click
        Try
            If rgvDetails.CurrentRow IsNot Nothing Then m_lines.Remove(DirectCast(rgvDetails.CurrentRow.DataBoundItem, AdjustmentLine))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If validateData() = False Then
                Return
            End If
            ' Answering No leaves the lines in place.
            If MessageBox.Show("ต้องการบันทึกการปรับปรุงยอดสินค้า ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Return
            End If

            ' SaveData throws on any failure, so the trial count, the message and the clearing
            ' below run only after a committed save.
            Dim referNumber = SaveData()
            ' The count passed is the number of lines just booked.
            UpdateTrialCount_Transaction(m_lines.Count)
            DisplayEdtion()
            MessageBox.Show("บันทึกปรับปรุงยอดสินค้า เลขที่เอกสาร " & referNumber & " เรียบร้อย", "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            ' Lines are cleared only after success; after an error they stay so the user can
            ' retry.
            m_lines.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' The inner exception's message is shown as well, because a wrapped error's own
            ' message may not say what failed.
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show(ex.InnerException.Message, "Inner Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Function validateData() As Boolean
        Try
            If m_lines.Count = 0 Then
                MessageBox.Show("ไม่พบรายการสินค้า กรุณาเพิ่มสินค้าก่อนบันทึก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            End If
            ' Rows are reported from 1, so index 0 shows as row 1.
            For i = 0 To m_lines.Count - 1
                ' A count of zero is allowed; only negative counts stop the save.
                If m_lines(i).ActualQty < 0 Then
                    MessageBox.Show("จำนวนที่นับได้ต้องไม่ติดลบ ในแถวที่ " & (i + 1).ToString, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Next
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' All lines are booked in one database transaction, so a failing line leaves none of the
    ''' document behind. Returns the document number.
    ''' </summary>
    Private Function SaveData() As String
        Try
            ' One timestamp is shared by every row of the document.
            Dim tnow = Now
            Dim referNumber = GenerateOrderNumber.Adjustment()
            ' A fresh context reads the on-hand as stored now, not as an earlier save of this
            ' screen left it tracked.
            m_context = New DataEntities
            ' Each line's SaveChanges calls run inside this transaction. If an exception leaves
            ' the Using block before Commit, disposing the transaction rolls back everything
            ' booked so far.
            Using trx = m_context.Database.BeginTransaction()
                For Each line In m_lines
                    InsertAdjustment_AndTransactionHistory(referNumber, line, tnow)
                Next
                trx.Commit()
            End Using
            Return referNumber
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The adjustment row keeps the location's on-hand before it and the counted quantity; the
    ''' on-hand row at the location is set to the count (created when missing); the history row
    ''' takes the warehouse on-hand from before this line and the difference.
    ''' </summary>
    Private Sub InsertAdjustment_AndTransactionHistory(pReferNumber As String, pLine As AdjustmentLine, pAcutalDate As Date)
        Try
            ' The three-argument call gives the warehouse-wide on-hand, read before this line
            ' changes anything; it becomes the history row's LastOnhandQty.
            Dim lastOnhand = getLastStockOnhand(m_context, g_current_warehouse.WhouseCode, pLine.ItemCode)
            ' This location figure is re-read at save time rather than taken from the line's
            ' OnhandQty, so a stock movement since the line was added is counted against the newer
            ' number.
            Dim locationOnhand As Decimal = getLastStockOnhand(m_context, g_current_warehouse.WhouseCode, pLine.ItemCode, pLine.LocationCode)

            Dim adj As New tbl_trx_Adjustment
            With adj
                .WhouseCode = g_current_warehouse.WhouseCode
                .ReferNumber = pReferNumber
                .ItemCode = pLine.ItemCode
                .LocationCode = pLine.LocationCode
                .OperationCode = g_operation_adjustment
                .LastOnhandQty = locationOnhand
                .ActualQty = pLine.ActualQty
                ' The item's current cost is copied onto the adjustment row.
                .CostUnit = m_context.tbl_mas_items.Find(pLine.ItemCode).CostUnit
                .Remark = pLine.Remark
                .ActualBy = SELRETORCurrentUser.UserCode
                .ActualDate = pAcutalDate
                .IsActive = True
                .CreateDate = pAcutalDate
                .CreateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = pAcutalDate
                .LastUpdateBy = SELRETORCurrentUser.UserCode
            End With
            m_context.tbl_trx_Adjustment.Add(adj)
            ' The adjustment is saved before the history row is built, and that row reads
            ' adj.AdjustmentRunning.
            m_context.SaveChanges()

            ' The on-hand row is looked up by warehouse, item and location; FirstOrDefault takes
            ' the first when more than one matches.
            Dim ds = m_context.tbl_trx_Inventory.Where(Function(elm) elm.WhouseCode = g_current_warehouse.WhouseCode And elm.ItemCode = pLine.ItemCode And elm.LocationCode = pLine.LocationCode).FirstOrDefault
            If ds IsNot Nothing Then
                ds.OnhandQty = pLine.ActualQty
                ds.LastUpdateBy = SELRETORCurrentUser.UserCode
                ds.LastUpdateDate = pAcutalDate
            Else
                ' A location with no on-hand row gets one holding the count, with HoldQty 0.
                m_context.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = g_current_warehouse.WhouseCode, .ItemCode = pLine.ItemCode, .LocationCode = pLine.LocationCode,
                                                .OnhandQty = pLine.ActualQty, .HoldQty = 0, .LastUpdateBy = SELRETORCurrentUser.UserCode, .LastUpdateDate = pAcutalDate})
            End If
            m_context.SaveChanges()

            Dim his As New tbl_trx_TransactionHistory
            With his
                .WhouseCode = g_current_warehouse.WhouseCode
                .DocumentRunning = adj.AdjustmentRunning.ToString
                .ReferNumber = adj.ReferNumber
                .ItemCode = adj.ItemCode
                .LocationCode = adj.LocationCode
                .OperationCode = adj.OperationCode
                .Refer1 = ""
                .Refer2 = ""
                .Refer3 = ""
                .LastOnhandQty = lastOnhand
                ' The history records the change, not the count: on-hand 8 counted as 5 gives -3,
                ' and 8 counted as 12 gives +4.
                .ActualQty = pLine.ActualQty - locationOnhand
                .ActualBy = SELRETORCurrentUser.UserCode
                .ActualDate = pAcutalDate
            End With
            m_context.tbl_trx_TransactionHistory.Add(his)
            m_context.SaveChanges()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' One line of the grid.
    ''' </summary>
    Public Class AdjustmentLine
        Public Property ItemCode As String
        Public Property ItemDescription1 As String
        Public Property LocationCode As String
        Public Property OnhandQty As Decimal
        ''' <summary>
        ''' Only ActualQty, ItemCode, LocationCode and Remark are read when saving; OnhandQty is the
        ''' figure shown when the line was added.
        ''' </summary>
        Public Property ActualQty As Decimal
        Public Property Remark As String
    End Class
End Class
