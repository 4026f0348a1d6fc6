Imports System.Data.Entity
Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIssue
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Each form instance creates its own context at construction, so entities this form loads are
    ''' tracked separately from other forms.
    ''' </summary>
    Private m_context As New DataEntities
    ''' <summary>
    ''' Set once at the start of each save, so every issue, inventory and history row written for
    ''' one document carries the same timestamp.
    ''' </summary>
    Private m_currentDate As DateTime
    Private currentCheckEditor As Telerik.WinControls.UI.RadCheckBoxEditor
    ''' <summary>
    ''' Stays Nothing until assigned, so readers must handle Nothing.
    ''' </summary>
    Private m_defaultPayment As String = Nothing
    ''' <summary>
    ''' The document-level discount. It is subtracted once from the on-screen grand total, copied
    ''' unchanged onto every saved line, and reset to 0 by initialControl.
    ''' </summary>
    Private m_discountByDoc As Decimal = 0

    ''' <summary>
    ''' Every control field below is Nothing until InitializeComponent runs, so no code may touch
    ''' them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base RadForm still releases its handle and controls even if
        ' disposing the component container throws.
        Try
            ' Only on an explicit Dispose call. On the finalizer path (disposing False), managed
            ' objects may already be finalized. components stays Nothing when the designer added
            ' no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control instance to one of these fields moves its
    ''' Handles-bound event handlers to the new instance.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents txtScanBarcode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lblReaderStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Cells are read and written by column name throughout (ItemCode, LocationCode, SalesValue,
    ''' ActualQty, Discount, TotalPrice, Remark and others), so renaming a grid column in the
    ''' designer breaks the code that uses it.
    ''' </summary>
    Friend WithEvents rgvDetails As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnAddItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRemoveItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblGrandTotal As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnAddDiscount As Telerik.WinControls.UI.RadButton
    Friend WithEvents label4333 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents lblTotalPrice As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscountSummary As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscountByItem As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscountByDoc As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblMessageStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblSumQuantity As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' When checked, addItem prefers the location with the most stock over the default location.
    ''' </summary>
    Friend WithEvents chkAutoSelectLocation As Telerik.WinControls.UI.RadCheckBox
    ''' <summary>
    ''' Its Tag holds the selected tbl_mas_Locations entity, not just the text. addItem reads the
    ''' entity back from there.
    ''' </summary>
    Friend WithEvents txtDefaultLocation As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnBrowseLocation As Telerik.WinControls.UI.RadButton
    Friend WithEvents panelLocation As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnChooseSource As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents btbAddNewSource As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel

    Private Sub frmIssue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            ' When the check returns True, the form closes before any location or grid setup, and
            ' the Finally block still restores the cursor.
            If modUtils.checkOverTrialLimit() Then
                Me.Close()
                Return
            End If
            ' A Nothing result leaves the Tag empty. A later scan then fails in addItem unless
            ' auto-select finds a stocked location.
            setDefaultLocation(getDefaultLocation(m_context))
            initialControl()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmIssue_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus goes to the scan box once the form is visible, so a scanner's keystrokes land
        ' there without a click.
        txtScanBarcode.Focus()
    End Sub

    Private Sub frmIssue_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = Keys.Escape Then
                Me.Close()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the sale: no lines, no document discount, the scan box ready.
    ''' </summary>
    Private Sub initialControl()
        Try
            ' Called from Load, the clear button and after each save. It wipes the lines and
            ' resets the document discount, so the totals go back to zero.
            rgvDetails.Rows.Clear()
            m_discountByDoc = 0
            txtScanBarcode.Text = ""
            lblReaderStatus.Text = "Ready to scan."
            lblMessageStatus.Text = ""
            ' Recalculating on an empty grid writes 0.00 to every total label and 0 to the
            ' quantity label.
            calculateSummary()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub setDefaultLocation(pLocation As tbl_mas_Locations)
        ' Nothing is also stored, which clears the Tag. The label text keeps its old value in that
        ' case.
        txtDefaultLocation.Tag = pLocation
        If pLocation IsNot Nothing Then
            txtDefaultLocation.Text = pLocation.LocationCode & " - " & pLocation.LocationName
        End If
    End Sub

    Private Sub btnBrowseLocation_Click(sender As Object, e As EventArgs) Handles btnBrowseLocation.Click
        Try
            ' A cancelled search returns Nothing, and the current default location stays as it
            ' was.
            Dim location = searchLocation(m_context)
            If location IsNot Nothing Then setDefaultLocation(location)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub txtScanBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScanBarcode.KeyDown
        Try
            ' Only Enter with non-blank text triggers a lookup. A blank Enter returns before
            ' SuppressKeyPress, so that key is not suppressed.
            If e.KeyCode <> Keys.Enter OrElse txtScanBarcode.Text.Trim = "" Then Exit Sub
            Dim code As String = txtScanBarcode.Text.Trim
            ' The trimmed text is looked up as the item code, so spaces a scanner adds at either
            ' end do not cause a miss.
            Dim item As tbl_mas_items = findActiveItem(m_context, code)
            If item Is Nothing Then
                lblReaderStatus.Text = "Not found: " & code
                ' The not-found message goes to the status label. No dialog opens, so scanning can
                ' continue without a click.
                lblMessageStatus.Text = "ไม่พบสินค้านี้ในระบบ"
            Else
                addItem(item)
                lblReaderStatus.Text = "Found: " & code
                lblMessageStatus.Text = item.ItemDescription1
            End If
            ' The box is cleared whether or not the item was found, so the next scan starts from
            ' empty text.
            txtScanBarcode.Text = ""
            ' Stops the Enter key from going on to the text box after the scan is handled.
            e.SuppressKeyPress = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnAddItem_Click(sender As Object, e As EventArgs) Handles btnAddItem.Click
        Try
            ' A cancelled search leaves the grid unchanged. Focus still returns to the scan box.
            Dim item = searchItem(m_context, True)
            If item IsNot Nothing Then addItem(item)
            txtScanBarcode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' One line per item and location: the same item again at the same location adds 1 to its
    ''' quantity.
    ''' </summary>
    Private Sub addItem(pItem As tbl_mas_items)
        Try
            ' The default location chosen through setDefaultLocation. It may be Nothing.
            Dim location As tbl_mas_Locations = CType(txtDefaultLocation.Tag, tbl_mas_Locations)
            ' The stock query reads saved inventory, and nothing is saved until btnSave. Repeated
            ' scans of the same item therefore keep picking the same location, and so add to one
            ' line.
            If chkAutoSelectLocation.Checked Then
                ' The location holding most of the item, else the default one.
                Dim stockLocation As tbl_mas_Locations = (From elm In m_context.tbl_trx_Inventory
                                                          Where elm.WhouseCode = g_current_warehouse.WhouseCode And elm.ItemCode = pItem.ItemCode And elm.OnhandQty > 0
                                                          Order By elm.OnhandQty Descending
                                                          Select elm.tbl_mas_Locations).FirstOrDefault
                ' For example, with on-hand 5 at A and 8 at B in the current warehouse, B is
                ' chosen. With no positive on-hand anywhere, the default location stays.
                If stockLocation IsNot Nothing Then location = stockLocation
            End If
            ' Both the stock lookup and the default came back empty, so no line can be placed.
            If location Is Nothing Then
                Throw New Exception("ไม่พบที่จัดเก็บ ในระบบ! กรุณาสร้างที่จัดเก็บในระบบก่อน")
            End If
            ' Matches on item code and location code together. The same item at another location
            ' gets its own line.
            Dim row As Telerik.WinControls.UI.GridViewRowInfo = (From r In rgvDetails.Rows
                                                                 Where r.Cells("ItemCode").Value = pItem.ItemCode And r.Cells("LocationCode").Value = location.LocationCode).FirstOrDefault
            If row Is Nothing Then
                row = rgvDetails.Rows.AddNew
                row.Cells("ImageItem").Value = pItem.ThumbnailImage
                row.Cells("ItemCode").Value = pItem.ItemCode
                row.Cells("ItemDescription1").Value = pItem.ItemDescription1
                row.Cells("ItemDescription2").Value = pItem.ItemDescription2
                ' Missing prices and costs become 0 rather than Nothing, so the Decimal math in
                ' calculateSummary and saveIssue gets numbers.
                row.Cells("SalesValue").Value = pItem.PriceUnit.GetValueOrDefault(0)
                row.Cells("CostUnit").Value = pItem.CostUnit.GetValueOrDefault(0)
                row.Cells("LocationCode").Value = location.LocationCode
                row.Cells("LocationName").Value = location.LocationName
                ' A new line starts at 0 so that the shared increment below makes it 1. The same
                ' code path handles both new and repeated scans.
                row.Cells("ActualQty").Value = 0D
                row.Cells("Discount").Value = 0D
                ' Reads the on-hand for the whole warehouse at the time the line is added. It is
                ' not refreshed on later scans of the same line.
                row.Cells("OnhandQty").Value = getLastStockOnhand(m_context, g_current_warehouse.WhouseCode, pItem.ItemCode)
            End If
            ' For example, the first scan sets ActualQty to 1 and a second scan of the same item
            ' at the same location raises it to 2.
            row.Cells("ActualQty").Value = row.Cells("ActualQty").Value + 1
            calculateSummary()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Line total = price x quantity; grand total = line totals less line and document discounts.
    ''' </summary>
    Private Sub calculateSummary()
        Dim totalPrice As Decimal = 0
        Dim discountByItem As Decimal = 0
        Dim sumQuantity As Decimal = 0
        For Each row In rgvDetails.Rows
            ' Rewrites every line's TotalPrice from its current price and quantity. This keeps the
            ' line totals in step after any change to price, quantity or removal.
            row.Cells("TotalPrice").Value = CDec(row.Cells("SalesValue").Value) * CDec(row.Cells("ActualQty").Value)
            totalPrice += row.Cells("TotalPrice").Value
            ' Line discounts are amounts in currency and are summed as they are, not applied as
            ' rates.
            discountByItem += row.Cells("Discount").Value
            sumQuantity += row.Cells("ActualQty").Value
        Next
        lblTotalPrice.Text = totalPrice.ToString("#,##0.00")
        lblDiscountByItem.Text = discountByItem.ToString("#,##0.00")
        lblDiscountByDoc.Text = m_discountByDoc.ToString("#,##0.00")
        ' For example, lines of 100 x 2 and 50 x 1 with a 10 line discount, plus a document
        ' discount of 20, give total 250, discount 30 and grand total 220.
        lblDiscountSummary.Text = (discountByItem + m_discountByDoc).ToString("#,##0.00")
        lblGrandTotal.Text = (totalPrice - discountByItem - m_discountByDoc).ToString("#,##0.00")
        ' The ## format drops zero decimals: 3 shows as 3 and 2.5 as 2.5.
        lblSumQuantity.Text = sumQuantity.ToString("#,##0.##")
    End Sub

    Private Sub rgvDetails_CellValueChanged(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgvDetails.CellValueChanged
        ' Any edit in the grid, such as typing a quantity or price, refreshes the totals at once.
        calculateSummary()
    End Sub

    Private Sub rgvDetails_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgvDetails.CommandCellClick
        Try
            Select Case e.Column.Name
                Case "RemoveItem"
                    ' Removes only this line. Clearing the whole sale goes through btnRemoveItem
                    ' instead.
                    rgvDetails.Rows.Remove(e.Row)
                Case "AddDiscount"
                    Dim frm As New FrmInputDiscount
                    ' The dialog opens showing the line's current discount. Only an OK result
                    ' writes its value back, so Cancel keeps the old one.
                    frm.return_discount_value = e.Row.Cells("Discount").Value
                    If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                        e.Row.Cells("Discount").Value = frm.return_discount_value
                    End If
            End Select
            ' Runs after both command columns. A click in any other command column just
            ' recalculates.
            calculateSummary()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' A double-click on a line's price offers the item's price types.
    ''' </summary>
    Private Sub rgvDetails_DoubleClick(sender As Object, e As EventArgs) Handles rgvDetails.DoubleClick
        Try
            ' A double-click can land outside any cell, such as on a header or empty space, which
            ' leaves no current row or column.
            If rgvDetails.CurrentRow Is Nothing OrElse rgvDetails.CurrentColumn Is Nothing Then Exit Sub
            If rgvDetails.CurrentColumn.Name <> "SalesValue" Then Exit Sub
            Dim row As Telerik.WinControls.UI.GridViewRowInfo = rgvDetails.CurrentRow
            Dim frm As New frmSearchData
            Dim lst As New List(Of FieldInfoSearch)
            lst.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "PriceType", .FieldName = "PriceType", .HeaderText = "ประเภทราคา", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = True}))
            lst.Add(New FieldInfoSearch(New Telerik.WinControls.UI.GridViewTextBoxColumn With {.Name = "PriceValue", .FieldName = "PriceValue", .HeaderText = "ราคา", .TextAlignment = ContentAlignment.MiddleRight, .Width = 100, .IsVisible = True}))
            frm.SelectColumn = lst
            ' The picker lists the prices returned for this line's item code. Its selection is
            ' cast back to ItemPrice below.
            frm.ObjectDataSource = getAllPrice(row.Cells("ItemCode").Value)
            frm.FormCaption = "เลือกราคาสินค้า"
            frm.StartPosition = FormStartPosition.CenterScreen
            If frm.ShowDialog = Windows.Forms.DialogResult.OK AndAlso frm.ObjectSelected IsNot Nothing Then
                Dim price As ItemPrice = CType(frm.ObjectSelected, ItemPrice)
                ' A price with no value becomes 0. The change applies to this line only and not to
                ' the item's stored price.
                row.Cells("SalesValue").Value = price.PriceValue.GetValueOrDefault(0)
                ' The free item is marked as such on its line, as its price is 0.
                If price.PriceType = g_priceType_Free Then row.Cells("Remark").Value = g_priceType_Free
                ' Only runs after OK with a selection. Closing the picker otherwise leaves the
                ' price and totals as they were.
                calculateSummary()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnAddDiscount_Click(sender As Object, e As EventArgs) Handles btnAddDiscount.Click
        Try
            Dim frm As New FrmInputDiscount
            ' Opens with the current document discount. Cancel keeps it unchanged.
            frm.return_discount_value = m_discountByDoc
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_discountByDoc = frm.return_discount_value
                calculateSummary()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnRemoveItem_Click(sender As Object, e As EventArgs) Handles btnRemoveItem.Click
        Try
            ' Clears every line and the document discount, not just the selected row.
            initialControl()
            txtScanBarcode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Exit Sub inside the Try still runs the Finally, so the wait cursor is reset.
            If rgvDetails.RowCount = 0 Then
                MessageBox.Show("ไม่พบรายการสินค้าที่ต้องการบันทึก", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Dim askResult As DialogResult = MessageBox.Show("คุณต้องการบันทึกรายการขายสินค้า ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If askResult = System.Windows.Forms.DialogResult.No Then Exit Sub

            ' Saving comes first. An exception here reaches the Catch before the trial count,
            ' printing or clearing run, so the lines stay on screen.
            Dim referNumber As String = saveIssue()
            ' Counts grid lines, not units. Three lines of 5 pieces each add 3.
            UpdateTrialCount_Transaction(rgvDetails.RowCount)
            Call DisplayEdtion()
            ' The grid is cleared only after printing returns. An exception from printing leaves
            ' the saved lines on screen.
            printIssue(referNumber)
            initialControl()
            MessageBox.Show("บันทึกข้อมูลเรียบร้อย เลขที่เอกสาร " & referNumber, "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            txtScanBarcode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes every line in one transaction: the issue row, the lowered on-hand at the line's
    ''' location and a history row holding the warehouse's on-hand before the line.
    ''' </summary>
    Private Function saveIssue() As String
        Try
            ' Captured once per document so all rows below share one time.
            m_currentDate = Now
            ' One reference number per sale. Every line is saved as its own tbl_trx_Issue row
            ' carrying it, and printIssue finds the lines again by this number.
            Dim referNumber As String = GenerateOrderNumber.Issue()
            Dim whouseCode As String = g_current_warehouse.WhouseCode
            Dim userCode As String = SELRETORCurrentUser.UserCode
            ' Writes go through a new context, not m_context. Nothing saved here is added to what
            ' m_context is tracking.
            Using db As New DataEntities
                ' Each SaveChanges below runs inside this transaction. If any line throws, the
                ' Using disposes the transaction without Commit and every earlier line of the
                ' document rolls back.
                Using trans = db.Database.BeginTransaction()
                    For Each row In rgvDetails.Rows
                        Dim itemCode As String = row.Cells("ItemCode").Value
                        Dim locationCode As String = row.Cells("LocationCode").Value
                        Dim actualQty As Decimal = row.Cells("ActualQty").Value
                        ' Read before this line's inventory change is saved, so it holds the
                        ' on-hand before this line.
                        Dim lastOnhand As Decimal = getLastStockOnhand(db, whouseCode, itemCode)

                        Dim issue As New tbl_trx_Issue
                        With issue
                            .WhouseCode = whouseCode
                            .ReferNumber = referNumber
                            .ItemCode = itemCode
                            .LocationCode = locationCode
                            .OperationCode = g_operation_issue_toCustomer
                            .SalesValue = row.Cells("SalesValue").Value
                            .CostUnit = row.Cells("CostUnit").Value
                            .ActualQty = actualQty
                            .TotalPrice = row.Cells("TotalPrice").Value
                            .DiscountByItem = row.Cells("Discount").Value
                            ' The whole document discount is stored on every line, while
                            ' GrandTotal below subtracts only the line discount. For example, 50 x
                            ' 3 with a 10 line discount gives TotalPrice 150 and GrandTotal 140,
                            ' whatever DiscountByDoc is.
                            .DiscountByDoc = m_discountByDoc
                            .GrandTotal = .TotalPrice - .DiscountByItem
                            .PaymentType = m_defaultPayment
                            ' Holds the free-price marker when one was set by double-click,
                            ' otherwise whatever the Remark cell holds.
                            .Remark = row.Cells("Remark").Value
                            .ActualBy = userCode
                            .ActualDate = m_currentDate
                            .IsActive = True
                            .CreateDate = m_currentDate
                            .CreateBy = userCode
                            .LastUpdateDate = m_currentDate
                            .LastUpdateBy = userCode
                        End With
                        db.tbl_trx_Issue.Add(issue)

                        Dim inventory As tbl_trx_Inventory = (From elm In db.tbl_trx_Inventory
                                                              Where elm.WhouseCode = whouseCode And elm.ItemCode = itemCode And elm.LocationCode = locationCode).FirstOrDefault
                        If inventory Is Nothing Then
                            ' Stock is issued even from a location with no inventory row. The new
                            ' row starts without OnhandQty, so issuing 2 leaves it at -2.
                            inventory = New tbl_trx_Inventory With {.WhouseCode = whouseCode, .ItemCode = itemCode, .LocationCode = locationCode, .HoldQty = 0}
                            db.tbl_trx_Inventory.Add(inventory)
                        End If
                        ' Can go below zero. Nothing checks the result against the quantity
                        ' available.
                        inventory.OnhandQty = inventory.OnhandQty.GetValueOrDefault(0) - actualQty
                        inventory.LastUpdateBy = userCode
                        inventory.LastUpdateDate = m_currentDate
                        ' Saved before the history row is built, so IssueRunning is read after the
                        ' store has filled in any generated value for it.
                        db.SaveChanges()

                        Dim history As New tbl_trx_TransactionHistory
                        With history
                            .WhouseCode = whouseCode
                            ' Links the history row to the issue row saved just above.
                            .DocumentRunning = issue.IssueRunning.ToString
                            .ReferNumber = referNumber
                            .ItemCode = itemCode
                            .LocationCode = locationCode
                            .OperationCode = g_operation_issue_toCustomer
                            .Refer1 = ""
                            .Refer2 = ""
                            .Refer3 = ""
                            .LastOnhandQty = lastOnhand
                            .ActualQty = actualQty
                            .ActualBy = userCode
                            .ActualDate = m_currentDate
                        End With
                        db.tbl_trx_TransactionHistory.Add(history)
                        db.SaveChanges()
                    Next
                    ' Reached only after every line has been saved. The document is committed as a
                    ' whole.
                    trans.Commit()
                End Using
            End Using
            Return referNumber
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Prints what the configured DefaultIssuePrint asks for; NoPrint prints nothing.
    ''' </summary>
    Private Sub printIssue(ByVal pReferNumber As String)
        Try
            ' Runs before the print setting is read on each print.
            getConfiguration()
            ' Uses the form's context, not the one saveIssue used, so it reads the committed rows
            ' from the database.
            Dim objPrinting As New Printing(m_context)
            Dim result As String = ""
            Select Case globalConfig.default_issue_print
                Case g_configValue_PrintSlip
                    result = objPrinting.PrintIssueInvoice(pReferNumber, False, g_config_VatSelected)
                Case g_configValue_PrintAddress
                    ' Distinct gives one entry per customer even when several lines share one. An
                    ' empty list skips the print.
                    Dim customers As List(Of tbl_mas_Customers) = (From elm In m_context.tbl_trx_Issue
                                                                   Where elm.ReferNumber = pReferNumber And elm.CustomerCode IsNot Nothing
                                                                   Select elm.tbl_mas_Customers).Distinct.ToList
                    If customers.Count > 0 Then result = objPrinting.PrintCustomerA5(customers)
            End Select
            ' The printing calls return text to show. An empty string, including when no print
            ' case matched, shows nothing.
            If result <> "" Then
                MessageBox.Show(result, "พิมพ์เอกสาร", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
