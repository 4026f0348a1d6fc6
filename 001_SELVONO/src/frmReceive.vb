Imports System.ComponentModel

''' <summary>
''' Receives items into the current warehouse. Lines come from the scan box or the item search,
''' each at the default location shown when it was added; one save books them all under one RC
''' document number.
''' </summary>
Public Class frmReceive

    ''' <summary>
    ''' Context used by the item and location searches and the lookups. SaveData replaces it before
    ''' booking.
    ''' </summary>
    Private m_context As New DataEntities
    ''' <summary>
    ''' Holds the grid rows. ReceiveLine raises no change events, so code that edits a line in place
    ''' must call ResetItem for the grid to redraw it.
    ''' </summary>
    Private m_lines As New BindingList(Of ReceiveLine)

    Private Sub frmReceive_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The trial-limit check runs first and closes the form before anything is bound or
            ' checked.
            If modUtils.checkOverTrialLimit() Then
                Me.Close()
                Return
            End If
            rgvDetails.DataSource = m_lines
            ' getDefaultLocation may return Nothing. In that case addItem refuses every item until
            ' a location is chosen with btnBrowseLocation.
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
            ' Unlike frmMasterSupplier's check, no user group is exempt. Every user needs a
            ' permission row whose function ID matches this form's Name, upper-cased and trimmed.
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
        ' The location entity is kept in the Tag, where addItem reads it. The box shows code and
        ' name joined by a hyphen, or nothing when there is no location.
        txtDefaultLocation.Tag = pLocation
        txtDefaultLocation.Text = If(pLocation Is Nothing, "", pLocation.LocationCode & "-" & pLocation.LocationName)
    End Sub

    Private Sub txtScanBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScanBarcode.KeyDown
        Try
            ' Only Enter acts, and SuppressKeyPress stops the text box from processing that key
            ' further.
            If e.KeyCode <> Keys.Enter Then Exit Sub
            e.SuppressKeyPress = True
            Dim code = txtScanBarcode.Text.Trim
            ' A blank entry is ignored and the box is left as it is.
            If code = "" Then Exit Sub

            ' findActiveItem is given the trimmed text. A Nothing result means no item was found,
            ' and the message names the code.
            Dim item As tbl_mas_items = findActiveItem(m_context, code)
            If item Is Nothing Then
                MessageBox.Show("ไม่พบข้อมูลสินค้า " & code, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                addItem(item)
            End If
            ' The box is cleared whether or not the item was found, so the next scan starts empty.
            txtScanBarcode.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' The same item at the same location adds 1 to its line; otherwise a new line of 1 at the
    ''' item's unit cost.
    ''' </summary>
    Private Sub addItem(pItem As tbl_mas_items)
        ' The location is taken as it stands when the line is added. Choosing another default
        ' later leaves existing lines where they are.
        Dim loc = DirectCast(txtDefaultLocation.Tag, tbl_mas_Locations)
        If loc Is Nothing Then
            MessageBox.Show("กรุณาเลือกที่จัดเก็บสินค้า", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        ' Lines are keyed by item code and location code. Example: scanning item A twice at L1
        ' gives one line of 2. Switching the default to L2 and scanning A again adds a second line
        ' of 1.
        Dim line = m_lines.FirstOrDefault(Function(elm) elm.ItemCode = pItem.ItemCode And elm.LocationCode = loc.LocationCode)
        If line IsNot Nothing Then
            line.ActualQty += 1
            ' Needed because ReceiveLine does not tell the grid about the new quantity.
            m_lines.ResetItem(m_lines.IndexOf(line))
        Else
            ' A Nothing CostUnit on the item becomes 0.
            m_lines.Add(New ReceiveLine With {.ItemCode = pItem.ItemCode, .ItemDescription1 = pItem.ItemDescription1, .LocationCode = loc.LocationCode,
                                              .ActualQty = 1, .CostUnit = pItem.CostUnit.GetValueOrDefault(0), .Remark = ""})
        End If
    End Sub

    Private Sub btnAddItem_Click(sender As Object, e As EventArgs) Handles btnAddItem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim item = searchItem(m_context)
            ' When searchItem returns Nothing, no line is added.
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
            ' Removes the line bound to the selected grid row. With no current row, nothing
            ' happens.
            If rgvDetails.CurrentRow IsNot Nothing Then m_lines.Remove(DirectCast(rgvDetails.CurrentRow.DataBoundItem, ReceiveLine))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' validateData returns True when the lines are fine, which is the opposite sense to
            ' frmMasterSupplier's validateDataSaved.
            If validateData() = False Then
                Return
            End If
            If MessageBox.Show("ต้องการบันทึกการรับสินค้าเข้า ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Return
            End If

            ' SaveData throws on any failure, so the trial count, DisplayEdtion and clearing the
            ' lines happen only after a commit. On failure the lines stay for another try.
            Dim referNumber = SaveData()
            ' The count is of lines, not units: two lines of 5 each count as 2.
            UpdateTrialCount_Transaction(m_lines.Count)
            DisplayEdtion()
            MessageBox.Show("บันทึกรับสินค้าเข้า เลขที่เอกสาร " & referNumber & " เรียบร้อย", "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            m_lines.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' When the exception wraps another, the inner message is shown in a second box.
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
            For i = 0 To m_lines.Count - 1
                ' Each line's quantity is checked here. The row number in the message is 1-based.
                If m_lines(i).ActualQty <= 0 Then
                    MessageBox.Show("จำนวนรับเข้าต้องมากกว่า 0 ในแถวที่ " & (i + 1).ToString, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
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
            ' One timestamp is used for every row of the document.
            Dim tnow = Now
            ' The document number is generated before the transaction opens, outside it.
            Dim referNumber = GenerateOrderNumber.Receive()
            ' A fresh context reads the on-hand as stored now, not as an earlier save of this
            ' screen left it tracked.
            m_context = New DataEntities
            ' If any line throws, the Using block disposes the transaction without Commit. That
            ' rolls back the rows that earlier lines already wrote through their own SaveChanges
            ' calls.
            Using trx = m_context.Database.BeginTransaction()
                For Each line In m_lines
                    InsertInventoty_AndTransactionHistory(referNumber, line, tnow)
                Next
                trx.Commit()
            End Using
            Return referNumber
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The receipt row, then the on-hand row at the location (added to, or created), then the
    ''' history row with the warehouse on-hand from before this line.
    ''' </summary>
    Private Sub InsertInventoty_AndTransactionHistory(pReferNumber As String, pLine As ReceiveLine, pAcutalDate As Date)
        Try
            ' Read before any row of this line is saved. Example: with 10 on hand, all at L1, a
            ' line of 3 at L1 gives a history LastOnhandQty of 10 and an L1 on-hand of 13.
            Dim lastOnhand = getLastStockOnhand(m_context, g_current_warehouse.WhouseCode, pLine.ItemCode)

            Dim rec As New tbl_trx_Receive
            With rec
                .WhouseCode = g_current_warehouse.WhouseCode
                .ReferNumber = pReferNumber
                .ItemCode = pLine.ItemCode
                .LocationCode = pLine.LocationCode
                .OperationCode = g_operation_receive_fromConsignor
                .ActualQty = pLine.ActualQty
                .CostUnit = pLine.CostUnit
                .Remark = pLine.Remark
                .ActualBy = SELRETORCurrentUser.UserCode
                .ActualDate = pAcutalDate
                .IsActive = True
                .CreateDate = pAcutalDate
                .CreateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = pAcutalDate
                .LastUpdateBy = SELRETORCurrentUser.UserCode
            End With
            m_context.tbl_trx_Receive.Add(rec)
            ' Saved before the history row is built, because rec.ReceiveRunning is never set here
            ' and is read below for DocumentRunning.
            m_context.SaveChanges()

            ' On-hand rows are keyed by warehouse, item and location. A Nothing OnhandQty counts
            ' as 0, and a new row starts with HoldQty 0.
            Dim ds = m_context.tbl_trx_Inventory.Where(Function(elm) elm.WhouseCode = g_current_warehouse.WhouseCode And elm.ItemCode = pLine.ItemCode And elm.LocationCode = pLine.LocationCode).FirstOrDefault
            If ds IsNot Nothing Then
                ds.OnhandQty = ds.OnhandQty.GetValueOrDefault(0) + pLine.ActualQty
                ds.LastUpdateBy = SELRETORCurrentUser.UserCode
                ds.LastUpdateDate = pAcutalDate
            Else
                m_context.tbl_trx_Inventory.Add(New tbl_trx_Inventory With {.WhouseCode = g_current_warehouse.WhouseCode, .ItemCode = pLine.ItemCode, .LocationCode = pLine.LocationCode,
                                                .OnhandQty = pLine.ActualQty, .HoldQty = 0, .LastUpdateBy = SELRETORCurrentUser.UserCode, .LastUpdateDate = pAcutalDate})
            End If
            m_context.SaveChanges()

            Dim his As New tbl_trx_TransactionHistory
            With his
                .WhouseCode = g_current_warehouse.WhouseCode
                .DocumentRunning = rec.ReceiveRunning.ToString
                .ReferNumber = rec.ReferNumber
                .ItemCode = rec.ItemCode
                .LocationCode = rec.LocationCode
                .OperationCode = rec.OperationCode
                .Refer1 = ""
                .Refer2 = ""
                .Refer3 = ""
                .LastOnhandQty = lastOnhand
                .ActualQty = pLine.ActualQty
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
    Public Class ReceiveLine
        ''' <summary>
        ''' ItemCode and LocationCode together identify a line in addItem. These properties raise no
        ''' change events, hence the ResetItem call there.
        ''' </summary>
        Public Property ItemCode As String
        Public Property ItemDescription1 As String
        Public Property LocationCode As String
        ''' <summary>
        ''' Must be above 0 for every line when saving, as validateData checks.
        ''' </summary>
        Public Property ActualQty As Decimal
        Public Property CostUnit As Decimal
        Public Property Remark As String
    End Class
End Class
