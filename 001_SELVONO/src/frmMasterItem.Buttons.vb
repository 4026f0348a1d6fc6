' Button and label handlers for the item master form, all sharing the form's m_context data
' context and its controls. The two color handlers open a search or entry dialog and then call
' generateProductCode. Printing reads the current item from txtItemCode.Tag, rotating rewrites the
' picture bytes kept in pbPictureThumbnail.Tag, and refresh handlers reload data from a new
' context or a reloaded unit list. Each handler sets the wait cursor, shows any exception in a
' message box, and restores the default cursor in Finally.
Imports Telerik.WinControls.UI
Partial Public Class frmMasterItem

    Private Sub btnBrowseColor_Click(sender As Object, e As EventArgs)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim FormSearch As New frmSearchData
            Dim lst As New List(Of FieldInfoSearch)
            Cursor.Current = Cursors.WaitCursor
            ' Defines the grid columns the search dialog shows; the IsActive column is built but
            ' hidden.
            lst.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "ColorCode", .FieldName = "ColorCode", .HeaderText = "รหัสสี", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
            lst.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "ColorName", .FieldName = "ColorName", .HeaderText = "ชื่อสี", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            lst.Add(New FieldInfoSearch(New GridViewTextBoxColumn With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "สถานะ", .TextAlignment = ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))

            FormSearch.SelectColumn = lst
            ' Only active colors are offered, and ToList runs the query before the dialog opens so
            ' the grid gets a plain list.
            FormSearch.ObjectDataSource = (From s In m_context.tbl_mas_Color Where s.IsActive = True Select s).ToList
            FormSearch.FormCaption = "ค้นหาสี"
            If FormSearch.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor
                Dim _selected As Object = FormSearch.ObjectSelected
                ' An OK result with no row selected clears the item code and its Tag, which the
                ' barcode handler then treats as no item chosen.
                If _selected Is Nothing Then
                    txtItemCode.Text = ""
                    txtItemCode.Tag = Nothing
                Else
                    generateProductCode()
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnAddNewColor_Click(sender As Object, e As EventArgs)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim FormColor As New frmMasterColor
            FormColor.isOpenAsDialog = True
            If FormColor.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The code returned by the color form is matched against tbl_mas_Color;
                ' FirstOrDefault yields Nothing when no row has that code.
                Dim _retColor As String = FormColor.returnCodeDialog
                Dim tbColor = (From s In m_context.tbl_mas_Color Where s.ColorCode = _retColor).FirstOrDefault
                generateProductCode()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub rdbColor_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnPrintBarcode_Click(sender As Object, e As EventArgs) Handles btnPrintBarcode.Click
        Try
            ' The Tag carries the loaded tbl_mas_items entity; when it is Nothing the user is
            ' warned and Exit Sub still passes through Finally to reset the cursor.
            If txtItemCode.Tag Is Nothing Then
                MessageBox.Show("กรุณาเลือกสินค้าก่อน!", "ไม่พบสินค้าที่เลือก", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Dim FormPrintBarcodePreview As New frmPreviewBarcodeAll
            Dim lst As New List(Of tbl_mas_items)
            ' DirectCast throws if the Tag holds another type, and the Catch block reports it. The
            ' preview form takes a list, so the single item is wrapped in one.
            lst.Add(DirectCast(txtItemCode.Tag, tbl_mas_items))
            FormPrintBarcodePreview.ItemProducts = lst

            FormPrintBarcodePreview.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub txtColor_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnRotageLeft_Click(sender As Object, e As EventArgs) Handles btnRotageLeft.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If pbPictureThumbnail.Tag IsNot Nothing Then
                ' The picture is rebuilt from the stored bytes rather than taken from the
                ' PictureBox, so the rotation always starts from the Tag's data.
                Dim img As Image = byteArrayToImage(DirectCast(pbPictureThumbnail.Tag, Byte()))
                img.RotateFlip(RotateFlipType.Rotate270FlipNone)
                ' The Tag holds the picture as bytes, so it is re-encoded after rotating to keep
                ' the stored bytes matching the displayed image. Each click turns the image 90
                ' degrees to the left, and four clicks restore the original orientation.
                pbPictureThumbnail.Tag = imageToByteArray(img)
                ' The previous image is disposed only after the new one is assigned, so the box
                ' never points at a disposed image.
                Dim oldImage As Image = pbPictureThumbnail.Image
                pbPictureThumbnail.Image = img
                If oldImage IsNot Nothing Then oldImage.Dispose()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub lblResetCostAvg_Click(sender As Object, e As EventArgs) Handles lblResetCostAvg.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            If MessageBox.Show("ต้องรีเซ็ตราคาทุนเฉลี่ยเท่ากับ ราคาทุนปกติ ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' Only the label text changes here, formatted with thousands separators and two
                ' decimals, for example 1234.5 becomes "1,234.50".
                lblAverageCost.Text = spUnitCost.Value.ToString("#,##0.00")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' A fresh DataEntities replaces m_context so the lookup reads current database rows
            ' instead of entities already tracked by the old context.
            m_context = New DataEntities()
            ' When no item has this code, FirstOrDefault returns Nothing and that is passed to
            ' BindingData as is.
            Dim tb = (From s In m_context.tbl_mas_items Where s.ItemCode = txtItemCode.Text).FirstOrDefault
            BindingData(tb)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub lblRefreshUnit_Click(sender As Object, e As EventArgs) Handles lblRefreshUnit.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The selected unit is saved before LoadUnit rebinds the list and assigned back
            ' afterwards, keeping the user's choice across the reload.
            Dim _itemUnit = rdUnitCode.SelectedValue
            LoadUnit()
            rdUnitCode.SelectedValue = _itemUnit
            ' The confirmation appears only when the reload finishes without an exception.
            MessageBox.Show("ข้อมูลหน่วยนับเป็นข้อมูลล่าสุดแล้ว", "เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

End Class
