Imports System.IO
Imports System.IO.Compression
Imports System.Reflection

''' <summary>frmImportExcelData opened from the task list, reading workbooks the tests write.</summary>
Public Class ImportExcelTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh database, a trial activation and an admin login. The main window must
    ''' be open, because Import starts from its task list.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
        ' Mono keeps appSettings as first read, so the database path NewDatabase saved is read again.
        ReloadAppSettings()
        ' The path is read after the reload, so setSQLConnection connects to the new database.
        setDatabasePath()
        setSQLConnection()
        LoginAs("admin", "admin")
        Assert.NotNull(MOD_MDI_ACTIVE)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ''' <summary>A template row: code, names, prices, group, unit and quantity.</summary>
    Private Shared Function Row(code As String, group As String, unit As String, qty As Double) As Object()
        Return {code, "สินค้า " & Trim(code), "", 25, 18.5, group, "กลุ่ม " & group, unit, qty, 1, 50, 24, 23, 22, 21}
    End Function

    ''' <summary>Writes a one-sheet .xlsx ("Items"): the template's header row, then the rows given.</summary>
    Private Shared Function Workbook(ParamArray rows As Object()()) As String
        ' A new folder for each call under the temp path. The zip is written beside it, named as
        ' the folder plus .xlsx.
        Dim dir = Path.Combine(Path.GetTempPath(), "selvono-tests", Guid.NewGuid.ToString("N"))
        ' Writes one package part at its path inside the folder with an XML declaration in front,
        ' creating subfolders such as _rels and xl/worksheets first.
        Dim put = Sub(name As String, part As String)
                      Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(dir, name)))
                      IO.File.WriteAllText(Path.Combine(dir, name), "<?xml version=""1.0"" encoding=""UTF-8""?>" & part)
                  End Sub
        Const ns = "http://schemas.openxmlformats.org/"
        ' The four fixed parts do the following: declare the content types, point the package to
        ' the workbook, point the workbook to sheet1, and name its only sheet Items. Preview
        ' expects Items as the sole entry in the sheet list.
        put("[Content_Types].xml", "<Types xmlns=""" & ns & "package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/><Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/></Types>")
        put("_rels/.rels", "<Relationships xmlns=""" & ns & "package/2006/relationships""><Relationship Id=""rId1"" Type=""" & ns & "officeDocument/2006/relationships/officeDocument"" Target=""xl/workbook.xml""/></Relationships>")
        put("xl/_rels/workbook.xml.rels", "<Relationships xmlns=""" & ns & "package/2006/relationships""><Relationship Id=""rId1"" Type=""" & ns & "officeDocument/2006/relationships/worksheet"" Target=""worksheets/sheet1.xml""/></Relationships>")
        put("xl/workbook.xml", "<workbook xmlns=""" & ns & "spreadsheetml/2006/main"" xmlns:r=""" & ns & "officeDocument/2006/relationships""><sheets><sheet name=""Items"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>")
        Dim xml As New Text.StringBuilder
        ' The header row of fifteen text cells is cast to Object() so it can head the same list as
        ' the data rows. The header becomes row 1, and the data starts at row 2.
        Dim all = {CType("ABCDEFGHIJKLMNO".Select(Function(c) "หัว " & c).ToArray, Object())}.Concat(rows).ToList
        For r = 1 To all.Count
            xml.Append("<row r=""" & r & """>")
            For i = 0 To all(r - 1).Length - 1
                ' Column letters come from Chr(65 + i), which covers A to Z, enough for the
                ' fifteen columns used.
                Dim v = all(r - 1)(i), cell = Chr(65 + i) & r
                If TypeOf v Is String Then
                    ' Text goes in as an inline string, escaped so that characters such as & or <
                    ' keep the XML valid. The empty string in column C still yields a cell.
                    xml.Append("<c r=""" & cell & """ t=""inlineStr""><is><t>" & Security.SecurityElement.Escape(v) & "</t></is></c>")
                ElseIf v IsNot Nothing Then
                    ' Numbers are written with the invariant culture, so 18.5 never gets a comma.
                    ' Nothing writes no cell at all, which is how Row(Nothing, ...) leaves the
                    ' code cell empty.
                    xml.Append("<c r=""" & cell & """><v>" & CDbl(v).ToString(Globalization.CultureInfo.InvariantCulture) & "</v></c>")
                End If
            Next
            xml.Append("</row>")
        Next
        put("xl/worksheets/sheet1.xml", "<worksheet xmlns=""" & ns & "spreadsheetml/2006/main""><sheetData>" & xml.ToString & "</sheetData></worksheet>")
        ' CreateFromDirectory zips the folder's contents, with part names relative to the folder,
        ' into the .xlsx file the form reads.
        ZipFile.CreateFromDirectory(dir, dir & ".xlsx")
        Return dir & ".xlsx"
    End Function

    ''' <summary>Browse (past its file dialog) and Preview: the sheet list, then the chosen sheet read into the grid.</summary>
    Private Function Preview(frm As frmImportExcelData, file As String) As List(Of String)
        ' The path is filled in as Browse would fill it after its dialog, and the private
        ' PreviewMultipleSheet is then called directly with the same path.
        frm.lblFilePath.Text = file
        frm.GetType.GetMethod("PreviewMultipleSheet", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {file})
        Assert.Equal({"Items"}, frm.lstExcelViewSheet.Items.Cast(Of String))
        ' Returns the texts shown while reading, so a test can check for the read's success or
        ' empty-file message.
        Return Answering(Sub() frm.btnReadPreview.PerformClick())
    End Function

    Private Function Import(file As String) As List(Of String)
        ' Task 4 of the main window's list opens the import form.
        Dim frm = OpenTask(Of frmImportExcelData)(4)
        Preview(frm, file)
        ' Answering answers Yes to confirm the save, and the returned texts include the result
        ' message.
        Return Answering(Sub() frm.btnVerifyAndSave.PerformClick(), "Yes")
    End Function

    <Fact>
    Public Sub ImportFromTaskListSavesItemsStockAndHistory()
        ' The lowercase p001 checks that codes are stored in upper case. P003 with quantity 0
        ' checks that no stock is booked for it. G2 and PACK are added from the sheet, PACK with
        ' its code as its description.
        Dim boxes = Import(Workbook(Row("p001", "G1", "EA", 5), Row("P002", "G1", "PACK", 12), Row("P003", "G2", "BOX", 0)))

        Assert.Contains(boxes, Function(b) b.Contains("บันทึกข้อมูลเรียบร้อย"))
        Using db As New DataEntities
            Dim p1 = db.tbl_mas_items.Single(Function(i) i.ItemCode = "P001")
            ' A new item takes its code as its barcode, and Other1 marks it as added from Excel.
            Assert.Equal({"P001", "สินค้า p001", "EA", "G1", "Add new from Excel"}, {p1.Barcode, p1.ItemDescription1, p1.UnitCode, p1.ItemGroupCode, p1.Other1})
            Assert.Equal({25D, 18.5D, 24D, 21D, 1D, 50D}, {p1.PriceUnit, p1.CostUnit, p1.PriceWholesale1, p1.PriceWholesale4, p1.MinStock, p1.MaxStock})
            Assert.Equal("กลุ่ม G2", db.tbl_mas_ItemGroup.Single(Function(g) g.ItemGroupCode = "G2").Desciption)
            Assert.Equal("PACK", db.tbl_mas_Units.Single(Function(u) u.UnitCode = "PACK").Description)
            Dim stock = db.tbl_trx_Inventory.OrderBy(Function(i) i.ItemCode).ToList
            ' Stock goes to WH01 location MAIN, one row for each item with a positive quantity, so
            ' P003 has none.
            Assert.Equal({"WH01 P001 MAIN 5", "WH01 P002 MAIN 12"}, stock.Select(Function(i) i.WhouseCode & " " & i.ItemCode & " " & i.LocationCode & " " & CInt(i.OnhandQty)))
            Dim moves = db.tbl_trx_TransactionHistory.OrderBy(Function(h) h.ItemCode).ToList
            ' Each receipt is logged as operation 100, starting from an on-hand of 0 and adding
            ' the imported quantity.
            Assert.Equal({"P001 100 0 5", "P002 100 0 12"}, moves.Select(Function(h) h.ItemCode & " " & h.OperationCode & " " & CInt(h.LastOnhandQty) & " " & CInt(h.ActualQty)))
            ' Every history row points back to its receive row, with DocumentRunning equal to
            ' ReceiveRunning.
            Assert.Equal(db.tbl_trx_Receive.ToList.Select(Function(r) r.ItemCode & " " & r.ReceiveRunning), moves.Select(Function(h) h.ItemCode & " " & h.DocumentRunning))
        End Using
    End Sub

    <Fact>
    Public Sub ExistingItemsGroupsAndUnitsAreUpdatedNotAdded()
        Using db As New DataEntities
            ' An inactive item whose barcode differs from its code, with an average cost that the
            ' sheet does not carry.
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "OLD1", .Barcode = "8850001", .ItemDescription1 = "เดิม", .UnitCode = "EA", .ItemGroupCode = "99", .CostAvg = 7, .IsActive = False})
            db.SaveChanges()
        End Using
        ' The spaced, lowercase " old1 " must match OLD1, and the lowercase unit box is written
        ' against the existing BOX.
        Import(Workbook(Row(" old1 ", "99", "box", 0), Row("NEW1", "99", "EA", 0)))

        Using db As New DataEntities
            Dim old = db.tbl_mas_items.Single(Function(i) i.ItemCode = "OLD1")
            ' The barcode stays, while the description, the unit as written (lowercase) and Other1
            ' are updated.
            Assert.Equal({"8850001", "สินค้า old1", "box", "Update info from Excel"}, {old.Barcode, old.ItemDescription1, old.UnitCode, old.Other1})
            ' CostAvg, which the sheet lacks, keeps 7, while the selling price takes the sheet's
            ' 25.
            Assert.Equal({7D, 25D}, {old.CostAvg, old.PriceUnit})
            Assert.True(old.IsActive)
            Assert.Equal("NEW1", db.tbl_mas_items.Single(Function(i) i.ItemCode = "NEW1").Barcode)
            ' Two items in total: OLD1 was matched, not added a second time.
            Assert.Equal(2, db.tbl_mas_items.Count)
            ' Group 99 is the only group, and it now carries the name the sheet gives it.
            Assert.Equal("กลุ่ม 99", db.tbl_mas_ItemGroup.Single.Desciption)
            ' BOX, EA and SET are the only units afterwards, with their descriptions unchanged. So
            ' box matched BOX instead of adding a unit.
            Assert.Equal({"BOX กล่อง", "EA ชิ้น", "SET ชุด"}, db.tbl_mas_Units.OrderBy(Function(u) u.UnitCode).ToList.Select(Function(u) u.UnitCode & " " & u.Description))
        End Using
    End Sub

    <Fact>
    Public Sub StockIsBookedOnlyForPositiveQuantitiesAndAddsUp()
        ' A2 (0) and A3 (-3) become items but book no stock. The second import adds A1's 6 to the
        ' 4 already there.
        Import(Workbook(Row("A1", "99", "EA", 4), Row("A2", "99", "EA", 0), Row("A3", "99", "EA", -3)))
        Import(Workbook(Row("A1", "99", "EA", 6)))

        Using db As New DataEntities
            Assert.Equal({"A1 10"}, db.tbl_trx_Inventory.ToList.Select(Function(i) i.ItemCode & " " & CInt(i.OnhandQty)))
            ' The second receipt starts from the first one's 4, so the history reads 0 plus 4,
            ' then 4 plus 6, giving 10 on hand.
            Assert.Equal({"A1 0 4", "A1 4 6"}, db.tbl_trx_TransactionHistory.OrderBy(Function(h) h.TransactionRunning).ToList.Select(Function(h) h.ItemCode & " " & CInt(h.LastOnhandQty) & " " & CInt(h.ActualQty)))
            ' One receive row for each booked line: two across both imports.
            Assert.Equal(2, db.tbl_trx_Receive.Count)
            Assert.Equal(3, db.tbl_mas_items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ReadingStopsAtTheFirstEmptyCode()
        Dim frm = OpenTask(Of frmImportExcelData)(4)
        ' The third row has no code cell, so reading ends there and R4 after it is not read.
        Dim boxes = Preview(frm, Workbook(Row("R1", "99", "EA", 1), Row("R2", "99", "EA", 1), Row(Nothing, "99", "EA", 1), Row("R4", "99", "EA", 1)))
        Assert.Contains(boxes, Function(b) b.Contains("อ่านข้อมูลเรียบร้อย"))
        ' The grid's column is named Itemcode here.
        Assert.Equal({"R1", "R2"}, frm.rgvDataImport.Rows.Select(Function(r) CStr(r.Cells("Itemcode").Value)))

        ' An empty code in the first data row means nothing is read at all.
        boxes = Preview(frm, Workbook(Row(Nothing, "99", "EA", 1), Row("R2", "99", "EA", 1)))
        Assert.Contains(boxes, Function(b) b.Contains("ไม่พบข้อมูลในไฟล์"))
        ' Saving with an empty grid yields exactly one text, the check message.
        boxes = Answering(Sub() frm.btnVerifyAndSave.PerformClick(), "Yes")
        Assert.Equal({"ตรวจสอบ: ไม่พบข้อมูลในตาราง"}, boxes)
    End Sub
End Class
