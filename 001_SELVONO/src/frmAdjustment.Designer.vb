<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjustment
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
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtScanBarcode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnAddItem = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.txtDefaultLocation = New Telerik.WinControls.UI.RadLabel()
        Me.btnBrowseLocation = New Telerik.WinControls.UI.RadButton()
        Me.btnRemoveItem = New Telerik.WinControls.UI.RadButton()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.rgvDetails = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.RadLabel1)
        Me.RadPanelModify.Controls.Add(Me.txtScanBarcode)
        Me.RadPanelModify.Controls.Add(Me.btnAddItem)
        Me.RadPanelModify.Controls.Add(Me.RadLabel24)
        Me.RadPanelModify.Controls.Add(Me.txtDefaultLocation)
        Me.RadPanelModify.Controls.Add(Me.btnBrowseLocation)
        Me.RadPanelModify.Controls.Add(Me.btnRemoveItem)
        Me.RadPanelModify.Controls.Add(Me.btnSave)
        Me.RadPanelModify.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(1000, 72)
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
        Me.txtScanBarcode.Size = New System.Drawing.Size(250, 32)
        Me.txtScanBarcode.TabIndex = 0
        '
        'btnAddItem
        '
        Me.btnAddItem.Location = New System.Drawing.Point(270, 30)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(100, 32)
        Me.btnAddItem.Text = "ค้นหาสินค้า"
        '
        'RadLabel24
        '
        Me.RadLabel24.Location = New System.Drawing.Point(385, 8)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Text = "ที่จัดเก็บเริ่มต้น"
        '
        'txtDefaultLocation
        '
        Me.txtDefaultLocation.AutoSize = False
        Me.txtDefaultLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.txtDefaultLocation.Location = New System.Drawing.Point(385, 30)
        Me.txtDefaultLocation.Name = "txtDefaultLocation"
        Me.txtDefaultLocation.Size = New System.Drawing.Size(160, 32)
        Me.txtDefaultLocation.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBrowseLocation
        '
        Me.btnBrowseLocation.Location = New System.Drawing.Point(550, 30)
        Me.btnBrowseLocation.Name = "btnBrowseLocation"
        Me.btnBrowseLocation.Size = New System.Drawing.Size(35, 32)
        Me.btnBrowseLocation.Text = "..."
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Location = New System.Drawing.Point(600, 30)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(100, 32)
        Me.btnRemoveItem.Text = "ลบรายการ"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(710, 30)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(100, 32)
        Me.btnSave.Text = "บันทึก"
        '
        'rgvDetails
        '
        Me.rgvDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgvDetails.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rgvDetails.MasterTemplate.AllowAddNewRow = False
        Me.rgvDetails.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "ItemCode"
        GridViewTextBoxColumn1.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn1.Name = "ItemCode"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "ItemDescription1"
        GridViewTextBoxColumn2.HeaderText = "รายละเอียดสินค้า"
        GridViewTextBoxColumn2.Name = "ItemDescription1"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 250
        GridViewTextBoxColumn3.FieldName = "LocationCode"
        GridViewTextBoxColumn3.HeaderText = "ที่จัดเก็บ"
        GridViewTextBoxColumn3.Name = "LocationCode"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 110
        GridViewDecimalColumn1.FieldName = "OnhandQty"
        GridViewDecimalColumn1.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn1.HeaderText = "ยอดคงเหลือเดิม"
        GridViewDecimalColumn1.Name = "OnhandQty"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.Width = 110
        GridViewDecimalColumn2.FieldName = "ActualQty"
        GridViewDecimalColumn2.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn2.HeaderText = "จำนวนที่นับได้"
        GridViewDecimalColumn2.Name = "ActualQty"
        GridViewDecimalColumn2.Width = 110
        GridViewTextBoxColumn4.FieldName = "Remark"
        GridViewTextBoxColumn4.HeaderText = "หมายเหตุ"
        GridViewTextBoxColumn4.Name = "Remark"
        GridViewTextBoxColumn4.Width = 200
        Me.rgvDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewTextBoxColumn4})
        Me.rgvDetails.MasterTemplate.EnableGrouping = False
        Me.rgvDetails.MasterTemplate.EnableSorting = False
        Me.rgvDetails.Name = "rgvDetails"
        Me.rgvDetails.TabIndex = 1
        '
        'frmAdjustment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.rgvDetails)
        Me.Controls.Add(Me.RadPanelModify)
        Me.Name = "frmAdjustment"
        Me.Text = "ปรับปรุงยอดสินค้า"
        Me.RadPanelModify.ResumeLayout(False)
        Me.RadPanelModify.PerformLayout()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtScanBarcode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnAddItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtDefaultLocation As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnBrowseLocation As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRemoveItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgvDetails As Telerik.WinControls.UI.RadGridView
End Class
