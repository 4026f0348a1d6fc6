<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportExcelData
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
        Dim GridViewImageColumn1 As Telerik.WinControls.UI.GridViewImageColumn = New Telerik.WinControls.UI.GridViewImageColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportExcelData))
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblFilePath = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.rgvDataImport = New Telerik.WinControls.UI.RadGridView()
        Me.palelExcelSheet = New Telerik.WinControls.UI.RadPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnReadClose = New Telerik.WinControls.UI.RadButton()
        Me.btnReadPreview = New Telerik.WinControls.UI.RadButton()
        Me.lstExcelViewSheet = New System.Windows.Forms.ListBox()
        Me.btnDownloadTemplate = New Telerik.WinControls.UI.RadButton()
        Me.btnVerifyAndSave = New Telerik.WinControls.UI.RadButton()
        Me.btnBrowseFile = New Telerik.WinControls.UI.RadButton()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFilePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDataImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDataImport.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.palelExcelSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.palelExcelSheet.SuspendLayout()
        CType(Me.btnReadClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReadPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDownloadTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVerifyAndSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 24)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(111, 18)
        Me.RadLabel1.TabIndex = 111
        Me.RadLabel1.Text = "เลือกไฟล์ข้อมูล (Excel)"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'lblFilePath
        '
        Me.lblFilePath.AutoSize = False
        Me.lblFilePath.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblFilePath.Location = New System.Drawing.Point(12, 48)
        Me.lblFilePath.Name = "lblFilePath"
        Me.lblFilePath.Size = New System.Drawing.Size(307, 20)
        Me.lblFilePath.TabIndex = 110
        Me.lblFilePath.Text = "240.00"
        Me.lblFilePath.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFilePath.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel4
        '
        Me.RadPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadPanel4.Controls.Add(Me.RadLabel16)
        Me.RadPanel4.Location = New System.Drawing.Point(1071, 12)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(278, 31)
        Me.RadPanel4.TabIndex = 125
        Me.RadPanel4.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel16
        '
        Me.RadLabel16.AutoSize = False
        Me.RadLabel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RadLabel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel16.ForeColor = System.Drawing.Color.White
        Me.RadLabel16.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(278, 31)
        Me.RadLabel16.TabIndex = 28
        Me.RadLabel16.Text = "นำข้อมูลเข้าระบบ (Import Excel)"
        Me.RadLabel16.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel16.ThemeName = "Office2013Dark"
        CType(Me.RadLabel16.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0), Telerik.WinControls.RadItem).Text = "นำข้อมูลเข้าระบบ (Import Excel)"
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'rgvDataImport
        '
        Me.rgvDataImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgvDataImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rgvDataImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.rgvDataImport.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.rgvDataImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rgvDataImport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rgvDataImport.Location = New System.Drawing.Point(12, 85)
        '
        'rgvDataImport
        '
        Me.rgvDataImport.MasterTemplate.AllowAddNewRow = False
        GridViewImageColumn1.EnableExpressionEditor = False
        GridViewImageColumn1.FieldName = "ItemImage"
        GridViewImageColumn1.HeaderText = "รูปสินค้า"
        GridViewImageColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Zoom
        GridViewImageColumn1.IsVisible = False
        GridViewImageColumn1.Name = "ItemImage"
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "Itemcode"
        GridViewTextBoxColumn1.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn1.Name = "Itemcode"
        GridViewTextBoxColumn1.Width = 140
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "ItemDescription1"
        GridViewTextBoxColumn2.HeaderText = "ชื่อสินค้า"
        GridViewTextBoxColumn2.Name = "ItemDescription1"
        GridViewTextBoxColumn2.Width = 220
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "ItemDescription2"
        GridViewTextBoxColumn3.HeaderText = "รายละเอียดอื่นๆ"
        GridViewTextBoxColumn3.Name = "ItemDescription2"
        GridViewTextBoxColumn3.Width = 165
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.FieldName = "SaleValue"
        GridViewDecimalColumn1.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn1.HeaderText = "ราคาขาย"
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn1.Name = "SaleValue"
        GridViewDecimalColumn1.Width = 87
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "UnitCost"
        GridViewDecimalColumn2.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn2.HeaderText = "ราคาต้นทุน"
        GridViewDecimalColumn2.Name = "UnitCost"
        GridViewDecimalColumn2.Width = 85
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "ItemGroupCode"
        GridViewTextBoxColumn4.HeaderText = "รหัสกลุ่ม"
        GridViewTextBoxColumn4.Name = "ItemGroupCode"
        GridViewTextBoxColumn4.Width = 66
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "ItemGroupName"
        GridViewTextBoxColumn5.HeaderText = "ชื่อกลุ่ม"
        GridViewTextBoxColumn5.Name = "ItemGroupName"
        GridViewTextBoxColumn5.Width = 150
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.FieldName = "Quantity"
        GridViewDecimalColumn3.FormatString = "{0:#,##0}"
        GridViewDecimalColumn3.HeaderText = "จำนวน"
        GridViewDecimalColumn3.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn3.Name = "Quantity"
        GridViewDecimalColumn3.Width = 56
        GridViewDecimalColumn4.EnableExpressionEditor = False
        GridViewDecimalColumn4.FieldName = "Minimum"
        GridViewDecimalColumn4.HeaderText = "ต่ำสุด (min)"
        GridViewDecimalColumn4.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn4.Name = "Minimum"
        GridViewDecimalColumn4.Width = 79
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.FieldName = "Maximum"
        GridViewDecimalColumn5.HeaderText = "สูงสุด (Max)"
        GridViewDecimalColumn5.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn5.Name = "Maximum"
        GridViewDecimalColumn5.Width = 77
        GridViewDecimalColumn6.EnableExpressionEditor = False
        GridViewDecimalColumn6.FieldName = "PriceWholeSale1"
        GridViewDecimalColumn6.HeaderText = "ราคาขายส่ง 1"
        GridViewDecimalColumn6.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn6.Name = "PriceWholeSale1"
        GridViewDecimalColumn6.Width = 85
        GridViewDecimalColumn7.EnableExpressionEditor = False
        GridViewDecimalColumn7.FieldName = "PriceWholeSale2"
        GridViewDecimalColumn7.HeaderText = "ราคาขายส่ง 2"
        GridViewDecimalColumn7.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn7.Name = "PriceWholeSale2"
        GridViewDecimalColumn7.Width = 83
        GridViewDecimalColumn8.EnableExpressionEditor = False
        GridViewDecimalColumn8.FieldName = "PriceWholeSale3"
        GridViewDecimalColumn8.HeaderText = "ราคาขายส่ง 3"
        GridViewDecimalColumn8.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn8.Name = "PriceWholeSale3"
        GridViewDecimalColumn8.Width = 76
        GridViewDecimalColumn9.EnableExpressionEditor = False
        GridViewDecimalColumn9.FieldName = "PriceWholeSale4"
        GridViewDecimalColumn9.HeaderText = "ราคาขายส่ง 4"
        GridViewDecimalColumn9.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn9.Name = "PriceWholeSale4"
        GridViewDecimalColumn9.Width = 79
        Me.rgvDataImport.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewImageColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewDecimalColumn5, GridViewDecimalColumn6, GridViewDecimalColumn7, GridViewDecimalColumn8, GridViewDecimalColumn9})
        Me.rgvDataImport.MasterTemplate.EnableGrouping = False
        Me.rgvDataImport.MasterTemplate.EnableSorting = False
        Me.rgvDataImport.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgvDataImport.Name = "rgvDataImport"
        Me.rgvDataImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rgvDataImport.Size = New System.Drawing.Size(1337, 650)
        Me.rgvDataImport.TabIndex = 127
        Me.rgvDataImport.Text = "RadGridView1"
        Me.rgvDataImport.ThemeName = "VisualStudio2012Light"
        '
        'palelExcelSheet
        '
        Me.palelExcelSheet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.palelExcelSheet.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.palelExcelSheet.Controls.Add(Me.Label1)
        Me.palelExcelSheet.Controls.Add(Me.btnReadClose)
        Me.palelExcelSheet.Controls.Add(Me.btnReadPreview)
        Me.palelExcelSheet.Controls.Add(Me.lstExcelViewSheet)
        Me.palelExcelSheet.Location = New System.Drawing.Point(500, 221)
        Me.palelExcelSheet.Name = "palelExcelSheet"
        Me.palelExcelSheet.Size = New System.Drawing.Size(361, 256)
        Me.palelExcelSheet.TabIndex = 129
        Me.palelExcelSheet.ThemeName = "VisualStudio2012Light"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(17, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 17)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "เลือก Sheet จากไฟล์ Excel"
        '
        'btnReadClose
        '
        Me.btnReadClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReadClose.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadClose.Image = CType(resources.GetObject("btnReadClose.Image"), System.Drawing.Image)
        Me.btnReadClose.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnReadClose.Location = New System.Drawing.Point(216, 202)
        Me.btnReadClose.Name = "btnReadClose"
        Me.btnReadClose.Size = New System.Drawing.Size(130, 41)
        Me.btnReadClose.TabIndex = 9
        Me.btnReadClose.Text = "ยกเลิก"
        Me.btnReadClose.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadClose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReadClose.ThemeName = "VisualStudio2012Light"
        '
        'btnReadPreview
        '
        Me.btnReadPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReadPreview.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadPreview.Image = CType(resources.GetObject("btnReadPreview.Image"), System.Drawing.Image)
        Me.btnReadPreview.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnReadPreview.Location = New System.Drawing.Point(20, 202)
        Me.btnReadPreview.Name = "btnReadPreview"
        Me.btnReadPreview.Size = New System.Drawing.Size(141, 41)
        Me.btnReadPreview.TabIndex = 8
        Me.btnReadPreview.Text = "แสดงข้อมูล"
        Me.btnReadPreview.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReadPreview.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReadPreview.ThemeName = "VisualStudio2012Light"
        '
        'lstExcelViewSheet
        '
        Me.lstExcelViewSheet.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstExcelViewSheet.FormattingEnabled = True
        Me.lstExcelViewSheet.Location = New System.Drawing.Point(20, 28)
        Me.lstExcelViewSheet.Name = "lstExcelViewSheet"
        Me.lstExcelViewSheet.Size = New System.Drawing.Size(326, 160)
        Me.lstExcelViewSheet.TabIndex = 0
        '
        'btnDownloadTemplate
        '
        Me.btnDownloadTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownloadTemplate.Image = CType(resources.GetObject("btnDownloadTemplate.Image"), System.Drawing.Image)
        Me.btnDownloadTemplate.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDownloadTemplate.Location = New System.Drawing.Point(1071, 48)
        Me.btnDownloadTemplate.Name = "btnDownloadTemplate"
        Me.btnDownloadTemplate.Size = New System.Drawing.Size(278, 31)
        Me.btnDownloadTemplate.TabIndex = 128
        Me.btnDownloadTemplate.Text = "ดาวน์โหลดไฟล์ Excel ตัวอย่าง"
        Me.btnDownloadTemplate.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownloadTemplate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDownloadTemplate.ThemeName = "VisualStudio2012Light"
        '
        'btnVerifyAndSave
        '
        Me.btnVerifyAndSave.Image = CType(resources.GetObject("btnVerifyAndSave.Image"), System.Drawing.Image)
        Me.btnVerifyAndSave.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnVerifyAndSave.Location = New System.Drawing.Point(439, 37)
        Me.btnVerifyAndSave.Name = "btnVerifyAndSave"
        Me.btnVerifyAndSave.Size = New System.Drawing.Size(106, 31)
        Me.btnVerifyAndSave.TabIndex = 126
        Me.btnVerifyAndSave.Text = "บันทึกข้อมูล"
        Me.btnVerifyAndSave.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVerifyAndSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVerifyAndSave.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseFile
        '
        Me.btnBrowseFile.Image = CType(resources.GetObject("btnBrowseFile.Image"), System.Drawing.Image)
        Me.btnBrowseFile.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowseFile.Location = New System.Drawing.Point(325, 37)
        Me.btnBrowseFile.Name = "btnBrowseFile"
        Me.btnBrowseFile.Size = New System.Drawing.Size(108, 31)
        Me.btnBrowseFile.TabIndex = 112
        Me.btnBrowseFile.Text = "เลือกไฟล์"
        Me.btnBrowseFile.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBrowseFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBrowseFile.ThemeName = "VisualStudio2012Light"
        '
        'frmImportExcelData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1361, 747)
        Me.Controls.Add(Me.palelExcelSheet)
        Me.Controls.Add(Me.btnDownloadTemplate)
        Me.Controls.Add(Me.rgvDataImport)
        Me.Controls.Add(Me.btnVerifyAndSave)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.btnBrowseFile)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.lblFilePath)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportExcelData"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "นำเข้าข้อมูลจากระบบเว็บ"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFilePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDataImport.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDataImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.palelExcelSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.palelExcelSheet.ResumeLayout(False)
        Me.palelExcelSheet.PerformLayout()
        CType(Me.btnReadClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReadPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDownloadTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVerifyAndSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBrowseFile As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblFilePath As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnVerifyAndSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgvDataImport As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnDownloadTemplate As Telerik.WinControls.UI.RadButton
    Friend WithEvents palelExcelSheet As Telerik.WinControls.UI.RadPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnReadClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnReadPreview As Telerik.WinControls.UI.RadButton
    Friend WithEvents lstExcelViewSheet As System.Windows.Forms.ListBox
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
End Class
