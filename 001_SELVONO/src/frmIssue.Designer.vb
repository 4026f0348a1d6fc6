Partial Class frmIssue
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIssue))
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewImageColumn1 As Telerik.WinControls.UI.GridViewImageColumn = New Telerik.WinControls.UI.GridViewImageColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.lblGrandTotal = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.btnAddDiscount = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.lblDiscountSummary = New Telerik.WinControls.UI.RadLabel()
        Me.lblDiscountByItem = New Telerik.WinControls.UI.RadLabel()
        Me.lblDiscountByDoc = New Telerik.WinControls.UI.RadLabel()
        Me.lblTotalPrice = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.label4333 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.txtScanBarcode = New Telerik.WinControls.UI.RadTextBox()
        Me.lblReaderStatus = New Telerik.WinControls.UI.RadLabel()
        Me.lblMessageStatus = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.panelLocation = New Telerik.WinControls.UI.RadPanel()
        Me.txtDefaultLocation = New Telerik.WinControls.UI.RadLabel()
        Me.btnBrowseLocation = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.chkAutoSelectLocation = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.lblSumQuantity = New Telerik.WinControls.UI.RadLabel()
        Me.btnRemoveItem = New Telerik.WinControls.UI.RadButton()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.rgvDetails = New Telerik.WinControls.UI.RadGridView()
        Me.btnAddItem = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.btnChooseSource = New Telerik.WinControls.UI.RadMenuItem()
        Me.btbAddNewSource = New Telerik.WinControls.UI.RadMenuItem()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lblGrandTotal.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddDiscount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.lblDiscountSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiscountByItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiscountByDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.label4333, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtScanBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReaderStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMessageStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.panelLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelLocation.SuspendLayout()
        CType(Me.txtDefaultLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoSelectLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSumQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRemoveItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadPanelModify)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.RadPanel2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1332, 672)
        Me.SplitContainer1.SplitterDistance = 110
        Me.SplitContainer1.SplitterWidth = 10
        Me.SplitContainer1.TabIndex = 0
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.lblGrandTotal)
        Me.RadPanelModify.Controls.Add(Me.RadLabel1)
        Me.RadPanelModify.Controls.Add(Me.RadPanel3)
        Me.RadPanelModify.Controls.Add(Me.PictureBox1)
        Me.RadPanelModify.Controls.Add(Me.txtScanBarcode)
        Me.RadPanelModify.Controls.Add(Me.lblReaderStatus)
        Me.RadPanelModify.Controls.Add(Me.lblMessageStatus)
        Me.RadPanelModify.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanelModify.Location = New System.Drawing.Point(0, 0)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(1332, 110)
        Me.RadPanelModify.TabIndex = 33
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'lblGrandTotal
        '
        Me.lblGrandTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGrandTotal.AutoSize = False
        Me.lblGrandTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGrandTotal.Controls.Add(Me.RadLabel2)
        Me.lblGrandTotal.Controls.Add(Me.btnAddDiscount)
        Me.lblGrandTotal.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrandTotal.ForeColor = System.Drawing.Color.White
        Me.lblGrandTotal.Location = New System.Drawing.Point(989, 5)
        Me.lblGrandTotal.Name = "lblGrandTotal"
        Me.lblGrandTotal.Size = New System.Drawing.Size(340, 100)
        Me.lblGrandTotal.TabIndex = 53
        Me.lblGrandTotal.Text = "0.00"
        Me.lblGrandTotal.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblGrandTotal.ThemeName = "VisualStudio2012Light"
        CType(Me.lblGrandTotal.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        CType(Me.lblGrandTotal.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "0.00"
        CType(Me.lblGrandTotal.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        CType(Me.lblGrandTotal.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        CType(Me.lblGrandTotal.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        CType(Me.lblGrandTotal.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'RadLabel2
        '
        Me.RadLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(3, 0)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(143, 25)
        Me.RadLabel2.TabIndex = 133
        Me.RadLabel2.Text = "จำนวนเงินรวม"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "จำนวนเงินรวม"
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'btnAddDiscount
        '
        Me.btnAddDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnAddDiscount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(222, Byte))
        Me.btnAddDiscount.ForeColor = System.Drawing.Color.White
        Me.btnAddDiscount.Image = CType(resources.GetObject("btnAddDiscount.Image"), System.Drawing.Image)
        Me.btnAddDiscount.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAddDiscount.Location = New System.Drawing.Point(3, 74)
        Me.btnAddDiscount.Name = "btnAddDiscount"
        Me.btnAddDiscount.Size = New System.Drawing.Size(113, 24)
        Me.btnAddDiscount.TabIndex = 12100003
        Me.btnAddDiscount.Text = "เพิ่มส่วนลดรวม"
        Me.btnAddDiscount.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddDiscount.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddDiscount.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(41, 59)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(47, 21)
        Me.RadLabel1.TabIndex = 133
        Me.RadLabel1.Text = "สถานะ:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel3
        '
        Me.RadPanel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.RadPanel3.Controls.Add(Me.lblDiscountSummary)
        Me.RadPanel3.Controls.Add(Me.lblDiscountByItem)
        Me.RadPanel3.Controls.Add(Me.lblDiscountByDoc)
        Me.RadPanel3.Controls.Add(Me.lblTotalPrice)
        Me.RadPanel3.Controls.Add(Me.RadLabel4)
        Me.RadPanel3.Controls.Add(Me.RadLabel11)
        Me.RadPanel3.Controls.Add(Me.RadLabel7)
        Me.RadPanel3.Controls.Add(Me.label4333)
        Me.RadPanel3.Location = New System.Drawing.Point(771, 5)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(221, 100)
        Me.RadPanel3.TabIndex = 1
        Me.RadPanel3.ThemeName = "VisualStudio2012Light"
        '
        'lblDiscountSummary
        '
        Me.lblDiscountSummary.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDiscountSummary.AutoSize = False
        Me.lblDiscountSummary.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscountSummary.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lblDiscountSummary.ForeColor = System.Drawing.Color.Black
        Me.lblDiscountSummary.Location = New System.Drawing.Point(125, 65)
        Me.lblDiscountSummary.Name = "lblDiscountSummary"
        Me.lblDiscountSummary.Size = New System.Drawing.Size(87, 25)
        Me.lblDiscountSummary.TabIndex = 131
        Me.lblDiscountSummary.Text = "0.00"
        Me.lblDiscountSummary.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDiscountSummary.ThemeName = "VisualStudio2012Light"
        '
        'lblDiscountByItem
        '
        Me.lblDiscountByItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDiscountByItem.AutoSize = False
        Me.lblDiscountByItem.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscountByItem.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscountByItem.ForeColor = System.Drawing.Color.Black
        Me.lblDiscountByItem.Location = New System.Drawing.Point(125, 26)
        Me.lblDiscountByItem.Name = "lblDiscountByItem"
        Me.lblDiscountByItem.Size = New System.Drawing.Size(87, 25)
        Me.lblDiscountByItem.TabIndex = 133
        Me.lblDiscountByItem.Text = "0.00"
        Me.lblDiscountByItem.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDiscountByItem.ThemeName = "VisualStudio2012Light"
        '
        'lblDiscountByDoc
        '
        Me.lblDiscountByDoc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDiscountByDoc.AutoSize = False
        Me.lblDiscountByDoc.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscountByDoc.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscountByDoc.ForeColor = System.Drawing.Color.Black
        Me.lblDiscountByDoc.Location = New System.Drawing.Point(125, 45)
        Me.lblDiscountByDoc.Name = "lblDiscountByDoc"
        Me.lblDiscountByDoc.Size = New System.Drawing.Size(87, 25)
        Me.lblDiscountByDoc.TabIndex = 132
        Me.lblDiscountByDoc.Text = "0.00"
        Me.lblDiscountByDoc.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDiscountByDoc.ThemeName = "VisualStudio2012Light"
        '
        'lblTotalPrice
        '
        Me.lblTotalPrice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotalPrice.AutoSize = False
        Me.lblTotalPrice.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPrice.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalPrice.ForeColor = System.Drawing.Color.Black
        Me.lblTotalPrice.Location = New System.Drawing.Point(125, 3)
        Me.lblTotalPrice.Name = "lblTotalPrice"
        Me.lblTotalPrice.Size = New System.Drawing.Size(87, 25)
        Me.lblTotalPrice.TabIndex = 130
        Me.lblTotalPrice.Text = "0.00"
        Me.lblTotalPrice.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblTotalPrice.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel4.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.ForeColor = System.Drawing.Color.Black
        Me.RadLabel4.Location = New System.Drawing.Point(10, 28)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(112, 21)
        Me.RadLabel4.TabIndex = 122
        Me.RadLabel4.Text = "ส่วนลด (ตามสินค้า)"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel11
        '
        Me.RadLabel11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel11.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.ForeColor = System.Drawing.Color.Black
        Me.RadLabel11.Location = New System.Drawing.Point(10, 68)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(71, 21)
        Me.RadLabel11.TabIndex = 124
        Me.RadLabel11.Text = "รวมส่วนลด"
        Me.RadLabel11.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel7
        '
        Me.RadLabel7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel7.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.RadLabel7.ForeColor = System.Drawing.Color.Black
        Me.RadLabel7.Location = New System.Drawing.Point(10, 7)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(92, 21)
        Me.RadLabel7.TabIndex = 128
        Me.RadLabel7.Text = "ราคารวมสินค้า"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel7.ThemeName = "VisualStudio2012Light"
        '
        'label4333
        '
        Me.label4333.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.label4333.BackColor = System.Drawing.Color.Transparent
        Me.label4333.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label4333.ForeColor = System.Drawing.Color.Black
        Me.label4333.Location = New System.Drawing.Point(10, 49)
        Me.label4333.Name = "label4333"
        Me.label4333.Size = New System.Drawing.Size(114, 21)
        Me.label4333.TabIndex = 119
        Me.label4333.Text = "ส่วนลด (ทั้งเอกสาร)"
        Me.label4333.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.label4333.ThemeName = "VisualStudio2012Light"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(74, 51)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'txtScanBarcode
        '
        Me.txtScanBarcode.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtScanBarcode.Location = New System.Drawing.Point(94, 5)
        Me.txtScanBarcode.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtScanBarcode.Name = "txtScanBarcode"
        Me.txtScanBarcode.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtScanBarcode.Size = New System.Drawing.Size(321, 48)
        Me.txtScanBarcode.TabIndex = 0
        Me.txtScanBarcode.ThemeName = "VisualStudio2012Light"
        '
        'lblReaderStatus
        '
        Me.lblReaderStatus.AutoSize = False
        Me.lblReaderStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(150, Byte), Integer))
        Me.lblReaderStatus.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReaderStatus.ForeColor = System.Drawing.Color.White
        Me.lblReaderStatus.Location = New System.Drawing.Point(94, 58)
        Me.lblReaderStatus.Name = "lblReaderStatus"
        Me.lblReaderStatus.Size = New System.Drawing.Size(321, 25)
        Me.lblReaderStatus.TabIndex = 49
        Me.lblReaderStatus.Text = "Ready to scan."
        Me.lblReaderStatus.ThemeName = "VisualStudio2012Light"
        '
        'lblMessageStatus
        '
        Me.lblMessageStatus.AutoSize = False
        Me.lblMessageStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.lblMessageStatus.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessageStatus.ForeColor = System.Drawing.Color.Black
        Me.lblMessageStatus.Location = New System.Drawing.Point(94, 81)
        Me.lblMessageStatus.Name = "lblMessageStatus"
        Me.lblMessageStatus.Size = New System.Drawing.Size(321, 24)
        Me.lblMessageStatus.TabIndex = 53
        Me.lblMessageStatus.Text = "ไม่พบสินค้านี้ในระบบ"
        Me.lblMessageStatus.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.panelLocation)
        Me.RadPanel2.Controls.Add(Me.chkAutoSelectLocation)
        Me.RadPanel2.Controls.Add(Me.RadLabel3)
        Me.RadPanel2.Controls.Add(Me.lblSumQuantity)
        Me.RadPanel2.Controls.Add(Me.btnRemoveItem)
        Me.RadPanel2.Controls.Add(Me.btnSave)
        Me.RadPanel2.Controls.Add(Me.rgvDetails)
        Me.RadPanel2.Controls.Add(Me.btnAddItem)
        Me.RadPanel2.Controls.Add(Me.RadLabel6)
        Me.RadPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel2.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(1332, 552)
        Me.RadPanel2.TabIndex = 0
        Me.RadPanel2.ThemeName = "VisualStudio2012Light"
        '
        'panelLocation
        '
        Me.panelLocation.Controls.Add(Me.txtDefaultLocation)
        Me.panelLocation.Controls.Add(Me.btnBrowseLocation)
        Me.panelLocation.Controls.Add(Me.RadLabel24)
        Me.panelLocation.Location = New System.Drawing.Point(289, 2)
        Me.panelLocation.Name = "panelLocation"
        Me.panelLocation.Size = New System.Drawing.Size(270, 51)
        Me.panelLocation.TabIndex = 1
        Me.panelLocation.ThemeName = "VisualStudio2012Light"
        '
        'txtDefaultLocation
        '
        Me.txtDefaultLocation.AutoSize = False
        Me.txtDefaultLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.txtDefaultLocation.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtDefaultLocation.ForeColor = System.Drawing.Color.Black
        Me.txtDefaultLocation.Location = New System.Drawing.Point(4, 22)
        Me.txtDefaultLocation.Name = "txtDefaultLocation"
        Me.txtDefaultLocation.Size = New System.Drawing.Size(209, 27)
        Me.txtDefaultLocation.TabIndex = 137
        Me.txtDefaultLocation.Text = "S - หน้าร้าน"
        Me.txtDefaultLocation.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtDefaultLocation.ThemeName = "VisualStudio2012Dark"
        CType(Me.txtDefaultLocation.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.txtDefaultLocation.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "S - หน้าร้าน"
        CType(Me.txtDefaultLocation.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.txtDefaultLocation.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.txtDefaultLocation.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'btnBrowseLocation
        '
        Me.btnBrowseLocation.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnBrowseLocation.Image = CType(resources.GetObject("btnBrowseLocation.Image"), System.Drawing.Image)
        Me.btnBrowseLocation.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowseLocation.Location = New System.Drawing.Point(219, 21)
        Me.btnBrowseLocation.Name = "btnBrowseLocation"
        Me.btnBrowseLocation.Size = New System.Drawing.Size(48, 27)
        Me.btnBrowseLocation.TabIndex = 138
        Me.btnBrowseLocation.Text = "..."
        Me.btnBrowseLocation.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel24
        '
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel24.Location = New System.Drawing.Point(3, 2)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(77, 21)
        Me.RadLabel24.TabIndex = 136
        Me.RadLabel24.Text = "ระบุที่จัดเก็บ"
        Me.RadLabel24.ThemeName = "VisualStudio2012Dark"
        '
        'chkAutoSelectLocation
        '
        Me.chkAutoSelectLocation.AutoSize = False
        Me.chkAutoSelectLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.chkAutoSelectLocation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoSelectLocation.Location = New System.Drawing.Point(160, 24)
        Me.chkAutoSelectLocation.Name = "chkAutoSelectLocation"
        Me.chkAutoSelectLocation.Size = New System.Drawing.Size(123, 29)
        Me.chkAutoSelectLocation.TabIndex = 135
        Me.chkAutoSelectLocation.Text = "เลือกที่เก็บอัติโนมัติ"
        Me.chkAutoSelectLocation.ThemeName = "VisualStudio2012Light"
        Me.chkAutoSelectLocation.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'RadLabel3
        '
        Me.RadLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel3.Location = New System.Drawing.Point(854, 2)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(143, 21)
        Me.RadLabel3.TabIndex = 132
        Me.RadLabel3.Text = "จำนวนสินค้า"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'lblSumQuantity
        '
        Me.lblSumQuantity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSumQuantity.AutoSize = False
        Me.lblSumQuantity.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblSumQuantity.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumQuantity.Location = New System.Drawing.Point(854, 17)
        Me.lblSumQuantity.Name = "lblSumQuantity"
        Me.lblSumQuantity.Size = New System.Drawing.Size(143, 35)
        Me.lblSumQuantity.TabIndex = 134
        Me.lblSumQuantity.Text = "0"
        Me.lblSumQuantity.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblSumQuantity.ThemeName = "VisualStudio2012Light"
        '
        'btnRemoveItem
        '
        Me.btnRemoveItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnRemoveItem.Image = CType(resources.GetObject("btnRemoveItem.Image"), System.Drawing.Image)
        Me.btnRemoveItem.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRemoveItem.Location = New System.Drawing.Point(1003, 3)
        Me.btnRemoveItem.Name = "btnRemoveItem"
        Me.btnRemoveItem.Size = New System.Drawing.Size(130, 49)
        Me.btnRemoveItem.TabIndex = 52
        Me.btnRemoveItem.Text = "รีเซ็ตข้อมูลทั้งหมด"
        Me.btnRemoveItem.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemoveItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRemoveItem.ThemeName = "VisualStudio2012Light"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.btnSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSave.Location = New System.Drawing.Point(1139, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(190, 52)
        Me.btnSave.TabIndex = 26
        Me.btnSave.Text = "บันทึก"
        Me.btnSave.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.ThemeName = "VisualStudio2012Light"
        '
        'rgvDetails
        '
        Me.rgvDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgvDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.rgvDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.rgvDetails.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.rgvDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rgvDetails.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rgvDetails.Location = New System.Drawing.Point(12, 61)
        '
        'rgvDetails
        '
        Me.rgvDetails.MasterTemplate.AllowAddNewRow = False
        Me.rgvDetails.MasterTemplate.AutoGenerateColumns = False
        GridViewCommandColumn1.DefaultText = "ลบ"
        GridViewCommandColumn1.EnableExpressionEditor = False
        GridViewCommandColumn1.FieldName = "RemoveItem"
        GridViewCommandColumn1.IsPinned = True
        GridViewCommandColumn1.Name = "RemoveItem"
        GridViewCommandColumn1.PinPosition = Telerik.WinControls.UI.PinnedColumnPosition.Left
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 57
        GridViewCommandColumn2.DefaultText = "เพิ่มส่วนลด"
        GridViewCommandColumn2.EnableExpressionEditor = False
        GridViewCommandColumn2.FieldName = "AddDiscount"
        GridViewCommandColumn2.IsPinned = True
        GridViewCommandColumn2.Name = "AddDiscount"
        GridViewCommandColumn2.PinPosition = Telerik.WinControls.UI.PinnedColumnPosition.Left
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 76
        GridViewImageColumn1.EnableExpressionEditor = False
        GridViewImageColumn1.FieldName = "ImageItem"
        GridViewImageColumn1.HeaderText = "รูปสินค้า"
        GridViewImageColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Zoom
        GridViewImageColumn1.Name = "ImageItem"
        GridViewImageColumn1.Width = 60
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "ItemCode"
        GridViewTextBoxColumn1.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn1.Name = "ItemCode"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 167
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "ItemDescription1"
        GridViewTextBoxColumn2.HeaderText = "รายละเอียดสินค้า"
        GridViewTextBoxColumn2.Name = "ItemDescription1"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 221
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.FieldName = "SalesValue"
        GridViewDecimalColumn1.FormatString = "{0:#,##0.####}"
        GridViewDecimalColumn1.HeaderText = "ราคาสินค้า"
        GridViewDecimalColumn1.Minimum = New Decimal(New Integer() {0, 0, 0, 0})
        GridViewDecimalColumn1.Name = "SalesValue"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDecimalColumn1.Width = 105
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "LocationName"
        GridViewTextBoxColumn3.HeaderText = "ที่จัดเก็บ"
        GridViewTextBoxColumn3.Name = "LocationName"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 122
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "ActualQty"
        GridViewDecimalColumn2.FormatString = "{0:#,##0.####}"
        GridViewDecimalColumn2.HeaderText = "จำนวน"
        GridViewDecimalColumn2.Name = "ActualQty"
        GridViewDecimalColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDecimalColumn2.Width = 73
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.FieldName = "TotalPrice"
        GridViewDecimalColumn3.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn3.HeaderText = "ราคารวม"
        GridViewDecimalColumn3.Name = "TotalPrice"
        GridViewDecimalColumn3.ReadOnly = True
        GridViewDecimalColumn3.Width = 85
        GridViewDecimalColumn4.EnableExpressionEditor = False
        GridViewDecimalColumn4.FieldName = "Discount"
        GridViewDecimalColumn4.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn4.HeaderText = "ส่วนลด"
        GridViewDecimalColumn4.Name = "Discount"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.Width = 65
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.FieldName = "OnhandQty"
        GridViewDecimalColumn5.HeaderText = "สต๊อกคงเหลือ"
        GridViewDecimalColumn5.Name = "OnhandQty"
        GridViewDecimalColumn5.ReadOnly = True
        GridViewDecimalColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDecimalColumn5.Width = 90
        GridViewDecimalColumn6.EnableExpressionEditor = False
        GridViewDecimalColumn6.FieldName = "Commission"
        GridViewDecimalColumn6.FormatString = "{0:#,##0.####}"
        GridViewDecimalColumn6.HeaderText = "ค่าธรรมเนียม"
        GridViewDecimalColumn6.IsVisible = False
        GridViewDecimalColumn6.Name = "Commission"
        GridViewDecimalColumn6.ReadOnly = True
        GridViewDecimalColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDecimalColumn6.Width = 103
        GridViewDecimalColumn7.EnableExpressionEditor = False
        GridViewDecimalColumn7.FieldName = "CostUnit"
        GridViewDecimalColumn7.FormatString = "{0:#,##0.####}"
        GridViewDecimalColumn7.HeaderText = "ราคาผู้ฝากขาย"
        GridViewDecimalColumn7.IsVisible = False
        GridViewDecimalColumn7.Name = "CostUnit"
        GridViewDecimalColumn7.ReadOnly = True
        GridViewDecimalColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDecimalColumn7.Width = 97
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "ItemDescription2"
        GridViewTextBoxColumn4.HeaderText = "รายละเอียดเพิ่มเติม"
        GridViewTextBoxColumn4.Name = "ItemDescription2"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 165
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "objectItem"
        GridViewTextBoxColumn5.HeaderText = "objectItem"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "objectItem"
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "LocationCode"
        GridViewTextBoxColumn6.HeaderText = "LocationCode"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "LocationCode"
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "Remark"
        GridViewTextBoxColumn7.HeaderText = "หมายเหตุ"
        GridViewTextBoxColumn7.Name = "Remark"
        GridViewTextBoxColumn7.Width = 201
        Me.rgvDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn1, GridViewCommandColumn2, GridViewImageColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewDecimalColumn1, GridViewTextBoxColumn3, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewDecimalColumn5, GridViewDecimalColumn6, GridViewDecimalColumn7, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7})
        Me.rgvDetails.MasterTemplate.EnableGrouping = False
        Me.rgvDetails.MasterTemplate.EnableSorting = False
        Me.rgvDetails.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.rgvDetails.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgvDetails.Name = "rgvDetails"
        Me.rgvDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rgvDetails.Size = New System.Drawing.Size(1314, 459)
        Me.rgvDetails.TabIndex = 50
        Me.rgvDetails.Text = "RadGridView1"
        Me.rgvDetails.ThemeName = "VisualStudio2012Light"
        '
        'btnAddItem
        '
        Me.btnAddItem.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnAddItem.Image = CType(resources.GetObject("btnAddItem.Image"), System.Drawing.Image)
        Me.btnAddItem.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAddItem.Location = New System.Drawing.Point(12, 3)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(141, 52)
        Me.btnAddItem.TabIndex = 51
        Me.btnAddItem.Text = "ค้นหาสินค้า"
        Me.btnAddItem.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddItem.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RadLabel6.Location = New System.Drawing.Point(632, 44)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(171, 18)
        Me.RadLabel6.TabIndex = 136
        Me.RadLabel6.Text = "(ดับเบิ้ลคลิกในช่อง เพื่อเปลี่ยนราคา)"
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'btnChooseSource
        '
        Me.btnChooseSource.Image = CType(resources.GetObject("btnChooseSource.Image"), System.Drawing.Image)
        Me.btnChooseSource.Name = "btnChooseSource"
        Me.btnChooseSource.Text = "เลือกแหล่งที่มาสินค้า"
        Me.btnChooseSource.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnChooseSource.UseCompatibleTextRendering = False
        '
        'btbAddNewSource
        '
        Me.btbAddNewSource.Image = CType(resources.GetObject("btbAddNewSource.Image"), System.Drawing.Image)
        Me.btbAddNewSource.Name = "btbAddNewSource"
        Me.btbAddNewSource.Text = "เพิ่มแหล่งที่มาสินค้า"
        Me.btbAddNewSource.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btbAddNewSource.UseCompatibleTextRendering = False
        '
        'frmIssue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1332, 672)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmIssue"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "สต๊อกสินค้าออก"
        Me.ThemeName = "VisualStudio2012Light"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        Me.RadPanelModify.PerformLayout()
        CType(Me.lblGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lblGrandTotal.ResumeLayout(False)
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddDiscount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        Me.RadPanel3.PerformLayout()
        CType(Me.lblDiscountSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiscountByItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiscountByDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.label4333, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtScanBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReaderStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMessageStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.panelLocation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelLocation.ResumeLayout(False)
        Me.panelLocation.PerformLayout()
        CType(Me.txtDefaultLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoSelectLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSumQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRemoveItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
