Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq

''' <summary>Barcode labels: FrmPrintBarcode from the task list, the label previews and the Excel export.</summary>
Public Class BarcodeTests
    Implements IDisposable

    ''' <summary>
    ''' The constructor builds a new database and seeds three active items. A001 has a second
    ''' description and a price, B001 has neither, so its price reads back as 0. C001's barcode
    ''' equals its item code. xUnit constructs the class once per test, so each test starts from
    ''' this same data.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
        Using db As New DataEntities
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "A001", .Barcode = "8850001", .ItemDescription1 = "เสื้อ", .ItemDescription2 = "ไซส์ M", .UnitCode = "EA", .ItemGroupCode = "99", .IsActive = True, .PriceUnit = 199.5D})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "B001", .Barcode = "8850002", .ItemDescription1 = "กางเกง", .UnitCode = "EA", .ItemGroupCode = "99", .IsActive = True})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "C001", .Barcode = "C001", .ItemDescription1 = "หมวก", .UnitCode = "EA", .ItemGroupCode = "99", .IsActive = True, .PriceUnit = 120})
            db.SaveChanges()
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing every form keeps windows left by one test from being found by the Single or
        ' OfType lookups in the next test.
        CloseAllForms()
    End Sub

    Private Function OpenPrintBarcode() As FrmPrintBarcode
        LoginAs("admin", "admin")
        ' Setting this index on the main window's task list is expected to open exactly one
        ' FrmPrintBarcode; Single throws if none or several are open.
        Application.OpenForms.OfType(Of MDI_WMS).Single.RadListControlTask.SelectedIndex = 3
        Dim frm = Application.OpenForms.OfType(Of FrmPrintBarcode).Single
        ' The condition never holds, so this call only waits out its limit of 1 before the form is
        ' handed back.
        WaitUntil(Function() False, 1)
        Return frm
    End Function

    Private Shared Sub Scan(frm As FrmPrintBarcode, code As String)
        frm.txtScanBarcode.Text = code
        ' OnKeyDown is protected on Control, so reflection raises an Enter key press on the scan
        ' box just as if the text had been typed and confirmed.
        Dim m = GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(frm.txtScanBarcode, {New KeyEventArgs(Keys.Enter)})
    End Sub

    ''' <summary>Runs the action; when a form of type T (named typeName) opens, inspect sees it and it is closed.</summary>
    Private Shared Sub WhileOpen(Of T As Form)(action As Action, inspect As Action(Of T), Optional typeName As String = Nothing)
        ' The WinForms timer ticks on the UI thread, so it keeps polling while the action sits in
        ' a modal dialog. The timer is stopped before inspect so the same form is not handled
        ' twice. Closing the form in Finally lets the modal call inside action return. Disposing
        ' the timer in Finally stops polling even if no form ever appeared.
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                ' The typeName filter matters when T is just Form, as with the save dialog, which
                ' is matched only by its class name.
                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible AndAlso (typeName Is Nothing OrElse x.GetType.Name = typeName))
                If f Is Nothing Then Return
                timer.Stop()
                Try
                    inspect(f)
                Finally
                    If f.Visible Then f.Close()
                End Try
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

    Private Shared Function Labels(viewer As CrystalDecisions.Windows.Forms.CrystalReportViewer) As List(Of Report_BarcodeLabel_Data)
        Dim report = viewer.ReportSource
        ' DataSource is read through reflection as a non-public property of the report object;
        ' each row is then cast to the label data type.
        Dim source = report.GetType.GetProperty("DataSource", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(report)
        Return CType(source, IEnumerable).Cast(Of Report_BarcodeLabel_Data).ToList
    End Function

    <Fact>
    Public Sub PrintScreenListsItemsAndPreviewGetsTheirLabels()
        Dim frm = OpenPrintBarcode()
        ' Printing with an empty list must only warn, without opening a preview.
        Dim boxes = Answering(Sub() frm.btnPrintBarcode.PerformClick())
        Assert.Contains(boxes, Function(b) b.Contains("กรุณาเลือกสินค้าก่อน!"))

        ' "8850001" is A001's barcode, so A001 is scanned twice. The later removal leaves exactly
        ' A001 and B001 out of three rows, which shows the repeat added no row and raised no
        ' message. The only message is the not-found warning for "NOPE".
        boxes = Answering(Sub()
                              Scan(frm, "A001")
                              Scan(frm, "8850002")
                              Scan(frm, "8850001")
                              Scan(frm, "C001")
                              Scan(frm, "NOPE")
                          End Sub)
        Assert.Equal({"ตรวจสอบ: ไม่พบข้อมูลสินค้า NOPE"}, boxes)
        ' rgvItems hosts an inner DataGridView. Row index 2 is C001, the third distinct item
        ' scanned.
        Dim grid = frm.rgvItems.Controls.OfType(Of DataGridView).Single
        grid.CurrentCell = grid.Rows(2).Cells(0)
        frm.btnRemoveItem.PerformClick()
        Assert.Equal({"A001", "B001"}, frm.rgvItems.Rows.Select(Function(r) CStr(r.Cells("ItemCode").Value)))

        Dim small As List(Of Report_BarcodeLabel_Data) = Nothing, large As List(Of Report_BarcodeLabel_Data) = Nothing
        ' Both label sizes on the preview must carry the grid's items in grid order.
        WhileOpen(Of frmPreviewBarcodeAll)(Sub() frm.btnPrintBarcode.PerformClick(),
                                           Sub(p)
                                               small = Labels(p.cr50x25)
                                               large = Labels(p.cr85x60)
                                           End Sub)
        Assert.Equal({"A001", "B001"}, small.Select(Function(l) l.ItemCode))
        Assert.Equal({"A001", "B001"}, large.Select(Function(l) l.ItemCode))
    End Sub

    <Fact>
    Public Sub FillDataCopiesTheItemAndDrawsItsBarcode()
        Using db As New DataEntities
            Dim maker As New Report_BarcodeLabel_Data
            ' Both results come from one maker object. Its own ItemCode stays Nothing, so fillData
            ' returns filled copies and leaves the maker unchanged.
            Dim a = maker.fillData(db.tbl_mas_items.Find("A001"))
            Dim b = maker.fillData(db.tbl_mas_items.Find("B001"))

            Assert.Equal({"A001", "8850001", "เสื้อ"}, {a.ItemCode, a.Barcode, a.ItemDescription})
            Assert.Equal(199.5D, a.PriceUnit)
            Assert.Equal(0D, b.PriceUnit)
            Assert.Null(maker.ItemCode)
            ' The image bytes are decoded with ZXing, which proves the stored picture really
            ' encodes the item's barcode as Code 128.
            Using ms As New MemoryStream(a.BarcodeImage), bmp As New Drawing.Bitmap(ms)
                Dim read = New ZXing.BarcodeReader().Decode(bmp)
                Assert.Equal("8850001", read.Text)
                Assert.Equal(ZXing.BarcodeFormat.CODE_128, read.BarcodeFormat)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub OneItemFillsTheThreeLabelAndA4Sheets()
        Using db As New DataEntities
            ' With a single item, the 3C sheet repeats it to 3 labels and the A4 sheet to 6.
            ' ItemProducts still holds one entry afterwards, so the repetition happens outside the
            ' list. With two items, each appears once.
            Dim one As New frmPreviewBarcodeAll With {.ItemProducts = {db.tbl_mas_items.Find("A001")}.ToList}
            one.Show()
            Dim threeC As List(Of Report_BarcodeLabel_Data) = Nothing, a4 As List(Of Report_BarcodeLabel_Data) = Nothing
            WhileOpen(Of frmPreviewBarcode_3C)(Sub() one.btnPrintSticker3C.PerformClick(), Sub(p) threeC = Labels(p.CrystalReportViewer1))
            WhileOpen(Of frmPreviewReportA4)(Sub() one.PrintBarcodeA4.PerformClick(), Sub(p) a4 = Labels(p.CrystalReportViewer1))
            Assert.Equal(Enumerable.Repeat("A001", 3), threeC.Select(Function(l) l.ItemCode))
            Assert.Equal(Enumerable.Repeat("A001", 6), a4.Select(Function(l) l.ItemCode))
            Assert.Single(one.ItemProducts)
            one.Close()

            Dim two As New frmPreviewBarcodeAll With {.ItemProducts = {db.tbl_mas_items.Find("A001"), db.tbl_mas_items.Find("B001")}.ToList}
            two.Show()
            WhileOpen(Of frmPreviewBarcode_3C)(Sub() two.btnPrintSticker3C.PerformClick(), Sub(p) threeC = Labels(p.CrystalReportViewer1))
            WhileOpen(Of frmPreviewReportA4)(Sub() two.PrintBarcodeA4.PerformClick(), Sub(p) a4 = Labels(p.CrystalReportViewer1))
            Assert.Equal({"A001", "B001"}, threeC.Select(Function(l) l.ItemCode))
            Assert.Equal({"A001", "B001"}, a4.Select(Function(l) l.ItemCode))
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesOneRowPerItem()
        Dim file = Path.Combine(Path.GetTempPath(), "selvono-tests", "labels.xls")
        ' The old file is removed first, so the assertions below read only what this export wrote.
        IO.File.Delete(file)
        Using db As New DataEntities
            Dim frm As New frmPreviewBarcodeAll With {.ItemProducts = {db.tbl_mas_items.Find("A001"), db.tbl_mas_items.Find("B001")}.ToList}
            frm.Show()
            Dim boxes As List(Of String) = Nothing
            ' Answering replies "Yes" to the confirmation box. The nested WhileOpen catches the
            ' save dialog by its class name and types the target path.
            WhileOpen(Of Form)(Sub() boxes = Answering(Sub() frm.btnExportExcel.PerformClick(), "Yes"),
                               Sub(dialog) SaveAs(dialog, file), "DialogForm")
            Assert.Contains(boxes, Function(b) b.Contains("Export ข้อมูลเรียบร้อย"))
        End Using

        Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        ' The export is an XML Spreadsheet document. Each Row becomes the text of its Data cells.
        Dim rows = XDocument.Load(file).Descendants(ss + "Row").Select(Function(r) r.Descendants(ss + "Data").Select(Function(d) d.Value).ToArray).ToList
        Assert.Equal(3, rows.Count)
        Assert.Equal({"รหัสสินค้า/บาร์โค้ด", "ชื่อสินค้า", "รายละเอียด", "กลุ่มสินค้า", "ราคา"}, rows(0))
        Assert.Equal({"A001", "เสื้อ", "ไซส์ M", "สินค้าทั่วไป", "199.5"}, rows(1))
        ' B001 has no second description, so its row yields four values, not five. The group
        ' column shows a name rather than the code "99".
        Assert.Equal({"B001", "กางเกง", "สินค้าทั่วไป", "0"}, rows(2))
    End Sub

    ''' <summary>Mono's save dialog (CommonDialog+DialogForm): the file name replaces the offered one, then Save.</summary>
    Private Shared Sub SaveAs(dialog As Form, file As String)
        ' The combo box is found by the default file name it offers, then its text is replaced
        ' with the full path. The & is stripped from button captions because it marks a keyboard
        ' mnemonic.
        Descendants(dialog).OfType(Of ComboBox).First(Function(c) c.Text.StartsWith("ข้อมูลพิมพ์บาร์โค้ด ")).Text = file
        Descendants(dialog).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
    End Sub
End Class
