' Handlers for the item form's picker buttons fill the item group, default location and picture
' fields, and keep the generated product code up to date. The group and location pickers set up
' frmSearchData with grid columns and a list loaded from m_context. They store the chosen entity
' in the text box's Tag and show it as "code-description". Group changes, text edits and the
' code-lock toggle all lead to generateProductCode. Most handlers set the wait cursor and reset it
' in Finally, and report any exception in a message box instead of letting it escape.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Data.Entity
Imports zxing
Imports zxing.common
Imports zxing.qrcode
Imports zxing.oned
Imports System.ComponentModel
Imports System.IO
Imports Telerik.WinControls.UI.Localization
Imports System.Data.SqlClient
Partial Public Class frmMasterItem

    ''' <summary>
    ''' Nullable, so it stays Nothing until a caller sets it, which is distinct from an explicit
    ''' False.
    ''' </summary>
    Public Property isOpenAsDialog As Boolean?


    ''' <summary>
    ''' Lets the user pick an active item group from a search grid, then stores the group entity and
    ''' rebuilds the product code.
    ''' </summary>
    Private Sub btnBrowseItemGroup_Click(sender As Object, e As EventArgs) Handles btnBrowseItemGroup.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim d As New frmSearchData
            Dim fields = New List(Of FieldInfoSearch)
            Cursor.Current = Cursors.WaitCursor
            '0                           
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn() With {.Name = "ItemGroupCode", .FieldName = "ItemGroupCode", .HeaderText = "รหัสประเภทสินค้า", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
            '1                           
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn() With {.Name = "Desciption", .FieldName = "Desciption", .HeaderText = "ชื่อประเภทสินค้า", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 200, .IsVisible = True}))
            '2                           
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn() With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "IsActive", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = False}))

            ' ToList runs the query now, so the search form binds to an in-memory list of active
            ' groups rather than a live query.
            Dim data = m_context.tbl_mas_ItemGroup.Where(Function(element) element.IsActive = True).ToList()
            d.SelectColumn = fields
            d.ObjectDataSource = data
            d.FormCaption = "ค้นหาประเภทสินค้า"
            If d.ShowDialog = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor
                Dim row = d.ObjectSelected
                If row Is Nothing Then
                    txtItemCode.Text = ""
                    txtItemCode.Tag = Nothing
                Else
                    ' The cast holds because ObjectDataSource was given only tbl_mas_ItemGroup
                    ' rows. For example, code A01 with description Shoes is shown as "A01-Shoes".
                    Dim item = DirectCast(row, tbl_mas_ItemGroup)
                    Dim textDisplay As String = item.ItemGroupCode & "-" & item.Desciption
                    txtItemGroup.Tag = item
                    txtItemGroup.Text = textDisplay
                    generateProductCode()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


  
    ''' <summary>
    ''' Opens the item-group entry form as a dialog and, on OK, loads the newly saved group by the
    ''' code that form returns.
    ''' </summary>
    Private Sub btnAddItemGroup_Click(sender As Object, e As EventArgs) Handles btnAddItemGroup.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim formAdd As New frmMasterItemGroup
            formAdd.isOpenAsDialog = True
            If formAdd.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim code = formAdd.returnCodeDialog

                ' If no group matches the returned code, FirstOrDefault gives Nothing and the next
                ' line throws, which the Catch shows as an error message.
                Dim item = m_context.tbl_mas_ItemGroup.Where(Function(element) element.ItemGroupCode = code).FirstOrDefault()
                txtItemGroup.Text = item.ItemGroupCode & "-" & item.Desciption
                txtItemGroup.Tag = item
                generateProductCode()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Picks a default storage location, listing only locations that belong to the current
    ''' warehouse.
    ''' </summary>
    Private Sub btnBrowseLocation_Click(sender As Object, e As EventArgs) Handles btnBrowseLocation.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim d As New frmSearchData
            Dim fields = New List(Of FieldInfoSearch)
            Cursor.Current = Cursors.WaitCursor
            '0                           
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn() With {.Name = "LocationCode", .FieldName = "LocationCode", .HeaderText = "รหัสที่จัดเก็บ", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 150, .IsVisible = True}))
            '1                           
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn() With {.Name = "LocationName", .FieldName = "LocationName", .HeaderText = "ชื่อที่จัดเก็บ", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 120, .IsVisible = True}))
            '2                           
            fields.Add(New FieldInfoSearch(New GridViewTextBoxColumn() With {.Name = "IsActive", .FieldName = "IsActive", .HeaderText = "ใช้งาน", .TextAlignment = System.Drawing.ContentAlignment.MiddleLeft, .Width = 50, .IsVisible = False}))

            ' Only the warehouse filter applies here. IsActive is loaded but its column is hidden,
            ' so it does not limit the list.
            Dim data = m_context.tbl_mas_Locations.Where(Function(element) element.WhouseCode = g_current_warehouse.WhouseCode).ToList()
            d.SelectColumn = fields
            d.ObjectDataSource = data
            d.FormCaption = "เลือกที่จัดเก็บ"
            d.StartPosition = FormStartPosition.CenterScreen
            If d.ShowDialog = Windows.Forms.DialogResult.OK Then
                Cursor.Current = Cursors.WaitCursor
                Dim row = d.ObjectSelected
                ' If the dialog returns OK with no selection, the previous location and its Tag
                ' stay unchanged.
                If Not row Is Nothing Then
                    txtDefaultLocation.Tag = row
                    ' row is typed Object, so LocationCode and LocationName are resolved
                    ' late-bound at run time.
                    txtDefaultLocation.Text = row.LocationCode & "-" & row.LocationName
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Any change to the group text, whether typed or set in code, regenerates the product code.
    ''' </summary>
    Private Sub txtItemGroup_TextChanged(sender As Object, e As EventArgs) Handles txtItemGroup.TextChanged
        Try
            Cursor.Current = Cursors.WaitCursor
            generateProductCode()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub txtConsignor_TextChanged(sender As Object, e As EventArgs)
        Try
            Cursor.Current = Cursors.WaitCursor
            generateProductCode()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Lets the user choose an image file, checks its extension, shows a thumbnail and keeps the
    ''' thumbnail's bytes in the picture box's Tag.
    ''' </summary>
    Private Sub btnAddImage_Click(sender As Object, e As EventArgs) Handles btnAddImage.Click
        Try
            Dim imageStream As Stream = Nothing
            Dim MyOF As New OpenFileDialog
            Dim MyPhotoName As String = ""
            MyOF.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            MyOF.Filter = "All Files (*.*)|*.*"
            If MyOF.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Try
                    imageStream = MyOF.OpenFile()
                    If Not imageStream Is Nothing Then
                        Cursor.Current = Cursors.WaitCursor
                        ' The extension is upper-cased before comparing, so "photo.Png" gives
                        ' ".PNG" and passes. Because And does not short-circuit, all five
                        ' comparisons are always evaluated.
                        If Path.GetExtension(MyOF.FileName).ToString.ToUpper <> ".JPG" And Path.GetExtension(MyOF.FileName).ToString.ToUpper <> ".GIF" And Path.GetExtension(MyOF.FileName).ToString.ToUpper <> ".PNG" And Path.GetExtension(MyOF.FileName).ToString.ToUpper <> ".JPEG" And Path.GetExtension(MyOF.FileName).ToString.ToUpper <> ".BMP" Then
                            MessageBox.Show("กรุณาเลือกไฟล์ที่เป็นรูปภาพในรูปแบบของ jpg,gif,png,jpeg,bmp", "Verify", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            ' Leaving here still runs both Finally blocks, so the stream is closed
                            ' and the cursor is reset.
                            Exit Sub
                        End If
                        MyPhotoName = MyOF.FileName
                        ' The thumbnail is built from the file path. The opened stream is only
                        ' checked for Nothing and is not read.
                        pbPictureThumbnail.Image = GenerateThumbnail(MyPhotoName)
                        ' Tag holds the bytes of the thumbnail image, not of the original file, so
                        ' the stored picture is the reduced one.
                        pbPictureThumbnail.Tag = imageToByteArray(pbPictureThumbnail.Image)
                    End If
                Catch Ex As Exception
                    ' The inner Catch handles failures in opening the file and building the
                    ' thumbnail, so the outer Catch only sees errors from the dialog itself.
                    MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message,
                             "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (Not (imageStream Is Nothing)) Then
                        imageStream.Close()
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
    ''' Restores the placeholder resource image and clears Tag. Code that reads the Tag then finds
    ''' no picture bytes.
    ''' </summary>
    Private Sub btnClearImage_Click(sender As Object, e As EventArgs) Handles btnClearImage.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            pbPictureThumbnail.Image = My.Resources.Resources.image
            pbPictureThumbnail.Tag = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RadPanel1_Paint(sender As Object, e As PaintEventArgs) Handles RadPanel1.Paint

    End Sub

    Private Sub panelQuantity_Paint(sender As Object, e As PaintEventArgs) Handles panelQuantity.Paint

    End Sub


    ''' <summary>
    ''' Has no Handles clause and an empty body, so it does nothing unless attached elsewhere.
    ''' </summary>
    Private Sub RadMenuItem2_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Toggles between an automatic code and a manually typed code. The current ReadOnly state
    ''' decides which way the toggle goes.
    ''' </summary>
    Private Sub btnEnableCode_Click(sender As Object, e As EventArgs) Handles btnEnableCode.Click
        Try

            ' Going to automatic mode locks the box, shows the "Automatic" placeholder and
            ' regenerates the code. Focus then moves to the description field.
            If txtItemCode.ReadOnly = False Then
                btnEnableCode.Image = My.Resources.Resources.lock_open
                txtItemCode.ReadOnly = True
                txtItemCode.Text = "Automatic"
                generateProductCode()
                txtItemDescription1.Focus()
            Else
                ' Going to manual mode unlocks the box and empties it so the user can type a code.
                ' This handler has no Finally because it never changes the cursor.
                btnEnableCode.Image = My.Resources.Resources.pencil__1_
                txtItemCode.ReadOnly = False
                txtItemCode.Text = ""
                txtItemCode.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
    Private Sub spUnitCost_KeyPress(sender As Object, e As KeyPressEventArgs) Handles spUnitCost.KeyPress


        Try
            ' Asc of the Enter key character is 13, which equals Keys.Enter, so only Enter sets
            ' the wait cursor. The Finally then resets it at once.
            If Asc(e.KeyChar) = Keys.Enter Then
                Cursor.Current = Cursors.WaitCursor
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so a colour change regenerates the product code only if this handler
    ''' is attached with AddHandler.
    ''' </summary>
    Private Sub rdColor_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs)
        Try
            Cursor.Current = Cursors.WaitCursor
            generateProductCode()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
