Imports Telerik.WinControls.UI

Partial Public Class frmMasterItem
    Inherits Telerik.WinControls.UI.RadForm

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
    ''' Fills rdUnitCode with the active units: the list shows Description and SelectedValue is
    ''' UnitCode.
    ''' </summary>
    Private Sub LoadUnit()
        Try
            Dim units = m_context.tbl_mas_Units.Where(Function(element) element.IsActive = True).OrderBy(Function(element) element.UnitCode).ToList()
            rdUnitCode.DataSource = Nothing
            rdUnitCode.DisplayMember = "Description"
            rdUnitCode.ValueMember = "UnitCode"
            rdUnitCode.DataSource = units
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Shows an item on the form. Nothing clears the form for a new item. A stored item goes into
    ''' txtItemCode.Tag and its code box is locked, so validateDataSaved skips the duplicate check
    ''' and saveSOData updates it.
    ''' </summary>
    Private Sub BindingData(ByVal pObject As tbl_mas_items)
        Try
            If pObject Is Nothing Then
                ' Tag first: the TextChanged of txtItemGroup calls generateProductCode, which
                ' only generates for a new item.
                txtItemCode.Tag = Nothing
                txtItemCode.Enabled = True
                txtItemCode.ReadOnly = True
                txtItemCode.Text = "Automatic"
                txtItemDescription1.Text = ""
                txtItemDescription2.Text = ""
                txtItemGroup.Tag = Nothing
                txtItemGroup.Text = ""
                spUnitCost.Value = 0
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
                lblDisplayCancelled.Visible = False
                lblMessageGenerateCode.Text = ""
                Return
            End If

            With pObject
                txtItemCode.Tag = pObject
                txtItemCode.Text = .ItemCode
                txtItemCode.Enabled = False
                txtItemDescription1.Text = .ItemDescription1
                txtItemDescription2.Text = .ItemDescription2
                rdUnitCode.SelectedValue = .UnitCode

                Dim group As tbl_mas_ItemGroup = m_context.tbl_mas_ItemGroup.Where(Function(element) element.ItemGroupCode = pObject.ItemGroupCode).FirstOrDefault()
                txtItemGroup.Tag = group
                If group Is Nothing Then
                    txtItemGroup.Text = .ItemGroupCode
                Else
                    txtItemGroup.Text = group.ItemGroupCode & "-" & group.Desciption
                End If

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
                chkActive.Checked = .IsActive.GetValueOrDefault(False)
                txtReamark.Text = .Remark

                If .ThumbnailImage Is Nothing Then
                    pbPictureThumbnail.Image = My.Resources.Resources.image
                    pbPictureThumbnail.Tag = Nothing
                Else
                    pbPictureThumbnail.Image = byteArrayToImage(.ThumbnailImage)
                    pbPictureThumbnail.Tag = .ThumbnailImage.ToArray()
                End If
            End With

            ' The opening quantity is only for a new item; stock of a stored item changes through
            ' receipts and issues.
            txtDefaultQty.Value = 0
            txtDefaultLocation.Tag = Nothing
            txtDefaultLocation.Text = ""
            panelQuantity.Enabled = False

            Dim itemCode As String = pObject.ItemCode
            Dim whouseCode As String = g_current_warehouse.WhouseCode
            rgvStockBalance.DataSource = (From element In m_context.tbl_trx_Inventory
                                          Where element.WhouseCode = whouseCode And element.ItemCode = itemCode
                                          Order By element.LocationCode
                                          Select Location = element.LocationCode, Onhand = element.OnhandQty).ToList()

            lblShowAddNew.Visible = False
            lblDisplayCancelled.Visible = Not pObject.IsActive.GetValueOrDefault(False)
            lblMessageGenerateCode.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' For a new item whose code is automatic (the code box is read-only or still shows
    ''' "Automatic"), the code is the item group code followed by a 4-digit running number one past
    ''' the highest such code stored, for example group "A01" with "A010007" stored gives
    ''' "A010008". Without a group the code is left as it is and lblMessageGenerateCode asks for
    ''' one. A stored item or a code typed by hand is never changed.
    ''' </summary>
    Private Sub generateProductCode()
        Try
            lblMessageGenerateCode.Text = ""

            If txtItemCode.Tag IsNot Nothing Then Exit Sub
            If txtItemCode.ReadOnly = False And txtItemCode.Text.Trim <> "Automatic" Then Exit Sub

            Dim group = TryCast(txtItemGroup.Tag, tbl_mas_ItemGroup)
            If group Is Nothing Then
                lblMessageGenerateCode.Text = "*** กรุณาเลือกประเภทสินค้า"
                Exit Sub
            End If

            Dim prefix As String = group.ItemGroupCode.Trim
            Dim codeLength As Integer = prefix.Length + 4
            Dim codes = m_context.tbl_mas_items.Where(Function(element) element.ItemCode.StartsWith(prefix) And element.ItemCode.Length = codeLength).Select(Function(element) element.ItemCode).ToList()

            Dim lastNo As Integer = 0
            For Each code In codes
                Dim no As Integer
                If Integer.TryParse(code.Substring(prefix.Length), no) AndAlso no > lastNo Then
                    lastNo = no
                End If
            Next

            txtItemCode.Text = prefix & (lastNo + 1).ToString.PadLeft(4, "0"c)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
