Imports System.Drawing

''' <summary>The master screens, each opened from the main window's lists after a login.</summary>
Public Class MasterDataTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts on a new database with the trial activated. Dispose closes the windows
    ''' afterwards.
    ''' </summary>
    Public Sub New()
        NewDatabase()
        ActivateTrial()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
    End Sub

    ''' <summary>
    ''' Reuses a login window still open, such as the one a logout shows again, or else creates one.
    ''' Single with Visible fails the test unless the login opened exactly one visible main window.
    ''' </summary>
    Private Function LoginToMain(user As String, password As String) As MDI_WMS
        Dim frm = Application.OpenForms.OfType(Of frmLogin).FirstOrDefault
        If frm Is Nothing Then frm = New frmLogin
        frm.Show()
        Assert.True(WaitUntil(Function() frm.btnLogon.Enabled), "the login never connected")
        frm.txtuser.Text = user
        frm.txtpassword.Text = password
        Answering(Sub() frm.btnLogon.PerformClick())
        Return Application.OpenForms.OfType(Of MDI_WMS).Single(Function(f) f.Visible)
    End Function

    ' Picks an entry of one of the main window's lists; the boxes shown meanwhile are answered with OK.
    Private Function Open(Of T As Form)(list As Telerik.WinControls.UI.RadListControl, index As Integer, Optional boxes As List(Of String) = Nothing) As T
        ' Setting SelectedIndex is what opens the screen. When access is refused no form appears
        ' and SingleOrDefault gives Nothing, which the rights test asserts.
        Dim seen = Answering(Sub() list.SelectedIndex = index)
        If boxes IsNot Nothing Then boxes.AddRange(seen)
        Return Application.OpenForms.OfType(Of T).Where(Function(f) Not f.IsDisposed AndAlso f.Visible).SingleOrDefault
    End Function

    ' Runs the action while a timer types the filter into the search dialog it opens and picks the current
    ' row (or cancels when pick is False); returns the rows the filter left.
    Private Function Searching(action As Action, filter As String, Optional pick As Boolean = True) As Integer
        ' rows stays -1 if the dialog never opens, so a caller comparing a row count fails
        ' plainly.
        Dim rows = -1
        OnDialog(Of frmSearchData)(action,
            Sub(d)
                d.txtSearch.Text = filter
                ' The count is read after the filter text is set and before the dialog closes.
                rows = d.rgvData.RowCount
                If pick Then d.btnSelect.PerformClick() Else d.btnCancel.PerformClick()
            End Sub)
        Return rows
    End Function

    ''' <summary>
    ''' The save buttons ask for confirmation. Answering Yes lets the save go ahead, and the
    ''' returned boxes carry its result.
    ''' </summary>
    Private Function Saving(button As Button) As List(Of String)
        Return Answering(Sub() button.PerformClick(), "Yes")
    End Function

    <Fact>
    Public Sub SearchDialogFiltersPicksAndCancels()
        ' Master index 5 opens the unit screen. The filter "bo" leaves one row, BOX. Picking it
        ' stores the entity in Tag and disables the code box so the key cannot be edited.
        Dim frm = Open(Of frmMasterUnit)(LoginToMain("admin", "admin").RadListControlMaster, 5)
        Assert.Equal(1, Searching(Sub() frm.btnBrowseSaleCD.PerformClick(), "bo"))
        Assert.Equal("BOX", frm.txtUnitCode.Text)
        Assert.IsType(Of tbl_mas_Units)(frm.txtUnitCode.Tag)
        Assert.False(frm.txtUnitCode.Enabled)
        ' Cancelling keeps BOX loaded. An empty filter shows all three seeded units.
        Assert.Equal(0, Searching(Sub() frm.btnBrowseSaleCD.PerformClick(), "zz", False))
        Assert.Equal(3, Searching(Sub() frm.btnBrowseSaleCD.PerformClick(), "", False))
        Assert.Equal("BOX", frm.txtUnitCode.Text)
    End Sub

    <Fact>
    Public Sub UnitSavesNewAndEditedAndRefusesEmptyOrDuplicateCodes()
        Dim frm = Open(Of frmMasterUnit)(LoginToMain("admin", "admin").RadListControlMaster, 5)
        frm.txtUnitCode.Text = "PCS"
        frm.txtUnitName.Text = "Piece"
        ' The saved message has two spaces after the code.
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("PCS  has been saved"))
        ' SET is loaded through the search, so unchecking Active and saving edits the existing
        ' row.
        Searching(Sub() frm.btnBrowseSaleCD.PerformClick(), "SET")
        frm.chkActive.Checked = False
        Saving(frm.btnSaveOrder)
        frm.btnNewOrder.PerformClick()
        ' EA is already seeded, so this save is refused. The final check shows its description is
        ' untouched.
        frm.txtUnitCode.Text = "EA"
        frm.txtUnitName.Text = "Again"
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("Code นี้มีอยู่ในระบบอยู่แล้ว"))
        ' A space-only code is refused as missing.
        frm.txtUnitCode.Text = " "
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("ไม่พบข้อมูล Code"))
        Dim db As New DataEntities
        Assert.Equal("Piece", db.tbl_mas_Units.Single(Function(u) u.UnitCode = "PCS").Description)
        Assert.False(db.tbl_mas_Units.Single(Function(u) u.UnitCode = "SET").IsActive)
        Assert.Equal("ชิ้น", db.tbl_mas_Units.Single(Function(u) u.UnitCode = "EA").Description)
    End Sub

    <Fact>
    Public Sub ItemGroupSavesAndRefusesEmptyNameOrDuplicateCode()
        ' Master index 4 opens the item group screen. After the first save the code box is
        ' disabled.
        Dim frm = Open(Of frmMasterItemGroup)(LoginToMain("admin", "admin").RadListControlMaster, 4)
        frm.txtCode.Text = "01"
        frm.txtName.Text = "Drinks"
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("01  has been saved"))
        Assert.False(frm.txtCode.Enabled)
        frm.btnNewOrder.PerformClick()
        ' 99 is a seeded group code, so saving it is refused as a duplicate.
        frm.txtCode.Text = "99"
        frm.txtName.Text = "Again"
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("Code นี้มีอยู่ในระบบอยู่แล้ว"))
        frm.txtCode.Text = "02"
        frm.txtName.Text = ""
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("ไม่พบข้อมูล Name"))
        ' A name over the 200 characters the model allows fails at save; corrected, the next save goes through.
        frm.txtName.Text = New String("x"c, 201)
        Assert.DoesNotContain(Saving(frm.btnSaveOrder), Function(b) b.Contains("has been saved"))
        frm.txtName.Text = "Snacks"
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("02  has been saved"))
        ' The failed long-name save added no row. Only 01, 02 and the seeded 99 are present.
        Assert.Equal({"01", "02", "99"}, New DataEntities().tbl_mas_ItemGroup.Select(Function(g) g.ItemGroupCode).OrderBy(Function(c) c).ToArray)
    End Sub

    <Fact>
    Public Sub LocationSavesNewDefaultAndRefusesEmptyOrDuplicateCode()
        ' Master index 2 opens the location screen. MAIN is a seeded location code.
        Dim frm = Open(Of frmMasterLocation)(LoginToMain("admin", "admin").RadListControlMaster, 2)
        frm.txtLocationCode.Text = "A01"
        frm.txtLocationName.Text = "Shelf A"
        frm.chkDefaultLocation.Checked = True
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("A01  บันทึกเรียบร้อย"))
        frm.btnNewOrder.PerformClick()
        frm.txtLocationCode.Text = "MAIN"
        frm.txtLocationName.Text = "Again"
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("รหัสที่จัดเก็บนี้ มีอยู่ในระบบอยู่แล้ว"))
        frm.txtLocationCode.Text = ""
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("ไม่พบข้อมูลรหัสที่จัดเก็บ"))
        ' The search matches on the name: "shelf" finds A01 through "Shelf A".
        Assert.Equal(1, Searching(Sub() frm.btnBrowseLocation.PerformClick(), "shelf"))
        Assert.Equal("A01", frm.txtLocationCode.Text)
        ' Only A01 is flagged as default, so saving it as default leaves no other location
        ' flagged.
        Dim rows = New DataEntities().tbl_mas_Locations.Where(Function(l) l.IsDefaultLocation).ToList
        Assert.Equal("A01", rows.Single.LocationCode)
    End Sub

    <Fact>
    Public Sub WarehouseRenamesAndKeepsOneActive()
        ' Master index 1 opens the warehouse screen with the seeded WH01 loaded.
        Dim frm = Open(Of frmMasterWarehouse)(LoginToMain("admin", "admin").RadListControlMaster, 1)
        Assert.Equal("WH01", frm.txtWarehouseCode.Text)
        frm.txtWarehouseName.Text = ""
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("ไม่พบข้อมูล Name"))
        frm.txtWarehouseName.Text = "Main store"
        frm.chkActive.Checked = False
        ' Unchecking Active on WH01 is refused with its own message, and the row is not saved.
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("ไม่อนุญาติให้ยกเลิกคลังสินค้านี้"))
        frm.chkActive.Checked = True
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("WH01  has been saved"))
        ' Single proves the rename changed the existing row and added none.
        Assert.Equal("Main store", New DataEntities().tbl_mas_Warehouse.Single.WhouseName)
        ' A new inactive warehouse while WH01 stays active; its first save fails on a name too long.
        frm.btnNewOrder.PerformClick()
        frm.txtWarehouseCode.Text = "WH02"
        frm.txtWarehouseName.Text = New String("x"c, 201)
        frm.chkActive.Checked = False
        Assert.DoesNotContain(Saving(frm.btnSaveOrder), Function(b) b.Contains("has been saved"))
        frm.txtWarehouseName.Text = "Spare"
        Assert.Contains(Saving(frm.btnSaveOrder), Function(b) b.Contains("WH02  has been saved"))
        Assert.False(New DataEntities().tbl_mas_Warehouse.Single(Function(w) w.WhouseCode = "WH02").IsActive)
    End Sub

    <Fact>
    Public Sub CompanySavesLogoRotatedThenClearedAndPreviewsItsCard()
        ' Master index 0 opens the company screen. Its save button is btnSaveUser.
        Dim frm = Open(Of frmMasterCompany)(LoginToMain("admin", "admin").RadListControlMaster, 0)
        frm.txtCompanyName.Text = ""
        Assert.Contains(Saving(frm.btnSaveUser), Function(b) b.Contains("ไม่พบข้อมูล ชื่อบริษัท/ร้าน"))
        frm.txtCompanyName.Text = "Shop One"
        frm.txtContact.Text = "Khun Somchai"
        ' A 40×20 image with one red pixel at the top-left corner shows which way it turned. The
        ' logo bytes sit in the picture box's Tag, which the rotation changes and the save stores.
        Dim logo As New Bitmap(40, 20)
        logo.SetPixel(0, 0, Color.Red)
        frm.pbPictureThumbnail.Tag = imageToByteArray(logo)
        frm.btnRotageLeft.PerformClick()
        Assert.Contains(Saving(frm.btnSaveUser), Function(b) b.Contains("บันทึกข้อมูลเรียบร้อย"))
        Dim company = New DataEntities().tbl_mas_Company.Single
        Assert.Equal("Shop One", company.CompanyName)
        Dim saved = CType(byteArrayToImage(company.Logo), Bitmap)
        ' A quarter turn swaps the width and height, so 40×20 becomes 20×40.
        Assert.Equal(New Size(20, 40), saved.Size)
        ' Turned to the left: the top-left corner is now the bottom-left one.
        Assert.Equal(Color.Red.ToArgb, saved.GetPixel(0, 39).ToArgb)

        Dim preview As frmPreviewPrintCompany = Nothing
        ' The preview opens as a dialog. The handler keeps a reference and closes it so the print
        ' click can return, and no box may appear meanwhile.
        OnDialog(Of frmPreviewPrintCompany)(Sub() Assert.Empty(Answering(Sub() frm.btnPrintCustomer.PerformClick())),
                                            Sub(f)
                                                preview = f
                                                f.Close()
                                            End Sub)
        Assert.IsType(Of rptCompany)(preview.CrystalReportViewer1.ReportSource)
        ' DataSource is not public on ReportDocument, so it is read through reflection. The one
        ' card row must hold code 001 and the new name.
        Dim card = CType(GetType(CrystalDecisions.CrystalReports.Engine.ReportDocument).GetProperty("DataSource", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            GetValue(preview.CrystalReportViewer1.ReportSource), List(Of rptCompanyData)).Single
        Assert.Equal({"001", "Shop One"}, {card.CompanyCode, card.CompanyName})

        ' Clearing the image and saving stores a null logo.
        frm.btnClearImage.PerformClick()
        Saving(frm.btnSaveUser)
        Assert.Null(New DataEntities().tbl_mas_Company.Single.Logo)
    End Sub

    <Fact>
    Public Sub UserIsCreatedWithAGroupPickedAndRefusedWithout()
        ' The user screen is index 1 of the option list, not the master list.
        Dim frm = Open(Of frmMasterUser)(LoginToMain("admin", "admin").RadListControlOption, 1)
        frm.txtUserCode.Text = "clerk"
        frm.txtPassword.Text = "pw"
        frm.txtFirstName.Text = "Somsri"
        frm.txtLastName.Text = "Jaidee"
        Assert.Contains(Saving(frm.btnSaveUser), Function(b) b.Contains("ไม่พบข้อมูล User Group."))
        ' The filter "ทั่วไป" leaves one group row. Picking it assigns group 02.
        Assert.Equal(1, Searching(Sub() frm.btnUserGroup.PerformClick(), "ทั่วไป"))
        Saving(frm.btnSaveUser)
        Assert.Equal("02", New DataEntities().tbl_mas_Users.Single(Function(u) u.UserCode = "clerk").UserGroup)
        frm.txtFirstName.Text = "Somying"
        ' Saving again edits the same user instead of creating one.
        Assert.DoesNotContain(Saving(frm.btnSaveUser), Function(b) b.StartsWith("Error"))
        Assert.Equal("Somying", New DataEntities().tbl_mas_Users.Single(Function(u) u.UserCode = "clerk").FirstName)
        frm.btnNewUser.PerformClick()
        ' After New, browsing with the same filter finds one row and loads clerk back. The name
        ' shows the earlier edit was saved.
        Assert.Equal(1, Searching(Sub() frm.btnBrowseProduct.PerformClick(), "ทั่วไป"))
        Assert.Equal("Somying", frm.txtFirstName.Text)
        ' A new user under a taken code fails; under a free one the next save goes through.
        frm.btnNewUser.PerformClick()
        frm.txtUserCode.Text = "admin"
        frm.txtPassword.Text = "pw"
        frm.txtFirstName.Text = "Second"
        frm.txtLastName.Text = "Clerk"
        Searching(Sub() frm.btnUserGroup.PerformClick(), "ทั่วไป")
        ' Reusing the admin code makes the save fail with a box starting "Error". admin's password
        ' stays unchanged.
        Assert.Contains(Saving(frm.btnSaveUser), Function(b) b.StartsWith("Error"))
        frm.txtUserCode.Text = "clerk2"
        Assert.Contains(Saving(frm.btnSaveUser), Function(b) b.Contains("บันทึกข้อมูลเรียบร้อย"))
        Assert.Equal("admin", New DataEntities().tbl_mas_Users.Single(Function(u) u.UserCode = "admin").Password)
    End Sub

    <Fact>
    Public Sub SavedRightsDecideWhatAUserMayOpenAndChange()
        Dim db As New DataEntities
        ' The same db instance is used for the later permission queries.
        db.tbl_mas_Users.Add(New tbl_mas_Users With {.UserCode = "clerk", .Password = "pw", .FirstName = "Somsri", .LastName = "Jaidee", .UserGroup = "02", .IsActive = True})
        db.SaveChanges()
        Dim main = LoginToMain("admin", "admin")
        Dim frm = Open(Of frmMasterUserPermission)(main.RadListControlOption, 2)
        Searching(Sub() frm.btnBrowseProduct.PerformClick(), "clerk")
        Dim row = Function(id As String) frm.rgvDetails.Rows.First(Function(r) CStr(r.Cells("FunctionID").Value) = id)
        ' Only IsModify is set for the unit screen. After saving, IsAccess reads true as well, and
        ' the clerk login shows the modify panel.
        row("frmMasterUnit").Cells("IsModify").Value = True
        row("frmMasterItemGroup").Cells("IsAccess").Value = True
        Saving(frm.btnSavePermission)
        Assert.True(CBool(row("frmMasterUnit").Cells("IsAccess").Value))
        ' A code typed without browsing must belong to a user.
        frm.Close()
        Dim typed = Open(Of frmMasterUserPermission)(main.RadListControlOption, 2)
        typed.txtUserCode.Text = "ghost"
        Assert.Contains(Saving(typed.btnSavePermission), Function(b) b.Contains("ไม่พบข้อมูล"))
        Assert.False(db.tbl_mas_PermissionUser.Any(Function(p) p.UserCode = "ghost"))
        ' Removing clerk's row for the company function leaves it with no permission at all.
        ' Location keeps its saved row without access. The two cases give the two different
        ' refusals expected below, in that order.
        Dim company = db.tbl_mas_PermissionFunction.Single(Function(f) f.FuntionID = "frmMasterCompany").ROWID
        db.tbl_mas_PermissionUser.RemoveRange(db.tbl_mas_PermissionUser.Where(Function(p) p.UserCode = "clerk" AndAlso p.FunctionKey = company))
        db.SaveChanges()
        main.btnLogout.PerformClick()

        ' As clerk, the unit screen shows its modify panel, while item group, granted access only,
        ' hides it.
        main = LoginToMain("clerk", "pw")
        Assert.True(Open(Of frmMasterUnit)(main.RadListControlMaster, 5).RadPanelModify.Visible)
        Assert.False(Open(Of frmMasterItemGroup)(main.RadListControlMaster, 4).RadPanelModify.Visible)
        Dim boxes As New List(Of String)
        Assert.Null(Open(Of frmMasterLocation)(main.RadListControlMaster, 2, boxes))
        Assert.Null(Open(Of frmMasterCompany)(main.RadListControlMaster, 0, boxes))
        Assert.Equal({"ตรวจสอบสิทธิ์การเข้าถึง: ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ: ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้"}, boxes)
    End Sub
End Class
