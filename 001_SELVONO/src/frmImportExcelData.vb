' Imports Excel workbooks of product data into the database from a form. Browsing for a file lists
' the workbook's sheet names in a side panel. Reading the chosen sheet turns rows 2 onward into
' DataImport objects and binds them to the rgvDataImport grid for review. Verify and Save reads
' those objects back from the grid and then adds or updates records in a fixed order: item groups,
' then units, then items, then a stock receipt, inventory and history record for each row with a
' positive quantity. All database work goes through the single m_context, and a permission lookup
' on load decides whether saving is offered.
Imports System.IO
Imports System.Runtime.InteropServices.Marshal 'Used to clean up after Excel is finished
Imports Excel = Microsoft.Office.Interop.Excel

Public Class frmImportExcelData

    ''' <summary>
    ''' The trial check runs before anything else, so an over-limit install closes the form before
    ''' the grid or permissions are touched. Any exception from init or checkPermission ends up in
    ''' the message box below, because both rethrow.
    ''' </summary>
    Private Sub frmImportExcelData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            If modUtils.checkOverTrialLimit() Then
                Me.Close()
                Return
            End If
            ' The row header column holds the 1-based row numbers that
            ' rgvDataImport_ViewCellFormatting writes, which match the row numbers validateData
            ' reports.
            rgvDataImport.TableElement.RowHeaderColumnWidth = 50
            init()
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Finds the current user's permission entry whose function ID equals this form's Name, trimmed
    ''' and compared case-insensitively. Renaming the form therefore changes which entry applies. A
    ''' missing entry, or one without access, closes the form. Modify rights only decide whether the
    ''' save button is shown, so a read-only user can still browse and preview a sheet.
    ''' </summary>
    Private Sub checkPermission()
        Try
            Dim item_list As IEnumerable(Of tbl_mas_PermissionUser) = From elem In modUtils.SELRETORCurrentUserPerssmion Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
            ' If several entries match, the first one is used and the rest are ignored.
            Dim p As tbl_mas_PermissionUser = (From elem In item_list Select elem).FirstOrDefault

            If p Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
            Else
                If p.IsAccess = False Then 'access check
                    MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Me.Close()
                Else 'accessed
                    ' Hiding the button is the only thing that keeps a user without modify rights
                    ' from running SaveData.
                    If p.IsModify = False Then
                        btnVerifyAndSave.Visible = False
                    Else
                        btnVerifyAndSave.Visible = True
                    End If
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to its empty state. It runs on load and after every successful save, so
    ''' saved rows leave the grid and can't be saved a second time without reading the sheet again.
    ''' </summary>
    Private Sub init()
        Try
            palelExcelSheet.Visible = False
            lblFilePath.Text = ""
            rgvDataImport.DataSource = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The stream is opened only to confirm that the chosen file can be read. Excel reopens the
    ''' workbook by its path in PreviewMultipleSheet, and the stream is closed in the inner Finally
    ''' either way.
    ''' </summary>
    Private Sub btnBrowseFile_Click(sender As Object, e As EventArgs) Handles btnBrowseFile.Click
        Try
            Dim fileToOpen As OpenFileDialog = New OpenFileDialog()
            Dim myStream As System.IO.Stream = Nothing
            fileToOpen.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            ' The first filter entry is the default, so both .xls and .xlsx files show at first.
            fileToOpen.Filter = "All Excel Files|*.xls;*.xlsx|All Files|*.*|Excel 97-2003 WorkBook|*.xls|Excel WorkBook|*.xlsx"
            If (fileToOpen.ShowDialog(Me) = DialogResult.OK) Then
                Cursor.Current = Cursors.WaitCursor
                Try
                    myStream = fileToOpen.OpenFile()
                    If (myStream IsNot Nothing) Then
                        lblFilePath.Text = fileToOpen.FileName
                        ' Errors here, including those from Excel, are caught by the inner Catch
                        ' and shown with the "Cannot read file" prefix.
                        PreviewMultipleSheet(lblFilePath.Text.Trim)
                    End If
                Catch Ex As Exception
                    MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (fileToOpen IsNot Nothing) Then
                        If (myStream IsNot Nothing) Then
                            myStream.Close()
                        End If
                    End If
                End Try
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Starts a separate Excel instance only to list the sheet names, in workbook order. The first
    ''' sheet is preselected so Read Preview has a name to pass to ExcelTemplateRead. Excel is quit
    ''' and its COM objects are released before returning, and ExcelTemplateRead later opens the
    ''' file again.
    ''' </summary>
    Private Sub PreviewMultipleSheet(ByVal pExcelPath As String)
        Dim xlApp As Excel.Application = Nothing          ''create instance of Excel.Application
        Dim xlWB As Excel.Workbook = Nothing
        Try
            xlApp = New Excel.ApplicationClass()
            xlWB = xlApp.Workbooks.Open(pExcelPath)
            lstExcelViewSheet.Items.Clear()
            For Each WSheet As Excel.Worksheet In xlWB.Worksheets
                lstExcelViewSheet.Items.Add(WSheet.Name)
            Next WSheet
            palelExcelSheet.Visible = True
            ' With no sheets listed, nothing is selected, and Read Preview then fails on the empty
            ' selection and reports it.
            If lstExcelViewSheet.Items.Count > 0 Then
                lstExcelViewSheet.SelectedIndex = 0
            End If
            xlWB.Close()      '' Close the Workbook
            xlApp.Quit()
            releaseObject(xlApp) 'Call Sub to ensure Excel closes and is removed from Task Manager
            releaseObject(xlWB)
        Catch Ex As Exception
            Throw Ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs strictly in order: validate the grid, ask for confirmation, save, report, reset.
    ''' Returning early after a failed validation or a No answer leaves the grid untouched. A failed
    ''' save also leaves the grid as it is, so the user can retry after fixing the cause.
    ''' </summary>
    Private Sub btnVerifyAndSave_Click(sender As Object, e As EventArgs) Handles btnVerifyAndSave.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim result As Boolean = validateData()
            If result = False Then
                Return
            End If
            Dim cf As DialogResult = MessageBox.Show("ต้องการบันทึกข้อมูลสินค้า และนำเข้าสต๊อก ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If cf = DialogResult.No Then
                Return
            End If
            SaveData()
            MessageBox.Show("บันทึกข้อมูลเรียบร้อย", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            init()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' The second box shows the inner exception's message as well, because the outer
            ' message alone may not say why the save failed.
            If ex.InnerException IsNot Nothing Then
                MessageBox.Show(ex.InnerException.Message, "Inner Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            End If
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' One context lives for the whole form, so entities loaded or added during one save stay
    ''' tracked for the next; a failed save replaces it.
    ''' </summary>
    Private m_context As DataEntities = New DataEntities
    Private m_currentDate As DateTime
    Private m_defaultPayment As String = Nothing
    ''' <summary>
    ''' Works on the DataImport objects bound to the grid, so edits made in the grid are what get
    ''' saved. Each add or update is committed by its own SaveChanges call. An exception partway
    ''' through therefore leaves earlier groups, units, items and receipts in the database. Groups
    ''' and units are written before items, so the codes an item refers to exist by the time the
    ''' item is saved. The function returns True or throws; it never returns False.
    ''' </summary>
    Private Function SaveData() As Boolean
        Try
            Dim result As Boolean = False
            ' A single timestamp is used for every record in this save. Every receipt built from
            ' it therefore gets the same reference number.
            Dim pCurrentDate As DateTime = Now

            '---convert list data from datagridview
            Dim ldata As List(Of DataImport) = New List(Of DataImport)
            For Each row As Telerik.WinControls.UI.GridViewRowInfo In rgvDataImport.Rows
                ' This cast holds because ExcelTemplateRead binds the grid to a List(Of
                ' DataImport).
                ldata.Add(CType(row.DataBoundItem, DataImport))
            Next

            '----------------------------------------------------------------------------------Add/Update item group
            Dim groupList = (From elm In ldata
                             Group By elm.ItemGroupCode, elm.ItemGroupName Into Group
                             Select ItemGroupCode, ItemGroupName).ToList()

            ' Grouping is by the pair of code and name. The same code with two different names
            ' gives two passes over one database row, and the later name wins. Codes differing
            ' only in case also give two passes: "ab" adds the group, then "AB" finds it through
            ' the upper-cased lookup and updates it.
            For Each ig In groupList
                ' Each pass queries the database again, so a group added in an earlier pass is
                ' found here instead of being added twice.
                Dim itemGroup As tbl_mas_ItemGroup = m_context.tbl_mas_ItemGroup.Where(Function(element) element.ItemGroupCode.Trim.ToUpper = ig.ItemGroupCode.Trim.ToUpper).Select(Function(element) element).FirstOrDefault
                If itemGroup IsNot Nothing Then
                    'update
                    itemGroup.Desciption = ig.ItemGroupName
                    itemGroup.IsActive = True
                    itemGroup.LastUpdateDate = pCurrentDate
                    itemGroup.LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    m_context.SaveChanges()
                Else
                    'add
                    Dim newItemGroup = New tbl_mas_ItemGroup
                    newItemGroup.ItemGroupCode = ig.ItemGroupCode
                    newItemGroup.Desciption = ig.ItemGroupName
                    newItemGroup.IsActive = True
                    ' Only new groups get this remark. Updated groups keep whatever remark they
                    ' already had.
                    newItemGroup.Remark = "Import from excel"
                    newItemGroup.CreateDate = pCurrentDate
                    newItemGroup.CreateBy = modUtils.SELRETORCurrentUser.UserCode
                    newItemGroup.LastUpdateDate = pCurrentDate
                    newItemGroup.LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    m_context.tbl_mas_ItemGroup.Add(newItemGroup)
                    m_context.SaveChanges()
                End If
            Next

            '---------------------------------------------------------------------------add/update units
            Dim unitList As List(Of String) = (From elm In ldata
                                               Group By UnitCode = elm.UnitCode Into Group
                                               Select UnitCode).ToList()
            For Each uc As String In unitList
                ' Unit codes are trimmed on both sides. A unit that exists is only
                ' reactivated and stamped, and its description is left unchanged.
                Dim unit As tbl_mas_Units = m_context.tbl_mas_Units.Where(Function(element) element.UnitCode.Trim.ToUpper = uc.Trim.ToUpper).Select(Function(element) element).FirstOrDefault
                If unit IsNot Nothing Then
                    unit.IsActive = True
                    unit.LastUpdateDate = pCurrentDate
                    unit.LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    m_context.SaveChanges()
                Else
                    Dim newUnit As tbl_mas_Units = New tbl_mas_Units
                    newUnit.UnitCode = uc
                    ' The sheet has no unit name column, so a new unit's description is its code.
                    newUnit.Description = uc
                    newUnit.IsActive = True
                    newUnit.CreateDate = pCurrentDate
                    newUnit.CreateBy = modUtils.SELRETORCurrentUser.UserCode
                    newUnit.LastUpdateDate = pCurrentDate
                    newUnit.LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    m_context.tbl_mas_Units.Add(newUnit)
                    m_context.SaveChanges()
                End If
            Next


            '----------------------------------------------------------------------add/update product items
            For Each ud As DataImport In ldata
                ' Runs once per sheet row. If an item code appears twice, the first row adds the
                ' item and the second updates it. Each row with a quantity still adds its own
                ' receipt, so rows "A1" with quantity 5 and "A1" with quantity 3 raise stock by 5
                ' and then by 3.
                Dim item As tbl_mas_items = m_context.tbl_mas_items.Where(Function(element) element.ItemCode.Trim.ToUpper = ud.Itemcode.Trim.ToUpper).Select(Function(element) element).FirstOrDefault
                If item IsNot Nothing Then
                    'update item
                    item.ItemDescription1 = ud.ItemDescription1
                    item.ItemDescription2 = ud.ItemDescription2
                    item.UnitCode = ud.UnitCode
                    item.ItemGroupCode = ud.ItemGroupCode
                    ' The sheet's sale value becomes the unit price and its unit cost becomes the
                    ' cost. An update leaves Barcode, CostAvg and IsSerialNumber unchanged.
                    item.PriceUnit = ud.SaleValue
                    item.CostUnit = ud.UnitCost
                    item.PriceWholesale1 = ud.PriceWholeSale1
                    item.PriceWholesale2 = ud.PriceWholeSale2
                    item.PriceWholesale3 = ud.PriceWholeSale3
                    item.PriceWholesale4 = ud.PriceWholeSale4
                    item.MinStock = ud.Minimum
                    item.MaxStock = ud.Maximum
                    item.IsActive = True
                    item.Other1 = "Update info from Excel"
                    item.LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    item.LastUpdateDate = pCurrentDate
                    m_context.SaveChanges()
                Else
                    'add new item
                    Dim newItem As tbl_mas_items = New tbl_mas_items
                    newItem.ItemCode = ud.Itemcode
                    ' Only new items get a barcode, and it is the item code.
                    newItem.Barcode = ud.Itemcode
                    newItem.ItemDescription1 = ud.ItemDescription1
                    newItem.ItemDescription2 = ud.ItemDescription2
                    newItem.UnitCode = ud.UnitCode
                    newItem.ItemGroupCode = ud.ItemGroupCode
                    newItem.PriceUnit = ud.SaleValue
                    newItem.CostUnit = ud.UnitCost
                    ' New items start with an average cost of 0, separate from the unit cost taken
                    ' from the sheet.
                    newItem.CostAvg = 0
                    newItem.PriceWholesale1 = ud.PriceWholeSale1
                    newItem.PriceWholesale2 = ud.PriceWholeSale2
                    newItem.PriceWholesale3 = ud.PriceWholeSale3
                    newItem.PriceWholesale4 = ud.PriceWholeSale4
                    newItem.MinStock = ud.Minimum
                    newItem.MaxStock = ud.Maximum
                    newItem.IsSerialNumber = False
                    newItem.IsActive = True
                    newItem.Other1 = "Add new from Excel"
                    newItem.CreateBy = modUtils.SELRETORCurrentUser.UserCode
                    newItem.CreateDate = pCurrentDate
                    newItem.LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    newItem.LastUpdateDate = pCurrentDate
                    m_context.tbl_mas_items.Add(newItem)
                    m_context.SaveChanges()
                End If


                '---------------------------------------------------------------------------------------adjust inventory
                If ud.Quantity > 0 Then
                    ' The location is looked up again for each row. If there is no active location
                    ' this throws after the row's item has already been saved.
                    InsertInventoty_AndTransactionHistory(ud.Itemcode, getDefaultLocation, ud.Quantity, pCurrentDate)
                End If
            Next
            result = True
            Return result
        Catch ex As Exception
            ' A failed save leaves its entities tracked; a fresh context lets the next save start clean.
            m_context = New DataEntities
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Records one stock receipt as three committed writes, in order: a receipt row, an increase to
    ''' the on-hand row for this warehouse, item and location, and a history row linked to the
    ''' receipt. The warehouse is always modUtils.g_current_warehouse, and the date passed in serves
    ''' as actual, create and update date.
    ''' </summary>
    Private Sub InsertInventoty_AndTransactionHistory(ByVal pItemCode As String, ByVal pLocationCode As String, ByVal pReceivedQty As Decimal, ByVal pAcutalDate As Date)
        Try
            ' This is read before any write below, so the history row keeps the stock figure from
            ' before this receipt.
            Dim lastOHQty As Object = modUtils.getLastStockOnhand(m_context, modUtils.g_current_warehouse.WhouseCode, pItemCode)


            '-----------------------------------------------recive
            Dim strRef As String = g_prefix_receive & pAcutalDate.ToString("yyyyMMddHHmmss")
            Dim newMovementItem As New tbl_trx_Receive
            With newMovementItem
                .WhouseCode = modUtils.g_current_warehouse.WhouseCode
                ' The reference is the receive prefix followed by fourteen digits, year through
                ' second. All receipts from one save share a timestamp and so share this
                ' reference, and they differ only by their running number.
                .ReferNumber = strRef
                .ItemCode = pItemCode
                .ActualQty = pReceivedQty
                ' This operation code is copied into the history row, so both rows carry the same
                ' operation.
                .OperationCode = g_operation_receive_fromConsignor
                .LocationCode = pLocationCode
                .Remark = ""
                .ActualBy = modUtils.SELRETORCurrentUser.UserCode
                .ActualDate = pAcutalDate
                .IsActive = True
                .CreateDate = pAcutalDate
                .CreateBy = modUtils.SELRETORCurrentUser.UserCode
                .LastUpdateDate = pAcutalDate
                .LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
            End With
            m_context.tbl_trx_Receive.Add(newMovementItem)
            m_context.SaveChanges()

            ' SaveChanges has filled in newMovementItem.ReceiveRunning, which the history row takes below.


            '-------------------------------------------------------------Adjust Inventory
            Dim inventoryItem As tbl_trx_Inventory = m_context.tbl_trx_Inventory.Where(Function(element) element.WhouseCode = modUtils.g_current_warehouse.WhouseCode And element.ItemCode = pItemCode And element.LocationCode = pLocationCode).Select(Function(element) element).FirstOrDefault
            ' The key is matched exactly here, unlike the trimmed and upper-cased lookups in
            ' SaveData. Item codes from the sheet are already trimmed and upper-cased by
            ' ExcelTemplateRead.
            If inventoryItem IsNot Nothing Then
                'if has on table
                With inventoryItem
                    ' An empty on-hand value counts as 0. For example, on-hand 10 plus a receipt
                    ' of 4 gives 14, and an empty value plus 4 gives 4.
                    .OnhandQty = inventoryItem.OnhandQty.GetValueOrDefault(0) + pReceivedQty
                    .LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    .LastUpdateDate = pAcutalDate
                End With

                m_context.SaveChanges()
            Else
                'if not have on table
                inventoryItem = New tbl_trx_Inventory
                With inventoryItem
                    .WhouseCode = modUtils.g_current_warehouse.WhouseCode

                    .ItemCode = pItemCode

                    .LocationCode = pLocationCode
                    .OnhandQty = pReceivedQty
                    .HoldQty = 0
                    .LastUpdateBy = modUtils.SELRETORCurrentUser.UserCode
                    .LastUpdateDate = pAcutalDate
                End With

                m_context.tbl_trx_Inventory.Add(inventoryItem)
                m_context.SaveChanges()
            End If

            '---------------------------------------------------------------------------------------------Add_Transcation_History
            Dim newTransactionHistory As tbl_trx_TransactionHistory = New tbl_trx_TransactionHistory()

            ' The history row repeats the receipt's key fields so it can be matched to the
            ' receipt. It holds the earlier stock figure from getLastStockOnhand and the received
            ' quantity as the change.
            With newTransactionHistory
                .WhouseCode = modUtils.g_current_warehouse.WhouseCode
                .DocumentRunning = newMovementItem.ReceiveRunning
                .ReferNumber = newMovementItem.ReferNumber
                .ItemCode = newMovementItem.ItemCode
                .LocationCode = newMovementItem.LocationCode
                .OperationCode = newMovementItem.OperationCode
                .Refer1 = ""
                .Refer2 = ""
                .Refer3 = ""
                .LastOnhandQty = lastOHQty
                .ActualQty = pReceivedQty
                .ActualBy = modUtils.SELRETORCurrentUser.UserCode
                .ActualDate = pAcutalDate
            End With
            m_context.tbl_trx_TransactionHistory.Add(newTransactionHistory)
            m_context.SaveChanges()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Loads every active location into memory. It returns the first one flagged as default, or
    ''' otherwise the first active location in the order the query returned them. No active
    ''' locations at all is an error, and its message is shown to the user by
    ''' btnVerifyAndSave_Click.
    ''' </summary>
    Private Function getDefaultLocation() As String
        Try
            Dim loc_list As List(Of tbl_mas_Locations) = (From element In m_context.tbl_mas_Locations Where element.IsActive = True Select element).ToList()
            If loc_list.Count = 0 Then
                Throw New Exception("ไม่พบที่จัดเก็บ ในระบบ! กรุณาสร้างที่จัดเก็บในระบบก่อน")
            End If

            Dim defaultlocation As tbl_mas_Locations = (From elm In loc_list Where elm.IsDefaultLocation = True).FirstOrDefault
            If defaultlocation IsNot Nothing Then
                Return defaultlocation.LocationCode

            Else
                Return loc_list.FirstOrDefault.LocationCode

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Stops at the first problem and reports only that one. The row number shown is 1-based,
    ''' matching the row header. An empty grid fails before any row is checked.
    ''' </summary>
    Private Function validateData() As Boolean
        Try
            If rgvDataImport.RowCount = 0 Then
                MessageBox.Show("ไม่พบข้อมูลในตาราง", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Return False
            End If

            Dim itemcode As String = ""
            Dim rowIndex As Integer = 0
            For Each row As Telerik.WinControls.UI.GridViewRowInfo In rgvDataImport.Rows
                rowIndex = row.Index + 1
                ' A column-A cell holding only spaces passes the reader's empty-cell stop, but
                ' trims to "" as an item code. It is caught here.
                itemcode = row.Cells("ItemCode").Value

                If itemcode Is Nothing OrElse itemcode = "" Then
                    MessageBox.Show("ไม่พบข้อมูลของ รหัสสินค้า ในแถวที่ " & rowIndex.ToString, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Return False
                End If
            Next

            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Reads one named sheet of the template. Row 1 is a header, columns A to O map to the
    ''' DataImport properties, and reading stops at the first row whose column A is empty. The list
    ''' is bound to the grid and also returned, and btnReadPreview_Click uses its count. The
    ''' workbook is closed without saving, and Excel is quit on both the success and the error path.
    ''' </summary>
    Private Function ExcelTemplateRead(ByVal pExcelPath As String, Optional ByVal pSheetName As String = Nothing) As List(Of DataImport)
        Dim xlApp As Excel.Application = Nothing          ''create instance of Excel.Application
        Dim xlWB As Excel.Workbook = Nothing
        Dim xlSheet As Excel.Worksheet = Nothing
        Try
            'bind datadrid
            xlApp = New Excel.ApplicationClass()
            xlWB = xlApp.Workbooks.Open(pExcelPath)
            ' The sheet is found by name. Every caller passes the name selected in the sheet list.
            xlSheet = xlWB.Worksheets.Item(pSheetName)
            ' Cell addresses below are relative to the used range. The template therefore needs
            ' its header in row 1 and item codes in column A, or the columns shift.
            Dim cells As Excel.Range = xlSheet.UsedRange
            Dim row As Integer = 0
            Dim cell_A As Object = Nothing
            Dim ldata As List(Of DataImport) = New List(Of DataImport)
            rgvDataImport.DataSource = Nothing
            ' Rows.Count covers only the used range, so formatted but empty rows at the end can
            ' raise it without adding data.
            For row = 2 To cells.Rows.Count
                cell_A = cells.Cells(row, "A")
                ' Rows after the first gap are ignored. With data in rows 2 to 10, row 11 empty
                ' and more data in row 12, only nine rows are read.
                If cell_A.value() Is Nothing OrElse cell_A.value.Equals("") Then Exit For
                Dim data As DataImport = New DataImport
                With data
                    ' Only the item code is upper-cased. It and the group and unit codes are
                    ' trimmed; other text is kept as entered.
                    .Itemcode = ValData(cells.Cells(row, "A").Value(), TypeCode.String).ToString.ToUpper.Trim
                    .ItemDescription1 = ValData(cells.Cells(row, "B").Value(), TypeCode.String)
                    .ItemDescription2 = ValData(cells.Cells(row, "C").Value(), TypeCode.String)
                    ' An empty numeric cell counts as 0. A filled cell is turned into text and
                    ' parsed, so text that isn't a number throws, which ends the whole read and is
                    ' reported by btnReadPreview_Click.
                    .SaleValue = Decimal.Parse(If(cells.Cells(row, "D").Value(), 0))
                    .UnitCost = Decimal.Parse(If(cells.Cells(row, "E").Value(), 0))
                    .ItemGroupCode = ValData(cells.Cells(row, "F").Value(), TypeCode.String).ToString.Trim
                    .ItemGroupName = ValData(cells.Cells(row, "G").Value(), TypeCode.String)
                    .UnitCode = ValData(cells.Cells(row, "H").Value(), TypeCode.String).ToString.Trim
                    .Quantity = Decimal.Parse(If(cells.Cells(row, "I").Value(), 0))
                    .Minimum = Decimal.Parse(If(cells.Cells(row, "J").Value(), 0))
                    .Maximum = Decimal.Parse(If(cells.Cells(row, "K").Value(), 0))
                    .PriceWholeSale1 = Decimal.Parse(If(cells.Cells(row, "L").Value(), 0))
                    .PriceWholeSale2 = Decimal.Parse(If(cells.Cells(row, "M").Value(), 0))
                    .PriceWholeSale3 = Decimal.Parse(If(cells.Cells(row, "N").Value(), 0))
                    .PriceWholeSale4 = Decimal.Parse(If(cells.Cells(row, "O").Value(), 0))
                End With
                ldata.Add(data)
            Next row
            ' Binding this list is what lets SaveData cast each grid row's DataBoundItem back to
            ' DataImport.
            rgvDataImport.DataSource = ldata
            ' Passing False closes the workbook without saving and without a prompt.
            xlWB.Close(False)      '' Close the Workbook
            xlApp.Quit()
            releaseObject(xlApp) 'Call Sub to ensure Excel closes and is removed from Task Manager
            releaseObject(xlWB)
            releaseObject(xlSheet)
            Return ldata
        Catch ex As Exception
            ' Cleanup runs only if the workbook was opened.
            If xlWB IsNot Nothing Then
                xlWB.Close(False)      '' Close the Workbook
                xlApp.Quit()
                releaseObject(xlApp) 'Call Sub to ensure Excel closes and is removed from Task Manager
                releaseObject(xlWB)
                releaseObject(xlSheet)
            End If
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Releases the COM reference to one Excel object when it is a COM object. The Finally block
    ''' forces a garbage collection even when the release throws.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)  'Resource management
        Try
            If System.Runtime.InteropServices.Marshal.IsComObject(obj) Then System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
            Throw ex
        Finally
            GC.Collect()
        End Try
    End Sub

    Private Sub rgvDataImport_Click(sender As Object, e As EventArgs) Handles rgvDataImport.Click

    End Sub

    ''' <summary>
    ''' Row header cells show their 1-based row index in place of the default image. Cells whose
    ''' RowIndex is -1 are left alone. Any exception here is ignored, so formatting never interrupts
    ''' the grid's drawing.
    ''' </summary>
    Private Sub rgvDataImport_ViewCellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles rgvDataImport.ViewCellFormatting
        Try
            If TypeOf e.CellElement Is Telerik.WinControls.UI.GridRowHeaderCellElement Then
                If Not e.CellElement.RowIndex = -1 Then
                    e.CellElement.Text = (e.CellElement.RowIndex + 1).ToString()
                    e.CellElement.Image = Nothing
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Hides the sheet list without reading anything. The chosen file path stays in the label.
    ''' </summary>
    Private Sub btnReadClose_Click(sender As Object, e As EventArgs) Handles btnReadClose.Click
        palelExcelSheet.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the file named in the path label, using the sheet selected in the list. A selection of
    ''' Nothing makes the call fail, and the Catch below reports it.
    ''' </summary>
    Private Sub btnReadPreview_Click(sender As Object, e As EventArgs) Handles btnReadPreview.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            palelExcelSheet.Visible = False
            Dim listImport As List(Of DataImport) = ExcelTemplateRead(lblFilePath.Text.Trim, lstExcelViewSheet.SelectedItem.ToString)
            ' A sheet whose row 2 has an empty column A gives an empty list, and this warning.
            If listImport.Count = 0 Then
                MessageBox.Show("ไม่พบข้อมูลในไฟล์", "ไม่พบข้อมูล", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("อ่านข้อมูลเรียบร้อย" & vbCrLf & "กรุณาตรวจสอบข้อมูลการบันทึก", "Success", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Preview Excel", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Writes the embedded template workbook's bytes unchanged to the chosen path, replacing any
    ''' file already there. The template is offered only as .xls.
    ''' </summary>
    Private Sub btnDownloadTemplate_Click(sender As Object, e As EventArgs) Handles btnDownloadTemplate.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim confirm As DialogResult = MessageBox.Show("คุณต้องการบันทึกไฟล์ตัวอย่าง Excel หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If confirm = DialogResult.Yes Then
                Dim save_dialog As SaveFileDialog = New SaveFileDialog
                save_dialog.Filter = "Excel File (*.xls)|*.xls"
                save_dialog.FileName = "SELVONO_Template_Import"
                If save_dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    File.WriteAllBytes(save_dialog.FileName, My.Resources.SELVONO_Template_Import)
                    MessageBox.Show("Export  Excel เรียบร้อย", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub rgvDataImport_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles rgvDataImport.Validating

    End Sub

    ''' <summary>
    ''' Holds one sheet row, and is also the object behind each grid row. Its properties are filled
    ''' from columns A to O by ExcelTemplateRead and written out by SaveData.
    ''' </summary>
    Public Class DataImport
        Public Property Itemcode As String
        Public Property ItemDescription1 As String
        Public Property ItemDescription2 As String
        Public Property UnitCode As String
        Public Property SaleValue As Decimal
        Public Property UnitCost As Decimal
        Public Property ItemGroupCode As String
        Public Property ItemGroupName As String
        ''' <summary>
        ''' Only a value above 0 creates a stock receipt.
        ''' </summary>
        Public Property Quantity As Decimal
        Public Property Minimum As Decimal
        Public Property Maximum As Decimal
        Public Property ItemByte As Byte()
        Public Property ItemImage As Image
        Public Property PriceWholeSale1 As Decimal
        Public Property PriceWholeSale2 As Decimal
        Public Property PriceWholeSale3 As Decimal
        Public Property PriceWholeSale4 As Decimal
    End Class

End Class
