Imports System.Reflection

''' <summary>Items, colours, suppliers and customers, opened from the main window's master list.</summary>
Public Class MasterItemTests
    Implements IDisposable

    ''' <summary>
    ''' Set by SignIn, so OpenMaster signs in as admin only when the test has not signed in itself;
    ''' the rights test signs in as clerk first and keeps that user.
    ''' </summary>
    Private m_signedIn As Boolean

    ''' <summary>
    ''' Each test starts from a new database; the seed adds item group A with item A0007, so the
    ''' automatic code for the next item in group A comes out as A0008.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ReloadAppSettings()
        setDatabasePath()
        setSQLConnection()
        ActivateTrial()
        Using db As New DataEntities
            db.tbl_mas_ItemGroup.Add(New tbl_mas_ItemGroup With {.ItemGroupCode = "A", .Desciption = "เครื่องดื่ม", .IsActive = True})
            db.tbl_mas_items.Add(New tbl_mas_items With {.ItemCode = "A0007", .ItemGroupCode = "A", .UnitCode = "EA", .ItemDescription1 = "น้ำดื่ม", .IsActive = True})
            ' First throws on an empty table, so the new database must already hold a company row
            ' for this line to run.
            db.tbl_mas_Company.First.CompanyContact = "www.example.com"
            db.SaveChanges()
        End Using
    End Sub

    ''' <summary>
    ''' Closing the forms here keeps this test's windows out of the next test's OpenForms searches.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ''' <summary>
    ''' The user code doubles as the password, so a user added by a test needs the same text in both
    ''' fields, as clerk has; the assert proves the login reached the main window.
    ''' </summary>
    Private Sub SignIn(user As String)
        LoginAs(user, user)
        Assert.True(Application.OpenForms.OfType(Of MDI_WMS).Any, "no main window for " & user)
        m_signedIn = True
    End Sub

    ''' <summary>
    ''' Selecting an entry in the main window's master list opens its screen; the tests use 3 for
    ''' items, 6 for suppliers and 7 for customers. WaitUntil returns False when no form of type T
    ''' appears in time, and the assert then names the index.
    ''' </summary>
    Private Function OpenMaster(Of T As Form)(index As Integer) As T
        If Not m_signedIn Then SignIn("admin")
        MOD_MDI_ACTIVE.RadListControlMaster.SelectedIndex = index
        Assert.True(WaitUntil(Function() Application.OpenForms.OfType(Of T).Any), "entry " & index & " opened nothing")
        Return Application.OpenForms.OfType(Of T).First
    End Function

    ''' <summary>
    ''' Calls a private handler by name with a null sender and empty event args, as the control's
    ''' own event would; GetMethod returns Nothing for an unknown name, which ends in a
    ''' NullReferenceException.
    ''' </summary>
    Private Shared Sub Invoke(frm As Form, handler As String)
        frm.GetType.GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Picks the row holding text in the browse dialog that handler opens.</summary>
    Private Shared Sub Browse(frm As Form, handler As String, text As String)
        ' The handler opens frmSearchData modally, so the search text and the Select click are
        ' done in the callback OnDialog runs on that dialog.
        OnDialog(Of frmSearchData)(Sub() Invoke(frm, handler),
            Sub(s)
                s.txtSearch.Text = text
                s.btnSelect.PerformClick()
            End Sub)
    End Sub

    ''' <summary>
    ''' Find searches the whole control tree by name, so the helper serves any form whose save
    ''' button is called btnSaveOrder; the boxes raised by the click are answered with answer and
    ''' joined by " | ", so a test can match one message with Contains or split off the last one.
    ''' </summary>
    Private Shared Function Save(frm As Form, Optional answer As String = "Yes") As String
        Dim button = CType(frm.Controls.Find("btnSaveOrder", True)(0), Button)
        Return String.Join(" | ", Answering(Sub() button.PerformClick(), answer))
    End Function

    ''' <summary>
    ''' A new context per call counts what has been committed, not what a form's own context still
    ''' holds.
    ''' </summary>
    Private Shared Function Count(Of T As Class)() As Integer
        Using db As New DataEntities
            Return db.Set(Of T).Count
        End Using
    End Function

    ''' <summary>
    ''' Picking group A replaces the "Automatic" placeholder with A0008, the number after the seeded
    ''' A0007; a default quantity of 5 at MAIN is booked in as opening stock on save, after which
    ''' the code and quantity are locked.
    ''' </summary>
    <Fact>
    Public Sub ItemFromTheMasterListIsSavedWithItsOpeningStockBookedIn()
        Dim frm = OpenMaster(Of frmMasterItem)(3)
        Assert.Equal("Automatic", frm.txtItemCode.Text)
        Browse(frm, "btnBrowseItemGroup_Click", "เครื่องดื่ม")
        Assert.Equal("A0008", frm.txtItemCode.Text)
        frm.txtItemDescription1.Text = "น้ำแร่"
        frm.rdUnitCode.SelectedValue = "EA"
        frm.spUnitCost.Value = 12.5D
        frm.txtDefaultQty.Value = 5
        Browse(frm, "btnBrowseLocation_Click", "MAIN")

        Assert.Contains("บันทึกสินค้า A0008 เรียบร้อย.", Save(frm))

        Assert.False(frm.txtItemCode.Enabled)
        Assert.False(frm.panelQuantity.Enabled)
        Assert.Equal(5D, frm.rgvStockBalance.Rows.Single.Cells("Onhand").Value)
        Using db As New DataEntities
            Dim item = db.tbl_mas_items.Single(Function(i) i.ItemCode = "A0008")
            ' The barcode takes the item code when none is entered, and CreateBy is the signed-in
            ' user.
            Assert.Equal({"A0008", "A", "EA", "admin"}, {item.Barcode, item.ItemGroupCode, item.UnitCode, item.CreateBy})
            Assert.Equal(12.5D, item.CostUnit)
            Dim rec = db.tbl_trx_Receive.Single
            ' The opening stock is a receive with operation code 100 that raises the MAIN on-hand
            ' to 5.
            Assert.Equal({"A0008", "MAIN", "100"}, {rec.ItemCode, rec.LocationCode, rec.OperationCode})
            Assert.Equal(5D, db.tbl_trx_Inventory.Single(Function(i) i.ItemCode = "A0008" And i.LocationCode = "MAIN").OnhandQty)
            Dim his = db.tbl_trx_TransactionHistory.Single
            ' The history row points back at the receive through its running number as text and
            ' its refer number, and records the move from 0 to 5.
            Assert.Equal({rec.ReceiveRunning.ToString, rec.ReferNumber}, {his.DocumentRunning, his.ReferNumber})
            Assert.Equal({0D, 5D}, {his.LastOnhandQty.Value, his.ActualQty.Value})
        End Using
    End Sub

    ''' <summary>
    ''' The other group gives numeric codes: its first item is 990001 and the next proposal 990002;
    ''' with no default quantity the saves write no stock rows.
    ''' </summary>
    <Fact>
    Public Sub ItemWithoutOpeningStockBooksNothingAndAnUpdateKeepsItsCode()
        Dim frm = OpenMaster(Of frmMasterItem)(3)
        Browse(frm, "btnBrowseItemGroup_Click", "สินค้าทั่วไป")
        Assert.Equal("990001", frm.txtItemCode.Text)
        frm.txtItemDescription1.Text = "ทั่วไป"
        Assert.Contains("990001", Save(frm))
        ' The rotate button turns the picture to the left: the top-left corner becomes the bottom-left one.
        Dim picture As New Drawing.Bitmap(40, 20)
        picture.SetPixel(0, 0, Drawing.Color.Red)
        ' The form rotates the picture bytes kept in the thumbnail's Tag, so the test puts them
        ' there directly.
        frm.pbPictureThumbnail.Tag = imageToByteArray(picture)
        frm.btnRotageLeft.PerformClick()
        ' The 40 by 20 picture becomes 20 by 40, so the red pixel from (0, 0) is expected at (0,
        ' 39).
        Assert.Equal(Drawing.Color.Red.ToArgb, CType(byteArrayToImage(frm.pbPictureThumbnail.Tag), Drawing.Bitmap).GetPixel(0, 39).ToArgb)

        ' New order clears the form, and the code label goes back to its prompt until a group is
        ' picked again.
        frm.btnNewOrder.PerformClick()
        Assert.Equal("*** กรุณาเลือกประเภทสินค้า", frm.lblMessageGenerateCode.Text)
        Browse(frm, "btnBrowseItemGroup_Click", "สินค้าทั่วไป")
        ' 990002 is proposed because 990001 is now taken; typing over it saves the item under X-1
        ' instead.
        Assert.Equal("990002", frm.txtItemCode.Text)
        frm.txtItemCode.Text = "X-1"
        frm.txtItemDescription1.Text = "ป้อนรหัสเอง"
        Assert.Contains("X-1", Save(frm))

        ' Browsing an existing code loads it for update; clearing Active shows the cancelled
        ' label, and the save updates 990001 rather than adding a row.
        Browse(frm, "btnBrowseProductCode_Click", "990001")
        Assert.Equal("990001", frm.txtItemCode.Text)
        frm.txtItemDescription1.Text = "แก้ไขแล้ว"
        frm.chkActive.Checked = False
        Assert.True(frm.lblDisplayCancelled.Visible)
        Assert.Contains("990001", Save(frm))

        Using db As New DataEntities
            ' String order puts digits before letters, so 990001 comes before A0007 and X-1;
            ' 990002 is absent because it was never saved.
            Assert.Equal({"990001", "A0007", "X-1"}, db.tbl_mas_items.OrderBy(Function(i) i.ItemCode).Select(Function(i) i.ItemCode))
            Dim item = db.tbl_mas_items.Single(Function(i) i.ItemCode = "990001")
            Assert.Equal("แก้ไขแล้ว", item.ItemDescription1)
            Assert.False(item.IsActive)
        End Using
        Assert.Equal(0, Count(Of tbl_trx_Receive)() + Count(Of tbl_trx_Inventory)() + Count(Of tbl_trx_TransactionHistory)())
    End Sub

    <Fact>
    Public Sub ItemSaveIsRefusedWithoutCodeLocationOrGroupAndForATakenCode()
        Dim frm = OpenMaster(Of frmMasterItem)(3)
        frm.txtItemDescription1.Text = "ไม่มีประเภท"
        ' Without a group no code is generated, and the save ends in a validation box, taken here
        ' as the last of the joined messages.
        Assert.StartsWith("ตรวจสอบ: ", Save(frm).Split("|"c).Last.Trim)

        ' After the two clicks the code box is empty, and the save names the missing product code.
        frm.btnEnableCode.PerformClick()
        frm.btnEnableCode.PerformClick()
        Assert.Equal("", frm.txtItemCode.Text)
        Assert.Equal("ตรวจสอบ: ไม่พบข้อมูล Product Code", Save(frm))

        Browse(frm, "btnBrowseItemGroup_Click", "เครื่องดื่ม")
        ' The lower-case a0007 is refused as taken, so the duplicate check does not tell it apart
        ' from the seeded A0007.
        frm.txtItemCode.Text = "a0007"
        Assert.Equal("ตรวจสอบ: รหัสสินค้านี้ มีอยู่ในระบบอยู่แล้ว", Save(frm))

        frm.txtItemCode.Text = "A0100"
        ' A default quantity needs a location to book it into, so the save stops before asking for
        ' confirmation.
        frm.txtDefaultQty.Value = 3
        Assert.Equal("ตรวจสอบ: กรุณาเลือกที่จัดเก็บสินค้า", Save(frm))

        Browse(frm, "btnBrowseLocation_Click", "MAIN")
        ' Answering No to the confirmation leaves the seeded item as the only one and books no
        ' stock.
        Assert.Equal("ยืนยัน: ต้องการบันทึกข้อมูล ใช่หรือไม่?", Save(frm, "No"))

        Assert.Equal(1, Count(Of tbl_mas_items)())
        Assert.Equal(0, Count(Of tbl_trx_Receive)() + Count(Of tbl_trx_Inventory)())
    End Sub

    ''' <summary>
    ''' In dialog mode the form gets the item before it is shown: the product browse is hidden, the
    ''' quantity panel disabled and the group shown as code and description; a confirmed save closes
    ''' it with OK and puts the item in return_Item.
    ''' </summary>
    <Fact>
    Public Sub ItemOpenedAsADialogFromTheDashboardReturnsTheSavedItem()
        SignIn("admin")
        Dim frm As frmMasterItem
        Using db As New DataEntities
            frm = New frmMasterItem With {.isOpenAsDialog = True, .param_Item = db.tbl_mas_items.Single(Function(i) i.ItemCode = "A0007")}
        End Using
        Dim shown As Boolean
        Dim result As DialogResult
        ' ShowDialog blocks until the form closes, so the checks and the save run in OnDialog's
        ' callback while the form is modal, and Answering confirms the save with Yes.
        OnDialog(Of frmMasterItem)(Sub() Answering(Sub() result = frm.ShowDialog(), "Yes"),
            Sub(f)
                ' The checks are kept in a flag and asserted once ShowDialog has returned.
                shown = Not f.btnBrowseProductCode.Visible And Not f.panelQuantity.Enabled And f.txtItemGroup.Text = "A-เครื่องดื่ม"
                f.spMinStock.Value = 10
                f.btnSaveOrder.PerformClick()
            End Sub)

        Assert.True(shown)
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal("A0007", frm.return_Item.ItemCode)
        Using db As New DataEntities
            Assert.Equal(10D, db.tbl_mas_items.Single(Function(i) i.ItemCode = "A0007").MinStock)
        End Using
    End Sub

    ''' <summary>
    ''' The add-colour handler opens frmMasterColor modally, and its save button shares the name
    ''' btnSaveOrder, so Save works on it too; an empty code is refused, and a saved colour closes
    ''' the dialog.
    ''' </summary>
    <Fact>
    Public Sub ColourAddedFromTheItemScreenIsSaved()
        Dim item = OpenMaster(Of frmMasterItem)(3)
        Dim boxes As New List(Of String)
        OnDialog(Of frmMasterColor)(Sub() Invoke(item, "btnAddNewColor_Click"),
            Sub(f)
                boxes.Add(Save(f))
                f.txtColorCode.Text = "R"
                f.txtColorName.Text = "แดง"
                boxes.Add(Save(f))
            End Sub)

        Assert.Equal("ตรวจสอบ: ไม่พบข้อมูล Code", boxes(0))
        Assert.Contains("สี: R", boxes(1))
        Assert.False(Application.OpenForms.OfType(Of frmMasterColor).Any)
        Using db As New DataEntities
            Dim colour = db.tbl_mas_Color.Single
            Assert.Equal({"R", "แดง", "admin"}, {colour.ColorCode, colour.ColorName, colour.CreateBy})
            Assert.True(colour.IsActive)
        End Using
    End Sub

    ''' <summary>
    ''' A supplier save disables the code box, so the second save updates S01; after New order the
    ''' same code is refused, leaving one supplier with the phone and inactive flag from the update.
    ''' </summary>
    <Fact>
    Public Sub SupplierIsAddedThenUpdatedFromTheMasterList()
        Dim frm = OpenMaster(Of frmMasterSupplier)(6)
        frm.txtSupplierCode.Text = "S01"
        frm.txtSupplierName.Text = "บริษัท น้ำใส จำกัด"
        frm.txtContactName.Text = "คุณแดง"
        frm.txtEmail.Text = "sale@example.com"
        Assert.Contains("ผู้จำหน่าย: S01", Save(frm))
        Assert.False(frm.txtSupplierCode.Enabled)

        frm.txtTelephone.Text = "02-555-1234"
        frm.chkActive.Checked = False
        Assert.Contains("ผู้จำหน่าย: S01", Save(frm))

        frm.btnNewOrder.PerformClick()
        frm.txtSupplierCode.Text = "S01"
        frm.txtSupplierName.Text = "ซ้ำ"
        Assert.Equal("ตรวจสอบ: Code นี้มีอยู่ในระบบอยู่แล้ว", Save(frm))
        Using db As New DataEntities
            Dim s = db.tbl_mas_Supplier.Single
            Assert.Equal({"บริษัท น้ำใส จำกัด", "คุณแดง", "sale@example.com", "02-555-1234"}, {s.SupplierName, s.ContactName, s.Email, s.Telephone})
            Assert.False(s.IsActive)
        End Using
    End Sub

    ''' <summary>
    ''' The A5 sheet needs a chosen customer, so before the save it raises a box; after it, both
    ''' prints open their previews without a box.
    ''' </summary>
    <Fact>
    Public Sub CustomerIsSavedAndPrintsItsStickerAndA5Sheet()
        Dim frm = OpenMaster(Of frmMasterCustomer)(7)
        Assert.Equal("ไม่พบลูกค้าที่เลือก: กรุณาเลือกลูกค้าก่อน!", String.Join("", Answering(Sub() frm.btnPrintA5.PerformClick())))
        frm.txtCustomerCode.Text = "C01"
        frm.txtCustomerName.Text = "สมชาย ใจดี"
        frm.txtAddress1.Text = "12 ถนนสุขุมวิท"
        frm.txtPostalCode.Text = "10110"
        frm.txtMobile1.Text = "0812345678"
        frm.txtLineID.Text = "somchai"
        frm.txtTaxID.Text = "1234567890123"
        Assert.Contains("ลูกค้า: C01", Save(frm))
        Using db As New DataEntities
            Dim c = db.tbl_mas_Customers.Single
            Assert.Equal({"สมชาย ใจดี", "12 ถนนสุขุมวิท", "10110", "0812345678", "somchai", "1234567890123"}, {c.CustomerName, c.Address1, c.PostalCode, c.Mobile1, c.LineID, c.TaxID})
        End Using

        Dim sticker As String = Nothing
        OnDialog(Of frmPreviewPrintCustomer)(Sub() Assert.Empty(Answering(Sub() frm.btnPrintSticker.PerformClick())),
            Sub(f)
                ' The sticker preview holds the saved customer as its single row and an
                ' rptCustomerAddress report; closing it ends the modal preview.
                sticker = f.objCustomers.Single.CustomerCode & " " & f.CrystalReportViewer1.ReportSource.GetType.Name
                f.Close()
            End Sub)
        Assert.Equal("C01 rptCustomerAddress", sticker)

        Dim sheet As String = Nothing
        OnDialog(Of frmShowReport)(Sub() Assert.Empty(Answering(Sub() frm.btnPrintA5.PerformClick())),
            Sub(f)
                ' The A5 sheet opens frmShowReport with an rptCustomerAddressA5 report.
                sheet = f.ReportInvoice.GetType.Name
                f.Close()
            End Sub)
        Assert.Equal("rptCustomerAddressA5", sheet)
    End Sub

    ''' <summary>
    ''' Rights are looked up by function id, which matches the form's class name; the clerk gets
    ''' rows for the MASTER functions except frmMasterCustomer, with access to all but
    ''' frmMasterSupplier and modify on none.
    ''' </summary>
    <Fact>
    Public Sub MasterScreensFollowTheUsersRightsByName()
        Using db As New DataEntities
            db.tbl_mas_Users.Add(New tbl_mas_Users With {.UserCode = "clerk", .Password = "clerk", .FirstName = "พนักงาน", .IsActive = True, .UserGroup = "02"})
            For Each f In db.tbl_mas_PermissionFunction.Where(Function(p) p.FunctionGroup = "MASTER").ToList
                If f.FuntionID <> "frmMasterCustomer" Then
                    db.tbl_mas_PermissionUser.Add(New tbl_mas_PermissionUser With {.UserCode = "clerk", .FunctionKey = f.ROWID, .IsAccess = f.FuntionID <> "frmMasterSupplier", .IsModify = False})
                End If
            Next
            db.SaveChanges()
        End Using
        ' SignIn sets m_signedIn, so OpenMaster keeps the clerk rather than signing in admin.
        SignIn("clerk")

        Dim item = OpenMaster(Of frmMasterItem)(3)
        ' Without modify rights the item screen opens with its modify panel hidden; the colour
        ' screen does the same and shows no box.
        Assert.False(item.RadPanelModify.Visible)
        Dim colour As New frmMasterColor
        Assert.Empty(Answering(Sub() colour.Show()))
        Assert.False(colour.RadPanelModify.Visible)
        Dim boxes = Answering(Sub() MOD_MDI_ACTIVE.RadListControlMaster.SelectedIndex = 6)
        ' The supplier row denies access, while the customer screen, which has no row, draws a
        ' different box pointing to the administrator.
        Assert.Equal("ตรวจสอบสิทธิ์การเข้าถึง: ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", String.Join("", boxes))
        boxes = Answering(Sub() MOD_MDI_ACTIVE.RadListControlMaster.SelectedIndex = 7)
        Assert.Equal("ติดต่อผู้ดูแลระบบ: ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", String.Join("", boxes))
        ' OpenForms is a non-generic collection, hence Cast; All is True on an empty sequence, so
        ' the check holds whether the refused forms were disposed or never opened.
        Assert.True(Application.OpenForms.Cast(Of Form).Where(Function(f) TypeOf f Is frmMasterSupplier Or TypeOf f Is frmMasterCustomer).All(Function(f) f.IsDisposed))
    End Sub

End Class
