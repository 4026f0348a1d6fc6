Imports System.ComponentModel

''' <summary>
''' Collects the items to label, from the scan box (item code or barcode) or the item search, and
''' opens the label preview for them. The context stays open, as the preview's export reads each
''' item's group.
''' </summary>
Public Class FrmPrintBarcode

    ''' <summary>
    ''' The items are fetched through this one context, so the same item scanned twice arrives as
    ''' the same object and the duplicate check in addItem recognises it.
    ''' </summary>
    Private m_context As New DataEntities
    ''' <summary>
    ''' A BindingList lets the grid show each add and remove without rebinding.
    ''' </summary>
    Private m_items As New BindingList(Of tbl_mas_items)

    Private Sub FrmPrintBarcode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The grid and m_items share one list, so the buttons only need to edit m_items.
            rgvItems.DataSource = m_items
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub FrmPrintBarcode_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus starts in the scan box, so the first scan goes straight in.
        txtScanBarcode.Focus()
    End Sub

    Private Sub txtScanBarcode_KeyDown(sender As Object, e As KeyEventArgs) Handles txtScanBarcode.KeyDown
        Try
            ' Only Enter ends a scan; the other keys keep filling the box.
            If e.KeyCode <> Keys.Enter Then Exit Sub
            ' Suppressing the key press stops the Enter from also being handled as a keystroke by
            ' the text box.
            e.SuppressKeyPress = True
            Dim code = txtScanBarcode.Text.Trim
            If code = "" Then Exit Sub

            Dim item As tbl_mas_items = findActiveItem(m_context, code)
            If item Is Nothing Then
                ' A code with no match is reported and nothing is added.
                MessageBox.Show("ไม่พบข้อมูลสินค้า " & code, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Else
                addItem(item)
            End If
            ' The box is cleared whether or not the item was found, ready for the next scan.
            txtScanBarcode.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' An item already listed is not added again; the copies are chosen in the preview.
    ''' </summary>
    Private Sub addItem(pItem As tbl_mas_items)
        ' Contains compares object references here, which matches repeat scans because one context
        ' hands back a single instance per item key.
        If Not m_items.Contains(pItem) Then m_items.Add(pItem)
    End Sub

    Private Sub btnAddItem_Click(sender As Object, e As EventArgs) Handles btnAddItem.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim item = searchItem(m_context)
            If item IsNot Nothing Then addItem(item)
            txtScanBarcode.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnRemoveItem_Click(sender As Object, e As EventArgs) Handles btnRemoveItem.Click
        Try
            ' The selected row's bound object is the item itself, so removing it from m_items also
            ' removes the row.
            If rgvItems.CurrentRow IsNot Nothing Then m_items.Remove(DirectCast(rgvItems.CurrentRow.DataBoundItem, tbl_mas_items))
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnPrintBarcode_Click(sender As Object, e As EventArgs) Handles btnPrintBarcode.Click
        Try
            ' An empty list never opens the preview.
            If m_items.Count = 0 Then
                MessageBox.Show("กรุณาเลือกสินค้าก่อน!", "ไม่พบสินค้าที่เลือก", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Dim FormPrintBarcodePreview As New frmPreviewBarcodeAll
            ' The preview gets a copy of the list, so later edits here do not change a preview
            ' already open.
            FormPrintBarcodePreview.ItemProducts = m_items.ToList
            FormPrintBarcodePreview.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
