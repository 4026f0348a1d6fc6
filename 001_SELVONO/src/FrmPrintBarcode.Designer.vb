<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintBarcode
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtScanBarcode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnAddItem = New Telerik.WinControls.UI.RadButton()
        Me.btnRemoveItem = New Telerik.WinControls.UI.RadButton()
        Me.btnPrintBarcode = New Telerik.WinControls.UI.RadButton()
        Me.rgvItems = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.rgvItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvItems.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.RadLabel1)
        Me.RadPanelModify.Controls.Add(Me.txtScanBarcode)
        Me.RadPanelModify.Controls.Add(Me.btnAddItem)
        Me.RadPanelModify.Controls.Add(Me.btnRemoveItem)
        Me.RadPanelModify.Controls.Add(Me.btnPrintBarcode)
        Me.RadPanelModify.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(800, 72)
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 8)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "สแกนบาร์โค้ด / รหัสสินค้า"
        '
        'txtScanBarcode
        '
        Me.txtScanBarcode.Font = New System.Drawing.Font("Segoe UI", 14.0!, System.Drawing.FontStyle.Bold)
        Me.txtScanBarcode.Location = New System.Drawing.Point(12, 30)
        Me.txtScanBarcode.Name = "txtScanBarcode"
        Me.txtScanBarcode.Size = New System.Drawing.Size(300, 32)
        Me.txtScanBarcode.TabIndex = 0
        '
        'btnAddItem
        '
        Me.btnAddItem.Location = New System.Drawing.Point(320, 30)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(110, 32)
        Me.btnAddItem.Text = "ค้นหาสินค้า"
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Location = New System.Drawing.Point(440, 30)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(110, 32)
        Me.btnRemoveItem.Text = "ลบรายการ"
        '
        'btnPrintBarcode
        '
        Me.btnPrintBarcode.Location = New System.Drawing.Point(580, 30)
        Me.btnPrintBarcode.Name = "btnPrintBarcode"
        Me.btnPrintBarcode.Size = New System.Drawing.Size(150, 32)
        Me.btnPrintBarcode.Text = "พิมพ์สติ๊กเกอร์บาร์โค้ด"
        '
        'rgvItems
        '
        Me.rgvItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgvItems.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rgvItems.MasterTemplate.AllowAddNewRow = False
        Me.rgvItems.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "ItemCode"
        GridViewTextBoxColumn1.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn1.Name = "ItemCode"
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "Barcode"
        GridViewTextBoxColumn2.HeaderText = "บาร์โค้ด"
        GridViewTextBoxColumn2.Name = "Barcode"
        GridViewTextBoxColumn2.Width = 150
        GridViewTextBoxColumn3.FieldName = "ItemDescription1"
        GridViewTextBoxColumn3.HeaderText = "รายละเอียดสินค้า"
        GridViewTextBoxColumn3.Name = "ItemDescription1"
        GridViewTextBoxColumn3.Width = 300
        GridViewDecimalColumn1.FieldName = "PriceUnit"
        GridViewDecimalColumn1.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn1.HeaderText = "ราคา"
        GridViewDecimalColumn1.Name = "PriceUnit"
        GridViewDecimalColumn1.Width = 110
        Me.rgvItems.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDecimalColumn1})
        Me.rgvItems.MasterTemplate.EnableGrouping = False
        Me.rgvItems.Name = "rgvItems"
        Me.rgvItems.ReadOnly = True
        Me.rgvItems.TabIndex = 1
        '
        'FrmPrintBarcode
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.rgvItems)
        Me.Controls.Add(Me.RadPanelModify)
        Me.Name = "FrmPrintBarcode"
        Me.Text = "พิมพ์บาร์โค้ด"
        Me.RadPanelModify.ResumeLayout(False)
        Me.RadPanelModify.PerformLayout()
        CType(Me.rgvItems.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtScanBarcode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnAddItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRemoveItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnPrintBarcode As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgvItems As Telerik.WinControls.UI.RadGridView
End Class
