' Saves an item master record from this form: the save button validates, asks for confirmation,
' then calls saveSOData. saveSOData inserts a new tbl_mas_items row, or updates the row whose code
' matches the text box. A new item with a default quantity above zero also gets an opening
' receipt, an inventory balance change and a stock history row, all in one database transaction.
' All three methods share m_context, which is replaced after a failed save and rebuilt to reload
' the item after a non-dialog save. The outcome travels back in a ResultReturn carrying a flag,
' message, item code and entity.
Imports System.Data.Entity

Partial Public Class frmMasterItem

    ''' <summary>
    ''' Steps run in a fixed order: validate, confirm, save, then either hand the saved item to the
    ''' dialog's opener or reload it into the form. validateDataSaved returns True when saving must
    ''' stop, and it has already shown its own message by then.
    ''' </summary>
    Private Sub btnSaveOrder_Click(sender As Object, e As EventArgs) Handles btnSaveOrder.Click
        Try
            Dim result As ResultReturn
            ' The Finally block restores the cursor on every exit, including each Exit Sub inside
            ' the Try.
            Cursor.Current = Cursors.WaitCursor
            If validateDataSaved() Then
                Exit Sub
            End If

            If MessageBox.Show("ต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            result = saveSOData()
            If result.value Then
                MessageBox.Show(result.message, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                ' isOpenAsDialog is nullable, and Nothing behaves as False here, so the form
                ' reloads the item instead of closing.
                If isOpenAsDialog Then
                    ' The saved entity is stored before DialogResult is set, so the opener can
                    ' read it once the modal form closes with OK.
                    _return_Item = result.Object1Return
                    DialogResult = Windows.Forms.DialogResult.OK
                Else
                    ' A new context makes the reload read the row from the database rather than
                    ' entities cached by the previous context.
                    m_context = New DataEntities
                    Dim data = From element In m_context.tbl_mas_items Where element.ItemCode = result.Refer1Return
                    Dim ds = data.FirstOrDefault()
                    BindingData(ds)
                End If

            Else
                MessageBox.Show(result.message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

        Catch ex As Exception
            ' Exceptions rethrown by validateDataSaved end up here, shown as an error box with
            ' nothing saved.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            Exit Sub
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Returns True at the first failed check, after showing its message, and False only when every
    ''' check passes. It can change the item code box through generateProductCode.
    ''' </summary>
    Private Function validateDataSaved() As Boolean
        Try
            ' Generation runs before the other checks, so whatever code it leaves in the box is
            ' what gets validated.
            If txtItemCode.Text.Trim = "Automatic" Then
                generateProductCode()
            End If

            If txtItemCode.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Product Code", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If

            ' A disabled code box with text still in lblMessageGenerateCode blocks the save until
            ' the user completes what that label asks for.
            If txtItemCode.Enabled = False And lblMessageGenerateCode.Text.Trim <> "" Then
                MessageBox.Show("กรุณาป้อนข้อมูลให้ครบ ตามการแจ้งเตือน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If

            ' A location is required only when an opening quantity will be received, because
            ' saveSOData casts this Tag to tbl_mas_Locations in that case; a quantity of zero
            ' skips the check.
            If txtDefaultQty.Value > 0 Then
                If txtDefaultLocation.Tag Is Nothing Then
                    MessageBox.Show("กรุณาเลือกที่จัดเก็บสินค้า", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    btnBrowseLocation.Focus()
                    Return True
                End If
            End If

            ' A Nothing Tag means no existing item is loaded, so the code is checked for
            ' duplicates by exact trimmed match. saveSOData later matches case-insensitively, so
            ' typing "abc" when "ABC" exists passes here and then updates "ABC".
            If (txtItemCode.Tag Is Nothing) Then
                Dim picode = txtItemCode.Text.Trim
                Dim data = From element In m_context.tbl_mas_items Where element.ItemCode = picode
                Dim dataItem = data.FirstOrDefault
                If Not dataItem Is Nothing Then
                    MessageBox.Show("รหัสสินค้านี้ มีอยู่ในระบบอยู่แล้ว", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return True
                End If
            End If

            Return False
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Looks up the item by trimmed, upper-cased code: no match inserts a new row, a match updates
    ''' it. Exceptions are turned into a failed ResultReturn rather than thrown.
    ''' </summary>
    Private Function saveSOData() As ResultReturn
        Dim rs = New ResultReturn
        Try
            Dim ds As tbl_mas_items
            Dim tnow = Now()

            Dim data = From element In m_context.tbl_mas_items Where element.ItemCode.Trim.ToUpper = txtItemCode.Text.Trim.ToUpper
            ds = data.FirstOrDefault()
            If ds Is Nothing Then
                'ADD ITEM
                ds = New tbl_mas_items()

                With ds
                    .ItemCode = txtItemCode.Text.Trim()
                    ' A new item's barcode starts out equal to its item code.
                    .Barcode = .ItemCode
                    .ItemDescription1 = txtItemDescription1.Text.Trim
                    .ItemDescription2 = txtItemDescription2.Text.Trim
                    .UnitCode = rdUnitCode.SelectedValue
                    ' If no item group is held in the Tag, reading ItemGroupCode throws, and the
                    ' catch reports the failure.
                    .ItemGroupCode = DirectCast(txtItemGroup.Tag, tbl_mas_ItemGroup).ItemGroupCode
                    .CostUnit = spUnitCost.Value
                    ' New items start with an average cost of 0; the update path takes it from
                    ' lblAverageCost instead.
                    .CostAvg = 0
                    .PriceUnit = spUnitPrice.Value
                    .PriceWholesale1 = spWholeSale1.Value
                    .PriceWholesale2 = spWholeSale2.Value
                    .PriceWholesale3 = spWholeSale3.Value
                    .PriceWholesale4 = spWholeSale4.Value
                    .IsActive = chkActive.Checked
                    If pbPictureThumbnail.Tag IsNot Nothing Then
                        ' ToArray copies the bytes, so the entity does not share the array held in
                        ' the picture box Tag.
                        .ThumbnailImage = CType(pbPictureThumbnail.Tag, Byte()).ToArray()
                    Else
                        .ThumbnailImage = Nothing
                    End If

                    .MinStock = spMinStock.Value
                    .MaxStock = spMaxStock.Value
                    .IsAlert = switchIsAlert.Value
                    .Remark = txtReamark.Text.Trim()
                    .CreateDate = tnow
                    .CreateBy = SELRETORCurrentUser.UserCode
                    .LastUpdateDate = tnow
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With

                m_context.tbl_mas_items.Add(ds)
                ' The item row and its opening stock are committed together, so a failed receipt
                ' step leaves no item behind and the method reports failure.
                Dim tx = m_context.Database.BeginTransaction()
                ' This first save inserts the item row before any receipt or inventory rows refer
                ' to its code.
                m_context.SaveChanges()

                If txtDefaultQty.Value > 0 Then

                    ' The DirectCast relies on validateDataSaved having required a location
                    ' whenever the quantity is above zero.
                    InsertInventoty_AndTransactionHistory(m_context, ds.ItemCode, DirectCast(txtDefaultLocation.Tag, tbl_mas_Locations).LocationCode, txtDefaultQty.Value, tnow)
                End If
                tx.Commit()

            Else
                ' The update path leaves ItemCode, Barcode, ItemGroupCode, CreateDate and CreateBy
                ' as they were stored.
                With ds
                    .ItemDescription1 = txtItemDescription1.Text.Trim
                    .ItemDescription2 = txtItemDescription2.Text.Trim
                    .UnitCode = rdUnitCode.SelectedValue
                    .CostUnit = spUnitCost.Value
                    ' The label text is converted implicitly; text that is not a number throws,
                    ' and the catch returns it as a failure.
                    .CostAvg = lblAverageCost.Text
                    .PriceUnit = spUnitPrice.Value
                    .PriceWholesale1 = spWholeSale1.Value
                    .PriceWholesale2 = spWholeSale2.Value
                    .PriceWholesale3 = spWholeSale3.Value
                    .PriceWholesale4 = spWholeSale4.Value
                    .IsActive = chkActive.Checked
                    If pbPictureThumbnail.Tag IsNot Nothing Then
                        .ThumbnailImage = CType(pbPictureThumbnail.Tag, Byte()).ToArray()
                    Else
                        .ThumbnailImage = Nothing
                    End If

                    .MinStock = spMinStock.Value
                    .MaxStock = spMaxStock.Value
                    .IsAlert = switchIsAlert.Value
                    .Remark = txtReamark.Text.Trim()
                    .LastUpdateDate = tnow
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                End With
                m_context.SaveChanges()
            End If

            ' On the update path ds.ItemCode is the stored code, which may differ in case or
            ' spacing from what was typed.
            rs.message = "บันทึกสินค้า " & ds.ItemCode & " เรียบร้อย."
            rs.value = True
            rs.Refer1Return = ds.ItemCode
            rs.Object1Return = ds
            Return rs
        Catch ex As Exception
            ' Disposing the context rolls back an open transaction; a fresh one lets the next save
            ' start clean.
            m_context.Dispose()
            m_context = New DataEntities
            rs.value = False
            rs.message = ex.Message
            Return rs
        End Try
    End Function
    ''' <summary>
    ''' Each step calls SaveChanges on its own, inside the caller's transaction.
    ''' </summary>
    Private Sub InsertInventoty_AndTransactionHistory(pContext As DataEntities, pItemCode As String, pLocationCode As String, pReceivedQty As Decimal, pAcutalDate As Date)
        Dim itemCode = pItemCode
        Dim locationCode = pLocationCode
        Try

            ' The balance is read before the receipt is saved, so the history row records the
            ' quantity on hand before this receipt.
            Dim lastOnhand = getLastStockOnhand(m_context, g_current_warehouse.WhouseCode, itemCode)
            ' The reference is the receive prefix followed by 14 digits running from year to
            ' second, so two receipts in the same second share a reference.
            Dim referNumber = g_prefix_receive & pAcutalDate.ToString("yyyyMMddHHmmss")

            Dim rec As New tbl_trx_Receive
            With rec
                .WhouseCode = g_current_warehouse.WhouseCode
                .ReferNumber = referNumber
                .ItemCode = itemCode
                .ActualQty = pReceivedQty
                .OperationCode = g_operation_receive_fromConsignor
                .LocationCode = locationCode
                .Remark = ""
                .ActualBy = SELRETORCurrentUser.UserCode
                .ActualDate = pAcutalDate
                .IsActive = True
                .CreateDate = pAcutalDate
                .CreateBy = SELRETORCurrentUser.UserCode
                .LastUpdateDate = pAcutalDate
                .LastUpdateBy = SELRETORCurrentUser.UserCode
            End With
            m_context.tbl_trx_Receive.Add(rec)
            ' Saving here makes rec.ReceiveRunning, read later for the history row, hold whatever
            ' value the insert produced.
            m_context.SaveChanges()

            'Check inventory row = ?
            Dim data = From element In m_context.tbl_trx_Inventory Where element.WhouseCode = g_current_warehouse.WhouseCode And element.ItemCode = itemCode And element.LocationCode = locationCode
            ' One balance row is kept per warehouse, item and location: an existing row is
            ' increased (10 on hand plus 5 received gives 15), otherwise a new row is created.
            Dim ds = data.FirstOrDefault()
            If Not ds Is Nothing Then
                With ds
                    ' .Value throws if OnhandQty is Nothing, which aborts the whole transaction.
                    .OnhandQty = .OnhandQty.Value + pReceivedQty
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                    .LastUpdateDate = pAcutalDate
                End With
                m_context.SaveChanges()
            Else
                'has not row stock balane
                Dim newInventory As New tbl_trx_Inventory
                With newInventory
                    .WhouseCode = g_current_warehouse.WhouseCode
                    .ItemCode = itemCode
                    .LocationCode = locationCode
                    ' A new balance row starts at the received quantity with nothing held.
                    .OnhandQty = pReceivedQty
                    .HoldQty = 0
                    .LastUpdateBy = SELRETORCurrentUser.UserCode
                    .LastUpdateDate = pAcutalDate
                End With
                m_context.tbl_trx_Inventory.Add(newInventory)
                m_context.SaveChanges()
            End If


            'LOG STOCK TRANSACTION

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
                ' The history row keeps the balance before the receipt alongside the received
                ' quantity, so the balance afterwards is their sum.
                .LastOnhandQty = lastOnhand
                .ActualQty = pReceivedQty
                .ActualBy = SELRETORCurrentUser.UserCode
                .ActualDate = pAcutalDate
            End With
            m_context.tbl_trx_TransactionHistory.Add(his)
            m_context.SaveChanges()

        Catch ex As Exception
            ' Rethrowing sends the error to saveSOData's catch, which discards the context along
            ' with its uncommitted transaction.
            Throw ex

        End Try
    End Sub

End Class
