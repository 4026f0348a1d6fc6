<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStockBalance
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
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtItemCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtItemGroup = New Telerik.WinControls.UI.RadTextBox()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTotalOnhand = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTotalCost = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTotalSale = New Telerik.WinControls.UI.RadLabel()
        Me.rgvDetails = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel1.SuspendLayout()
        Me.RadPanel2.SuspendLayout()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.txtItemCode)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.txtItemGroup)
        Me.RadPanel1.Controls.Add(Me.btnSearch)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1000, 44)
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 14)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "สินค้า"
        '
        'txtItemCode
        '
        Me.txtItemCode.Location = New System.Drawing.Point(60, 10)
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(150, 24)
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(225, 14)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Text = "กลุ่มสินค้า"
        '
        'txtItemGroup
        '
        Me.txtItemGroup.Location = New System.Drawing.Point(290, 10)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(150, 24)
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(455, 9)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(100, 26)
        Me.btnSearch.Text = "ค้นหา"
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.RadLabel3)
        Me.RadPanel2.Controls.Add(Me.lblTotalOnhand)
        Me.RadPanel2.Controls.Add(Me.RadLabel4)
        Me.RadPanel2.Controls.Add(Me.lblTotalCost)
        Me.RadPanel2.Controls.Add(Me.RadLabel5)
        Me.RadPanel2.Controls.Add(Me.lblTotalSale)
        Me.RadPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(1000, 36)
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(12, 10)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "รวมคงเหลือ"
        '
        'lblTotalOnhand
        '
        Me.lblTotalOnhand.Location = New System.Drawing.Point(90, 10)
        Me.lblTotalOnhand.Name = "lblTotalOnhand"
        Me.lblTotalOnhand.Text = "0"
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(220, 10)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Text = "มูลค่าทุน"
        '
        'lblTotalCost
        '
        Me.lblTotalCost.Location = New System.Drawing.Point(290, 10)
        Me.lblTotalCost.Name = "lblTotalCost"
        Me.lblTotalCost.Text = "0.00"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(440, 10)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Text = "มูลค่าขาย"
        '
        'lblTotalSale
        '
        Me.lblTotalSale.Location = New System.Drawing.Point(510, 10)
        Me.lblTotalSale.Name = "lblTotalSale"
        Me.lblTotalSale.Text = "0.00"
        '
        'rgvDetails
        '
        Me.rgvDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgvDetails.MasterTemplate.AllowAddNewRow = False
        Me.rgvDetails.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "ItemCode"
        GridViewTextBoxColumn1.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn1.Name = "ItemCode"
        GridViewTextBoxColumn1.Width = 120
        GridViewTextBoxColumn2.FieldName = "ItemDescription1"
        GridViewTextBoxColumn2.HeaderText = "รายละเอียดสินค้า"
        GridViewTextBoxColumn2.Name = "ItemDescription1"
        GridViewTextBoxColumn2.Width = 220
        GridViewTextBoxColumn3.FieldName = "ItemGroup"
        GridViewTextBoxColumn3.HeaderText = "กลุ่มสินค้า"
        GridViewTextBoxColumn3.Name = "ItemGroup"
        GridViewTextBoxColumn3.Width = 130
        GridViewTextBoxColumn4.FieldName = "UnitCode"
        GridViewTextBoxColumn4.HeaderText = "หน่วยนับ"
        GridViewTextBoxColumn4.Name = "UnitCode"
        GridViewTextBoxColumn4.Width = 70
        GridViewTextBoxColumn5.FieldName = "LocationCode"
        GridViewTextBoxColumn5.HeaderText = "ที่จัดเก็บ"
        GridViewTextBoxColumn5.Name = "LocationCode"
        GridViewTextBoxColumn5.Width = 80
        GridViewDecimalColumn1.FieldName = "OnhandQty"
        GridViewDecimalColumn1.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn1.HeaderText = "คงเหลือ"
        GridViewDecimalColumn1.Name = "OnhandQty"
        GridViewDecimalColumn1.Width = 80
        GridViewDecimalColumn2.FieldName = "CostValue"
        GridViewDecimalColumn2.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn2.HeaderText = "มูลค่าทุน"
        GridViewDecimalColumn2.Name = "CostValue"
        GridViewDecimalColumn2.Width = 110
        GridViewDecimalColumn3.FieldName = "SaleValue"
        GridViewDecimalColumn3.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn3.HeaderText = "มูลค่าขาย"
        GridViewDecimalColumn3.Name = "SaleValue"
        GridViewDecimalColumn3.Width = 110
        Me.rgvDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3})
        Me.rgvDetails.Name = "rgvDetails"
        Me.rgvDetails.ReadOnly = True
        '
        'frmStockBalance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 600)
        Me.Controls.Add(Me.rgvDetails)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.RadPanel2)
        Me.Name = "frmStockBalance"
        Me.Text = "ยอดคงเหลือสินค้า"
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtItemCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtItemGroup As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblTotalOnhand As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblTotalCost As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblTotalSale As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgvDetails As Telerik.WinControls.UI.RadGridView
End Class
