Imports Telerik.WinControls.UI

Partial Public Class frmMasterItem

    ''' <summary>
    ''' The item to open the form on, set by a caller before showing it (FrmDashboard opens the
    ''' below-minimum and above-maximum items this way). Nothing opens the form for a new item.
    ''' </summary>
    Public Property param_Item() As tbl_mas_items
        Get
            Return _param_Item
        End Get
        Set(ByVal value As tbl_mas_items)
            _param_Item = value
        End Set
    End Property

    ''' <summary>
    ''' The item saved while the form was open as a dialog; Nothing until a save.
    ''' </summary>
    Public ReadOnly Property return_Item() As tbl_mas_items
        Get
            Return _return_Item
        End Get
    End Property

    ''' <summary>
    ''' Same rules as the customer form, matched on this form's Name: admins pass, a missing row or
    ''' missing access closes the form, and IsModify shows or hides RadPanelModify.
    ''' </summary>
    Private Sub checkPermission()
        Try
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then Exit Sub
            Dim objPermission As tbl_mas_PermissionUser = (From elem In SELRETORCurrentUserPerssmion
                                                           Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim
                                                           Select elem).FirstOrDefault
            If objPermission Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
                Return
            End If
            If objPermission.IsAccess = False Then
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
                Return
            End If
            If objPermission.IsModify = False Then
                RadPanelModify.Visible = False
            Else
                RadPanelModify.Visible = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' LoadUnit must run before BindingData. BindingData sets rdUnitCode.SelectedValue, which can
    ''' only match once the list holds the units.
    ''' </summary>
    Private Sub frmMasterItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            LoadUnit()
            BindingData(_param_Item)
            ' When the form runs as a dialog the browse button is hidden, so the user can't switch
            ' away from the item it was opened on.
            If isOpenAsDialog Then btnBrowseProductCode.Visible = False
            checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Fills rdUnitCode with the active units: the list shows Description and SelectedValue is
    ''' UnitCode.
    ''' </summary>
    Private Sub LoadUnit()
        Try
            ' Inactive units are left out. A stored item whose UnitCode is inactive finds no entry
            ' when BindingData sets SelectedValue.
            Dim units = m_context.tbl_mas_Units.Where(Function(element) element.IsActive = True).OrderBy(Function(element) element.UnitCode).ToList()
            ' The members are set while nothing is bound, and the new list is bound last, so both
            ' members apply to it.
            rdUnitCode.DataSource = Nothing
            rdUnitCode.DisplayMember = "Description"
            rdUnitCode.ValueMember = "UnitCode"
            rdUnitCode.DataSource = units
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Nothing clears the form for a new item. A stored item goes into txtItemCode.Tag and its
    ''' code box is locked, so validateDataSaved skips the duplicate check and saveSOData updates it.
    ''' </summary>
    Private Sub BindingData(ByVal pObject As tbl_mas_items)
        Try
            If pObject Is Nothing Then
                ' Tag first: the TextChanged of txtItemGroup calls generateProductCode, which
                ' only generates for a new item.
                txtItemCode.Tag = Nothing
                txtItemCode.Enabled = True
                ' "Automatic" is the text generateProductCode treats as a request for a generated
                ' code.
                txtItemCode.Text = "Automatic"
                txtItemDescription1.Text = ""
                txtItemDescription2.Text = ""
                txtItemGroup.Tag = Nothing
                txtItemGroup.Text = ""
                spUnitCost.Value = 0
                ' Same format as the stored average cost: 0 shows "0.00", and 1234.5 would show
                ' "1,234.50".
                lblAverageCost.Text = (0D).ToString("#,##0.00")
                spUnitPrice.Value = 0
                spWholeSale1.Value = 0
                spWholeSale2.Value = 0
                spWholeSale3.Value = 0
                spWholeSale4.Value = 0
                spMinStock.Value = 0
                spMaxStock.Value = 0
                switchIsAlert.Value = False
                chkActive.Checked = True
                txtReamark.Text = ""
                pbPictureThumbnail.Image = My.Resources.Resources.image
                pbPictureThumbnail.Tag = Nothing
                txtDefaultQty.Value = 0
                txtDefaultLocation.Tag = Nothing
                txtDefaultLocation.Text = ""
                panelQuantity.Enabled = True
                rgvStockBalance.DataSource = Nothing
                lblShowAddNew.Visible = True
                ' With txtItemGroup.Tag now Nothing, this only sets the prompt asking for an item
                ' group.
                generateProductCode()
                Return
            End If

            With pObject
                txtItemCode.Tag = pObject
                txtItemCode.Text = .ItemCode
                txtItemCode.Enabled = False
                txtItemDescription1.Text = .ItemDescription1
                txtItemDescription2.Text = .ItemDescription2
                rdUnitCode.SelectedValue = .UnitCode

                ' If the item's group no longer exists, Tag stays Nothing and the raw group code
                ' is shown. Otherwise a group "A1" described as "Bags" shows "A1-Bags".
                Dim group As tbl_mas_ItemGroup = m_context.tbl_mas_ItemGroup.Where(Function(element) element.ItemGroupCode = pObject.ItemGroupCode).FirstOrDefault()
                txtItemGroup.Tag = group
                If group Is Nothing Then
                    txtItemGroup.Text = .ItemGroupCode
                Else
                    txtItemGroup.Text = group.ItemGroupCode & "-" & group.Desciption
                End If

                ' Null numeric columns show as 0 through GetValueOrDefault.
                spUnitCost.Value = .CostUnit.GetValueOrDefault(0)
                ' saveSOData reads the average cost back from this text.
                lblAverageCost.Text = .CostAvg.GetValueOrDefault(0).ToString("#,##0.00")
                spUnitPrice.Value = .PriceUnit.GetValueOrDefault(0)
                spWholeSale1.Value = .PriceWholesale1.GetValueOrDefault(0)
                spWholeSale2.Value = .PriceWholesale2.GetValueOrDefault(0)
                spWholeSale3.Value = .PriceWholesale3.GetValueOrDefault(0)
                spWholeSale4.Value = .PriceWholesale4.GetValueOrDefault(0)
                spMinStock.Value = .MinStock.GetValueOrDefault(0)
                spMaxStock.Value = .MaxStock.GetValueOrDefault(0)
                switchIsAlert.Value = .IsAlert.GetValueOrDefault(False)
                ' A null IsActive shows as unchecked, which also makes lblDisplayCancelled
                ' visible.
                chkActive.Checked = .IsActive.GetValueOrDefault(False)
                txtReamark.Text = .Remark

                If .ThumbnailImage Is Nothing Then
                    pbPictureThumbnail.Image = My.Resources.Resources.image
                    pbPictureThumbnail.Tag = Nothing
                Else
                    pbPictureThumbnail.Image = byteArrayToImage(.ThumbnailImage)
                    ' Tag keeps the raw image bytes. Tag is Nothing when the item has no image and
                    ' the placeholder picture is shown.
                    pbPictureThumbnail.Tag = .ThumbnailImage.ToArray()
                End If
            End With

            ' The opening quantity is only for a new item; stock of a stored item changes through
            ' receipts and issues.
            txtDefaultQty.Value = 0
            txtDefaultLocation.Tag = Nothing
            txtDefaultLocation.Text = ""
            ' The quantity panel is disabled for a stored item, so only a new item can carry an
            ' opening quantity and location.
            panelQuantity.Enabled = False

            Dim itemCode As String = pObject.ItemCode
            Dim whouseCode As String = g_current_warehouse.WhouseCode
            ' The balance grid covers only the current warehouse. It has one row per location,
            ' ordered by location code, with the columns Location and Onhand.
            rgvStockBalance.DataSource = (From element In m_context.tbl_trx_Inventory
                                          Where element.WhouseCode = whouseCode And element.ItemCode = itemCode
                                          Order By element.LocationCode
                                          Select Location = element.LocationCode, Onhand = element.OnhandQty).ToList()

            lblShowAddNew.Visible = False
            ' Clears any prompt generateProductCode left from a new-item state.
            lblMessageGenerateCode.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' A new item whose code is left to the program (the code box is read-only or still shows
    ''' "Automatic") gets its item group code followed by a 4-digit running number, numbered the way
    ''' GenerateOrderNumber numbers documents. Without a group lblMessageGenerateCode asks for one.
    ''' </summary>
    Private Sub generateProductCode()
        Try
            lblMessageGenerateCode.Text = ""
            ' A stored item keeps its code; generation is only for new items.
            If txtItemCode.Tag IsNot Nothing Then Exit Sub
            ' An editable box with anything other than "Automatic" holds a code the user typed,
            ' and that code is kept.
            If txtItemCode.ReadOnly = False And txtItemCode.Text.Trim <> "Automatic" Then Exit Sub

            Dim group = TryCast(txtItemGroup.Tag, tbl_mas_ItemGroup)
            If group Is Nothing Then
                lblMessageGenerateCode.Text = "*** กรุณาเลือกประเภทสินค้า"
                Exit Sub
            End If

            Dim prefix As String = group.ItemGroupCode.Trim
            ' Only codes of exactly prefix plus four characters are considered, so comparing them
            ' as text also orders them by number. For example, with AB0001 to AB0012 stored,
            ' lastCode is AB0012.
            Dim lastCode As String = m_context.tbl_mas_items.Where(Function(element) element.ItemCode.StartsWith(prefix) And element.ItemCode.Length = prefix.Length + 4).OrderByDescending(Function(element) element.ItemCode).Select(Function(element) element.ItemCode).FirstOrDefault
            Dim lastNo As Integer = 0
            ' A missing code leaves lastNo at 0. A suffix that isn't a number also gives 0,
            ' because TryParse fails.
            If lastCode IsNot Nothing Then Integer.TryParse(lastCode.Substring(prefix.Length), lastNo)
            ' Continuing the example, 12 + 1 padded to four digits gives "AB0013". For the first
            ' item of a group it gives "AB0001".
            txtItemCode.Text = prefix & (lastNo + 1).ToString.PadLeft(4, "0"c)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Lists every item in m_context, active or not. Only OK with a selected row rebinds the form.
    ''' </summary>
    Private Sub btnBrowseProductCode_Click(sender As Object, e As EventArgs) Handles btnBrowseProductCode.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim frmSearch As New frmSearchData
            Dim fields As New List(Of FieldInfoSearch)
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "ItemCode", .FieldName = "ItemCode", .HeaderText = "รหัสสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "Barcode", .FieldName = "Barcode", .HeaderText = "บาร์โค้ด", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "ItemDescription1", .FieldName = "ItemDescription1", .HeaderText = "ชื่อสินค้า", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 250, .IsVisible = True}))
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "สถานะ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))
            frmSearch.SelectColumn = fields
            ' The chosen item is tracked by m_context, so a later save through this context
            ' updates that instance.
            frmSearch.ObjectDataSource = m_context.tbl_mas_items.ToList()
            frmSearch.FormCaption = "ค้นหาสินค้า"
            frmSearch.StartPosition = FormStartPosition.CenterScreen
            If frmSearch.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor
                If frmSearch.ObjectSelected IsNot Nothing Then BindingData(frmSearch.ObjectSelected)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The form is cleared first, then the context is replaced. With no group set, the clearing
    ''' path runs no query, so nothing is read through the discarded context.
    ''' </summary>
    Private Sub btnNewOrder_Click(sender As Object, e As EventArgs) Handles btnNewOrder.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            BindingData(Nothing)
            m_context = New DataEntities
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Runs for user clicks and for the Checked assignments in BindingData, so the label tracks the
    ''' box both ways.
    ''' </summary>
    Private Sub chkActive_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles chkActive.ToggleStateChanged
        Try
            lblDisplayCancelled.Visible = Not chkActive.Checked
        Catch ex As Exception
        End Try
    End Sub

End Class
