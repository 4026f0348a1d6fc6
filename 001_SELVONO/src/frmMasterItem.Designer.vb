Partial Class frmMasterItem
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterItem))
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition13 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.lblRefreshUnit = New Telerik.WinControls.UI.RadLabel()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.lblAverageCost = New Telerik.WinControls.UI.RadLabel()
        Me.lblResetCostAvg = New Telerik.WinControls.UI.RadLabel()
        Me.chkIsSerialNumber = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnClearImage = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.spWholeSale1 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.spWholeSale3 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.spWholeSale4 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.spWholeSale2 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.btnRotageLeft = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.rgvStockBalance = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.switchIsAlert = New Telerik.WinControls.UI.RadToggleSwitch()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.spMinStock = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.spMaxStock = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.btnPrintBarcode = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.spUnitPrice = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.btnEnableCode = New Telerik.WinControls.UI.RadButton()
        Me.pbPictureThumbnail = New System.Windows.Forms.PictureBox()
        Me.btnAddImage = New Telerik.WinControls.UI.RadButton()
        Me.txtItemGroup = New Telerik.WinControls.UI.RadTextBox()
        Me.panelQuantity = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.txtDefaultQty = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtDefaultLocation = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.btnBrowseLocation = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.txtItemDescription2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.rdbItemGroup = New Telerik.WinControls.UI.RadDropDownButton()
        Me.btnBrowseItemGroup = New Telerik.WinControls.UI.RadMenuItem()
        Me.btnAddItemGroup = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblShowAddNew = New Telerik.WinControls.UI.RadLabel()
        Me.lblDisplayCancelled = New Telerik.WinControls.UI.RadLabel()
        Me.lblMessageGenerateCode = New Telerik.WinControls.UI.RadLabel()
        Me.chkActive = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.spUnitCost = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtItemDescription1 = New Telerik.WinControls.UI.RadTextBox()
        Me.rdUnitCode = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtItemCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.txtReamark = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.btnBrowseProductCode = New Telerik.WinControls.UI.RadButton()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.btnNewOrder = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveOrder = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.lblRefreshUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAverageCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResetCostAvg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsSerialNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClearImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spWholeSale1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spWholeSale3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spWholeSale4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spWholeSale2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRotageLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvStockBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvStockBalance.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.switchIsAlert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spMinStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spMaxStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrintBarcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spUnitPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEnableCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPictureThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.panelQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelQuantity.SuspendLayout()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDefaultLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemDescription2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdbItemGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShowAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDisplayCancelled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMessageGenerateCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spUnitCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemDescription1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdUnitCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReamark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseProductCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.btnNewOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        Me.RadSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1081, 650)
        Me.RadSplitContainer1.SplitterWidth = 3
        Me.RadSplitContainer1.TabIndex = 0
        Me.RadSplitContainer1.TabStop = False
        Me.RadSplitContainer1.Text = "RadSplitContainer1"
        Me.RadSplitContainer1.ThemeName = "VisualStudio2012Light"
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.RadPanel1)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel1.Size = New System.Drawing.Size(1081, 650)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.1020761!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 59)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        Me.SplitPanel1.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel1
        '
        Me.RadPanel1.AutoScroll = True
        Me.RadPanel1.Controls.Add(Me.lblRefreshUnit)
        Me.RadPanel1.Controls.Add(Me.btnRefresh)
        Me.RadPanel1.Controls.Add(Me.lblAverageCost)
        Me.RadPanel1.Controls.Add(Me.lblResetCostAvg)
        Me.RadPanel1.Controls.Add(Me.chkIsSerialNumber)
        Me.RadPanel1.Controls.Add(Me.btnClearImage)
        Me.RadPanel1.Controls.Add(Me.RadLabel26)
        Me.RadPanel1.Controls.Add(Me.RadLabel21)
        Me.RadPanel1.Controls.Add(Me.RadPanel3)
        Me.RadPanel1.Controls.Add(Me.btnRotageLeft)
        Me.RadPanel1.Controls.Add(Me.RadLabel19)
        Me.RadPanel1.Controls.Add(Me.rgvStockBalance)
        Me.RadPanel1.Controls.Add(Me.RadPanel2)
        Me.RadPanel1.Controls.Add(Me.btnPrintBarcode)
        Me.RadPanel1.Controls.Add(Me.RadLabel9)
        Me.RadPanel1.Controls.Add(Me.spUnitPrice)
        Me.RadPanel1.Controls.Add(Me.RadLabel27)
        Me.RadPanel1.Controls.Add(Me.RadPanel4)
        Me.RadPanel1.Controls.Add(Me.btnEnableCode)
        Me.RadPanel1.Controls.Add(Me.pbPictureThumbnail)
        Me.RadPanel1.Controls.Add(Me.btnAddImage)
        Me.RadPanel1.Controls.Add(Me.txtItemGroup)
        Me.RadPanel1.Controls.Add(Me.panelQuantity)
        Me.RadPanel1.Controls.Add(Me.RadLabel22)
        Me.RadPanel1.Controls.Add(Me.txtItemDescription2)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Controls.Add(Me.rdbItemGroup)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.lblShowAddNew)
        Me.RadPanel1.Controls.Add(Me.lblDisplayCancelled)
        Me.RadPanel1.Controls.Add(Me.lblMessageGenerateCode)
        Me.RadPanel1.Controls.Add(Me.chkActive)
        Me.RadPanel1.Controls.Add(Me.RadLabel10)
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.spUnitCost)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.txtItemDescription1)
        Me.RadPanel1.Controls.Add(Me.rdUnitCode)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.txtItemCode)
        Me.RadPanel1.Controls.Add(Me.RadLabel11)
        Me.RadPanel1.Controls.Add(Me.txtReamark)
        Me.RadPanel1.Controls.Add(Me.RadLabel5)
        Me.RadPanel1.Controls.Add(Me.btnBrowseProductCode)
        Me.RadPanel1.Controls.Add(Me.RadPanelModify)
        Me.RadPanel1.Controls.Add(Me.RadLabel14)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1081, 650)
        Me.RadPanel1.TabIndex = 0
        Me.RadPanel1.ThemeName = "VisualStudio2012Light"
        '
        'lblRefreshUnit
        '
        Me.lblRefreshUnit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblRefreshUnit.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRefreshUnit.Location = New System.Drawing.Point(252, 195)
        Me.lblRefreshUnit.Name = "lblRefreshUnit"
        Me.lblRefreshUnit.Size = New System.Drawing.Size(79, 18)
        Me.lblRefreshUnit.TabIndex = 1043
        Me.lblRefreshUnit.Text = "รีเฟรชหน่วยนับ"
        Me.lblRefreshUnit.ThemeName = "VisualStudio2012Light"
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRefresh.Location = New System.Drawing.Point(800, 49)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(117, 18)
        Me.btnRefresh.TabIndex = 1042
        Me.btnRefresh.Text = "โหลดซ้ำ (Refresh)"
        Me.btnRefresh.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.ThemeName = "VisualStudio2012Light"
        '
        'lblAverageCost
        '
        Me.lblAverageCost.AutoSize = False
        Me.lblAverageCost.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblAverageCost.Location = New System.Drawing.Point(332, 220)
        Me.lblAverageCost.Name = "lblAverageCost"
        Me.lblAverageCost.Size = New System.Drawing.Size(94, 18)
        Me.lblAverageCost.TabIndex = 1035
        Me.lblAverageCost.Text = "130"
        Me.lblAverageCost.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblAverageCost.ThemeName = "VisualStudio2012Light"
        CType(Me.lblAverageCost.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.lblAverageCost.GetChildAt(0), Telerik.WinControls.RadItem).Text = "130"
        CType(Me.lblAverageCost.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.lblAverageCost.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblResetCostAvg
        '
        Me.lblResetCostAvg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblResetCostAvg.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResetCostAvg.Location = New System.Drawing.Point(396, 204)
        Me.lblResetCostAvg.Name = "lblResetCostAvg"
        Me.lblResetCostAvg.Size = New System.Drawing.Size(30, 18)
        Me.lblResetCostAvg.TabIndex = 1041
        Me.lblResetCostAvg.Text = "รีเซ็ต"
        Me.lblResetCostAvg.ThemeName = "VisualStudio2012Light"
        '
        'chkIsSerialNumber
        '
        Me.chkIsSerialNumber.AutoSize = False
        Me.chkIsSerialNumber.Enabled = False
        Me.chkIsSerialNumber.Location = New System.Drawing.Point(120, 360)
        Me.chkIsSerialNumber.Name = "chkIsSerialNumber"
        Me.chkIsSerialNumber.Size = New System.Drawing.Size(225, 18)
        Me.chkIsSerialNumber.TabIndex = 1040
        Me.chkIsSerialNumber.Text = "สินค้ามีซีเรียลนัมเบอร์ (Serial Number)"
        Me.chkIsSerialNumber.ThemeName = "VisualStudio2012Light"
        '
        'btnClearImage
        '
        Me.btnClearImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClearImage.Image = CType(resources.GetObject("btnClearImage.Image"), System.Drawing.Image)
        Me.btnClearImage.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnClearImage.Location = New System.Drawing.Point(518, 38)
        Me.btnClearImage.Name = "btnClearImage"
        Me.btnClearImage.Size = New System.Drawing.Size(46, 24)
        Me.btnClearImage.TabIndex = 116
        Me.btnClearImage.Text = "ลบ"
        Me.btnClearImage.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearImage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnClearImage.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel26
        '
        Me.RadLabel26.Location = New System.Drawing.Point(12, 360)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(74, 18)
        Me.RadLabel26.TabIndex = 1036
        Me.RadLabel26.Text = "ซีเรียลนัมเบอร์"
        Me.RadLabel26.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel21
        '
        Me.RadLabel21.Location = New System.Drawing.Point(284, 220)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(45, 18)
        Me.RadLabel21.TabIndex = 1034
        Me.RadLabel21.Text = "ทุนเฉลี่ย"
        Me.RadLabel21.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel3
        '
        Me.RadPanel3.Controls.Add(Me.RadLabel31)
        Me.RadPanel3.Controls.Add(Me.RadLabel20)
        Me.RadPanel3.Controls.Add(Me.RadLabel30)
        Me.RadPanel3.Controls.Add(Me.spWholeSale1)
        Me.RadPanel3.Controls.Add(Me.RadLabel29)
        Me.RadPanel3.Controls.Add(Me.spWholeSale3)
        Me.RadPanel3.Controls.Add(Me.spWholeSale4)
        Me.RadPanel3.Controls.Add(Me.spWholeSale2)
        Me.RadPanel3.Location = New System.Drawing.Point(3, 277)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(436, 73)
        Me.RadPanel3.TabIndex = 1
        Me.RadPanel3.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel31
        '
        Me.RadLabel31.Location = New System.Drawing.Point(254, 37)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(57, 18)
        Me.RadLabel31.TabIndex = 1039
        Me.RadLabel31.Text = "ราคาขาย 4"
        Me.RadLabel31.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel20
        '
        Me.RadLabel20.Location = New System.Drawing.Point(8, 6)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(57, 18)
        Me.RadLabel20.TabIndex = 1038
        Me.RadLabel20.Text = "ราคาขาย 1"
        Me.RadLabel20.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel30
        '
        Me.RadLabel30.Location = New System.Drawing.Point(254, 6)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(57, 18)
        Me.RadLabel30.TabIndex = 1039
        Me.RadLabel30.Text = "ราคาขาย 2"
        Me.RadLabel30.ThemeName = "VisualStudio2012Light"
        '
        'spWholeSale1
        '
        Me.spWholeSale1.DecimalPlaces = 2
        Me.spWholeSale1.Location = New System.Drawing.Point(117, 5)
        Me.spWholeSale1.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spWholeSale1.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale1.Name = "spWholeSale1"
        '
        '
        '
        Me.spWholeSale1.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale1.Size = New System.Drawing.Size(94, 24)
        Me.spWholeSale1.TabIndex = 1034
        Me.spWholeSale1.TabStop = False
        Me.spWholeSale1.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spWholeSale1.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel29
        '
        Me.RadLabel29.Location = New System.Drawing.Point(8, 38)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(57, 18)
        Me.RadLabel29.TabIndex = 1039
        Me.RadLabel29.Text = "ราคาขาย 3"
        Me.RadLabel29.ThemeName = "VisualStudio2012Light"
        '
        'spWholeSale3
        '
        Me.spWholeSale3.DecimalPlaces = 2
        Me.spWholeSale3.Location = New System.Drawing.Point(117, 35)
        Me.spWholeSale3.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spWholeSale3.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale3.Name = "spWholeSale3"
        '
        '
        '
        Me.spWholeSale3.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale3.Size = New System.Drawing.Size(94, 24)
        Me.spWholeSale3.TabIndex = 1035
        Me.spWholeSale3.TabStop = False
        Me.spWholeSale3.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spWholeSale3.ThemeName = "VisualStudio2012Light"
        '
        'spWholeSale4
        '
        Me.spWholeSale4.DecimalPlaces = 2
        Me.spWholeSale4.Location = New System.Drawing.Point(329, 38)
        Me.spWholeSale4.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spWholeSale4.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale4.Name = "spWholeSale4"
        '
        '
        '
        Me.spWholeSale4.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale4.Size = New System.Drawing.Size(94, 24)
        Me.spWholeSale4.TabIndex = 1036
        Me.spWholeSale4.TabStop = False
        Me.spWholeSale4.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spWholeSale4.ThemeName = "VisualStudio2012Light"
        '
        'spWholeSale2
        '
        Me.spWholeSale2.DecimalPlaces = 2
        Me.spWholeSale2.Location = New System.Drawing.Point(329, 5)
        Me.spWholeSale2.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spWholeSale2.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale2.Name = "spWholeSale2"
        '
        '
        '
        Me.spWholeSale2.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spWholeSale2.Size = New System.Drawing.Size(94, 24)
        Me.spWholeSale2.TabIndex = 1035
        Me.spWholeSale2.TabStop = False
        Me.spWholeSale2.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spWholeSale2.ThemeName = "VisualStudio2012Light"
        '
        'btnRotageLeft
        '
        Me.btnRotageLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRotageLeft.Image = CType(resources.GetObject("btnRotageLeft.Image"), System.Drawing.Image)
        Me.btnRotageLeft.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnRotageLeft.Location = New System.Drawing.Point(563, 38)
        Me.btnRotageLeft.Name = "btnRotageLeft"
        Me.btnRotageLeft.Size = New System.Drawing.Size(63, 24)
        Me.btnRotageLeft.TabIndex = 1033
        Me.btnRotageLeft.Text = "หมุน"
        Me.btnRotageLeft.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRotageLeft.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRotageLeft.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel19
        '
        Me.RadLabel19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel19.Location = New System.Drawing.Point(970, 49)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(105, 18)
        Me.RadLabel19.TabIndex = 1032
        Me.RadLabel19.Text = "จำนวนสินค้าในสต๊อก"
        Me.RadLabel19.ThemeName = "VisualStudio2012Light"
        '
        'rgvStockBalance
        '
        Me.rgvStockBalance.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgvStockBalance.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.rgvStockBalance.Cursor = System.Windows.Forms.Cursors.Default
        Me.rgvStockBalance.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.rgvStockBalance.ForeColor = System.Drawing.Color.Black
        Me.rgvStockBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rgvStockBalance.Location = New System.Drawing.Point(800, 69)
        '
        'rgvStockBalance
        '
        Me.rgvStockBalance.MasterTemplate.AllowAddNewRow = False
        GridViewTextBoxColumn13.EnableExpressionEditor = False
        GridViewTextBoxColumn13.FieldName = "Location"
        GridViewTextBoxColumn13.HeaderText = "ที่จัดเก็บ"
        GridViewTextBoxColumn13.Name = "Location"
        GridViewTextBoxColumn13.Width = 154
        GridViewDecimalColumn6.EnableExpressionEditor = False
        GridViewDecimalColumn6.FieldName = "Onhand"
        GridViewDecimalColumn6.FormatString = "{0:#,##0.####}"
        GridViewDecimalColumn6.HeaderText = "จำนวน"
        GridViewDecimalColumn6.Name = "Onhand"
        GridViewDecimalColumn6.Width = 85
        Me.rgvStockBalance.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn13, GridViewDecimalColumn6})
        Me.rgvStockBalance.MasterTemplate.EnableGrouping = False
        Me.rgvStockBalance.MasterTemplate.EnableSorting = False
        Me.rgvStockBalance.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.rgvStockBalance.MasterTemplate.ViewDefinition = TableViewDefinition13
        Me.rgvStockBalance.Name = "rgvStockBalance"
        Me.rgvStockBalance.ReadOnly = True
        Me.rgvStockBalance.RightToLeft = System.Windows.Forms.RightToLeft.[No]
        Me.rgvStockBalance.Size = New System.Drawing.Size(278, 376)
        Me.rgvStockBalance.TabIndex = 1031
        Me.rgvStockBalance.Text = "RadGridView1"
        Me.rgvStockBalance.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.RadLabel17)
        Me.RadPanel2.Controls.Add(Me.switchIsAlert)
        Me.RadPanel2.Controls.Add(Me.RadLabel15)
        Me.RadPanel2.Controls.Add(Me.spMinStock)
        Me.RadPanel2.Controls.Add(Me.RadLabel8)
        Me.RadPanel2.Controls.Add(Me.spMaxStock)
        Me.RadPanel2.Controls.Add(Me.RadLabel7)
        Me.RadPanel2.Location = New System.Drawing.Point(459, 244)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(308, 120)
        Me.RadPanel2.TabIndex = 1030
        Me.RadPanel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadLabel17.Location = New System.Drawing.Point(66, 88)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(195, 18)
        Me.RadLabel17.TabIndex = 1032
        Me.RadLabel17.Text = "การแสดงเตือนบนหน้าสรุป (Dashboard)"
        Me.RadLabel17.ThemeName = "VisualStudio2012Light"
        '
        'switchIsAlert
        '
        Me.switchIsAlert.Location = New System.Drawing.Point(10, 88)
        Me.switchIsAlert.Name = "switchIsAlert"
        Me.switchIsAlert.Size = New System.Drawing.Size(50, 20)
        Me.switchIsAlert.TabIndex = 1033
        Me.switchIsAlert.Text = "RadToggleSwitch1"
        Me.switchIsAlert.ThemeName = "VisualStudio2012Light"
        Me.switchIsAlert.ThumbTickness = 15
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel15.Location = New System.Drawing.Point(8, 2)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(198, 18)
        Me.RadLabel15.TabIndex = 1031
        Me.RadLabel15.Text = "เกณฑ์การแจ้งเตือน จำนวนสินค้าในสต๊อก"
        Me.RadLabel15.ThemeName = "VisualStudio2012Light"
        '
        'spMinStock
        '
        Me.spMinStock.Location = New System.Drawing.Point(100, 26)
        Me.spMinStock.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spMinStock.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spMinStock.Name = "spMinStock"
        Me.spMinStock.NullableValue = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        '
        '
        Me.spMinStock.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spMinStock.Size = New System.Drawing.Size(129, 24)
        Me.spMinStock.TabIndex = 1026
        Me.spMinStock.TabStop = False
        Me.spMinStock.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spMinStock.ThemeName = "VisualStudio2012Light"
        Me.spMinStock.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadLabel8.Location = New System.Drawing.Point(10, 55)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(88, 18)
        Me.RadLabel8.TabIndex = 1029
        Me.RadLabel8.Text = "สูงสุด (Maximun)"
        Me.RadLabel8.ThemeName = "VisualStudio2012Light"
        '
        'spMaxStock
        '
        Me.spMaxStock.Location = New System.Drawing.Point(100, 56)
        Me.spMaxStock.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spMaxStock.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spMaxStock.Name = "spMaxStock"
        Me.spMaxStock.NullableValue = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        '
        '
        Me.spMaxStock.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spMaxStock.Size = New System.Drawing.Size(129, 24)
        Me.spMaxStock.TabIndex = 1027
        Me.spMaxStock.TabStop = False
        Me.spMaxStock.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spMaxStock.ThemeName = "VisualStudio2012Light"
        Me.spMaxStock.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadLabel7.Location = New System.Drawing.Point(10, 32)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(87, 18)
        Me.RadLabel7.TabIndex = 1028
        Me.RadLabel7.Text = "ต่ำสุด (Minimun)"
        Me.RadLabel7.ThemeName = "VisualStudio2012Light"
        '
        'btnPrintBarcode
        '
        Me.btnPrintBarcode.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPrintBarcode.Image = CType(resources.GetObject("btnPrintBarcode.Image"), System.Drawing.Image)
        Me.btnPrintBarcode.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrintBarcode.Location = New System.Drawing.Point(638, 199)
        Me.btnPrintBarcode.Name = "btnPrintBarcode"
        Me.btnPrintBarcode.Size = New System.Drawing.Size(120, 37)
        Me.btnPrintBarcode.TabIndex = 1025
        Me.btnPrintBarcode.Text = "พิมพ์บาร์โค้ด"
        Me.btnPrintBarcode.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintBarcode.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintBarcode.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(252, 250)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(26, 18)
        Me.RadLabel9.TabIndex = 1020
        Me.RadLabel9.Text = "บาท"
        Me.RadLabel9.ThemeName = "VisualStudio2012Light"
        '
        'spUnitPrice
        '
        Me.spUnitPrice.DecimalPlaces = 2
        Me.spUnitPrice.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.spUnitPrice.Location = New System.Drawing.Point(120, 249)
        Me.spUnitPrice.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spUnitPrice.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spUnitPrice.Name = "spUnitPrice"
        '
        '
        '
        Me.spUnitPrice.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spUnitPrice.Size = New System.Drawing.Size(126, 24)
        Me.spUnitPrice.TabIndex = 1019
        Me.spUnitPrice.TabStop = False
        Me.spUnitPrice.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spUnitPrice.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel27
        '
        Me.RadLabel27.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.RadLabel27.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel27.Location = New System.Drawing.Point(8, 250)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(103, 18)
        Me.RadLabel27.TabIndex = 1018
        Me.RadLabel27.Text = "ราคาขายปกติ (Price)"
        Me.RadLabel27.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel4
        '
        Me.RadPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadPanel4.Controls.Add(Me.RadLabel16)
        Me.RadPanel4.Location = New System.Drawing.Point(800, 12)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(278, 31)
        Me.RadPanel4.TabIndex = 1011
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
        Me.RadLabel16.Text = "ข้อมูลสินค้า"
        Me.RadLabel16.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel16.ThemeName = "Office2013Dark"
        CType(Me.RadLabel16.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0), Telerik.WinControls.RadItem).Text = "ข้อมูลสินค้า"
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'btnEnableCode
        '
        Me.btnEnableCode.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnEnableCode.Image = CType(resources.GetObject("btnEnableCode.Image"), System.Drawing.Image)
        Me.btnEnableCode.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnEnableCode.Location = New System.Drawing.Point(120, 38)
        Me.btnEnableCode.Name = "btnEnableCode"
        Me.btnEnableCode.Size = New System.Drawing.Size(39, 24)
        Me.btnEnableCode.TabIndex = 123
        Me.btnEnableCode.Text = "..."
        Me.btnEnableCode.ThemeName = "VisualStudio2012Light"
        '
        'pbPictureThumbnail
        '
        Me.pbPictureThumbnail.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.pbPictureThumbnail.Image = My.Resources.Resources.image
        Me.pbPictureThumbnail.Location = New System.Drawing.Point(459, 68)
        Me.pbPictureThumbnail.Name = "pbPictureThumbnail"
        Me.pbPictureThumbnail.Size = New System.Drawing.Size(168, 168)
        Me.pbPictureThumbnail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPictureThumbnail.TabIndex = 117
        Me.pbPictureThumbnail.TabStop = False
        '
        'btnAddImage
        '
        Me.btnAddImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddImage.Image = CType(resources.GetObject("btnAddImage.Image"), System.Drawing.Image)
        Me.btnAddImage.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnAddImage.Location = New System.Drawing.Point(459, 38)
        Me.btnAddImage.Name = "btnAddImage"
        Me.btnAddImage.Size = New System.Drawing.Size(60, 24)
        Me.btnAddImage.TabIndex = 115
        Me.btnAddImage.Text = "เลือก"
        Me.btnAddImage.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddImage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAddImage.ThemeName = "VisualStudio2012Light"
        '
        'txtItemGroup
        '
        Me.txtItemGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.txtItemGroup.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtItemGroup.Location = New System.Drawing.Point(120, 68)
        Me.txtItemGroup.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.ReadOnly = True
        '
        '
        '
        Me.txtItemGroup.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtItemGroup.Size = New System.Drawing.Size(252, 24)
        Me.txtItemGroup.TabIndex = 108
        Me.txtItemGroup.Text = "00001 = Sea Breeze"
        Me.txtItemGroup.ThemeName = "VisualStudio2012Light"
        '
        'panelQuantity
        '
        Me.panelQuantity.Controls.Add(Me.RadLabel18)
        Me.panelQuantity.Controls.Add(Me.txtDefaultQty)
        Me.panelQuantity.Controls.Add(Me.txtDefaultLocation)
        Me.panelQuantity.Controls.Add(Me.RadLabel13)
        Me.panelQuantity.Controls.Add(Me.RadLabel12)
        Me.panelQuantity.Controls.Add(Me.RadLabel23)
        Me.panelQuantity.Controls.Add(Me.btnBrowseLocation)
        Me.panelQuantity.Controls.Add(Me.RadLabel24)
        Me.panelQuantity.Location = New System.Drawing.Point(459, 370)
        Me.panelQuantity.Name = "panelQuantity"
        Me.panelQuantity.Size = New System.Drawing.Size(308, 75)
        Me.panelQuantity.TabIndex = 1
        Me.panelQuantity.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel18
        '
        Me.RadLabel18.Location = New System.Drawing.Point(208, 10)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(45, 18)
        Me.RadLabel18.TabIndex = 116
        Me.RadLabel18.Text = "(เริ่มต้น)"
        Me.RadLabel18.ThemeName = "VisualStudio2012Light"
        '
        'txtDefaultQty
        '
        Me.txtDefaultQty.DecimalPlaces = 2
        Me.txtDefaultQty.Location = New System.Drawing.Point(98, 6)
        Me.txtDefaultQty.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.txtDefaultQty.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtDefaultQty.Name = "txtDefaultQty"
        Me.txtDefaultQty.NullableValue = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        '
        '
        Me.txtDefaultQty.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtDefaultQty.Size = New System.Drawing.Size(97, 24)
        Me.txtDefaultQty.TabIndex = 108
        Me.txtDefaultQty.TabStop = False
        Me.txtDefaultQty.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDefaultQty.ThemeName = "VisualStudio2012Light"
        Me.txtDefaultQty.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'txtDefaultLocation
        '
        Me.txtDefaultLocation.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultLocation.Location = New System.Drawing.Point(100, 36)
        Me.txtDefaultLocation.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtDefaultLocation.Name = "txtDefaultLocation"
        Me.txtDefaultLocation.ReadOnly = True
        '
        '
        '
        Me.txtDefaultLocation.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtDefaultLocation.Size = New System.Drawing.Size(154, 24)
        Me.txtDefaultLocation.TabIndex = 113
        Me.txtDefaultLocation.Text = "00001 = Sea Breeze"
        Me.txtDefaultLocation.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(8, 10)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel13.TabIndex = 107
        Me.RadLabel13.Text = "จำนวนสินค้า"
        Me.RadLabel13.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel12
        '
        Me.RadLabel12.Image = CType(resources.GetObject("RadLabel12.Image"), System.Drawing.Image)
        Me.RadLabel12.Location = New System.Drawing.Point(76, 35)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(26, 26)
        Me.RadLabel12.TabIndex = 115
        Me.RadLabel12.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel23
        '
        Me.RadLabel23.Image = CType(resources.GetObject("RadLabel23.Image"), System.Drawing.Image)
        Me.RadLabel23.Location = New System.Drawing.Point(74, 3)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(26, 26)
        Me.RadLabel23.TabIndex = 110
        Me.RadLabel23.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseLocation
        '
        Me.btnBrowseLocation.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnBrowseLocation.Image = CType(resources.GetObject("btnBrowseLocation.Image"), System.Drawing.Image)
        Me.btnBrowseLocation.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowseLocation.Location = New System.Drawing.Point(260, 37)
        Me.btnBrowseLocation.Name = "btnBrowseLocation"
        Me.btnBrowseLocation.Size = New System.Drawing.Size(39, 24)
        Me.btnBrowseLocation.TabIndex = 114
        Me.btnBrowseLocation.Text = "..."
        Me.btnBrowseLocation.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel24
        '
        Me.RadLabel24.Location = New System.Drawing.Point(8, 40)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(44, 18)
        Me.RadLabel24.TabIndex = 111
        Me.RadLabel24.Text = "ที่จัดเก็บ"
        Me.RadLabel24.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel22
        '
        Me.RadLabel22.Location = New System.Drawing.Point(12, 143)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(80, 18)
        Me.RadLabel22.TabIndex = 106
        Me.RadLabel22.Text = "รายละเอียดอื่นๆ"
        Me.RadLabel22.ThemeName = "VisualStudio2012Light"
        '
        'txtItemDescription2
        '
        Me.txtItemDescription2.AutoSize = False
        Me.txtItemDescription2.Location = New System.Drawing.Point(120, 142)
        Me.txtItemDescription2.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtItemDescription2.Multiline = True
        Me.txtItemDescription2.Name = "txtItemDescription2"
        '
        '
        '
        Me.txtItemDescription2.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtItemDescription2.Size = New System.Drawing.Size(306, 41)
        Me.txtItemDescription2.TabIndex = 105
        Me.txtItemDescription2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(8, 72)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(70, 18)
        Me.RadLabel6.TabIndex = 94
        Me.RadLabel6.Text = "ประเภทสินค้า"
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'rdbItemGroup
        '
        Me.rdbItemGroup.Image = CType(resources.GetObject("rdbItemGroup.Image"), System.Drawing.Image)
        Me.rdbItemGroup.Items.AddRange(New Telerik.WinControls.RadItem() {Me.btnBrowseItemGroup, Me.btnAddItemGroup})
        Me.rdbItemGroup.Location = New System.Drawing.Point(378, 69)
        Me.rdbItemGroup.Name = "rdbItemGroup"
        Me.rdbItemGroup.Size = New System.Drawing.Size(48, 24)
        Me.rdbItemGroup.TabIndex = 92
        Me.rdbItemGroup.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.rdbItemGroup.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseItemGroup
        '
        Me.btnBrowseItemGroup.Image = CType(resources.GetObject("btnBrowseItemGroup.Image"), System.Drawing.Image)
        Me.btnBrowseItemGroup.Name = "btnBrowseItemGroup"
        Me.btnBrowseItemGroup.Text = "เลือกกลุ่มสินค้า"
        '
        'btnAddItemGroup
        '
        Me.btnAddItemGroup.Image = CType(resources.GetObject("btnAddItemGroup.Image"), System.Drawing.Image)
        Me.btnAddItemGroup.Name = "btnAddItemGroup"
        Me.btnAddItemGroup.Text = "เพิ่มกลุ่มสินค้าใหม่"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(8, 190)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(49, 18)
        Me.RadLabel2.TabIndex = 90
        Me.RadLabel2.Text = "หน่วยนับ"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'lblShowAddNew
        '
        Me.lblShowAddNew.AutoSize = False
        Me.lblShowAddNew.BackColor = System.Drawing.Color.Green
        Me.lblShowAddNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowAddNew.ForeColor = System.Drawing.Color.White
        Me.lblShowAddNew.Location = New System.Drawing.Point(120, 3)
        Me.lblShowAddNew.Name = "lblShowAddNew"
        Me.lblShowAddNew.Size = New System.Drawing.Size(182, 31)
        Me.lblShowAddNew.TabIndex = 88
        Me.lblShowAddNew.Text = "เพิ่มสินค้าใหม่"
        Me.lblShowAddNew.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblShowAddNew.ThemeName = "VisualStudio2012Light"
        '
        'lblDisplayCancelled
        '
        Me.lblDisplayCancelled.AutoSize = False
        Me.lblDisplayCancelled.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDisplayCancelled.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayCancelled.ForeColor = System.Drawing.Color.White
        Me.lblDisplayCancelled.Location = New System.Drawing.Point(174, 387)
        Me.lblDisplayCancelled.Name = "lblDisplayCancelled"
        Me.lblDisplayCancelled.Size = New System.Drawing.Size(139, 21)
        Me.lblDisplayCancelled.TabIndex = 87
        Me.lblDisplayCancelled.Text = "ยกเลิกการใช้งาน"
        Me.lblDisplayCancelled.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDisplayCancelled.ThemeName = "VisualStudio2012Light"
        '
        'lblMessageGenerateCode
        '
        Me.lblMessageGenerateCode.ForeColor = System.Drawing.Color.Red
        Me.lblMessageGenerateCode.Location = New System.Drawing.Point(120, 497)
        Me.lblMessageGenerateCode.Name = "lblMessageGenerateCode"
        Me.lblMessageGenerateCode.Size = New System.Drawing.Size(112, 18)
        Me.lblMessageGenerateCode.TabIndex = 84
        Me.lblMessageGenerateCode.Text = "*** กรุณาเลือก Project"
        Me.lblMessageGenerateCode.ThemeName = "VisualStudio2012Light"
        CType(Me.lblMessageGenerateCode.GetChildAt(0), Telerik.WinControls.RadItem).Text = "*** กรุณาเลือก Project"
        CType(Me.lblMessageGenerateCode.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblMessageGenerateCode.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(4, Byte), Integer), CType(CType(25, Byte), Integer))
        '
        'chkActive
        '
        Me.chkActive.AutoSize = False
        Me.chkActive.Location = New System.Drawing.Point(120, 389)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(100, 18)
        Me.chkActive.TabIndex = 83
        Me.chkActive.Text = "ใช้งาน"
        Me.chkActive.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(12, 389)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(69, 18)
        Me.RadLabel10.TabIndex = 82
        Me.RadLabel10.Text = "สถานะใช้งาน"
        Me.RadLabel10.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(252, 220)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(26, 18)
        Me.RadLabel4.TabIndex = 81
        Me.RadLabel4.Text = "บาท"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'spUnitCost
        '
        Me.spUnitCost.DecimalPlaces = 2
        Me.spUnitCost.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spUnitCost.Location = New System.Drawing.Point(120, 219)
        Me.spUnitCost.Maximum = New Decimal(New Integer() {-159383553, 46653770, 5421, 0})
        Me.spUnitCost.MinimumSize = New System.Drawing.Size(0, 24)
        Me.spUnitCost.Name = "spUnitCost"
        '
        '
        '
        Me.spUnitCost.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.spUnitCost.Size = New System.Drawing.Size(126, 24)
        Me.spUnitCost.TabIndex = 80
        Me.spUnitCost.TabStop = False
        Me.spUnitCost.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spUnitCost.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(8, 100)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(46, 18)
        Me.RadLabel3.TabIndex = 67
        Me.RadLabel3.Text = "ชื่อสินค้า"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'txtItemDescription1
        '
        Me.txtItemDescription1.AutoSize = False
        Me.txtItemDescription1.Location = New System.Drawing.Point(120, 99)
        Me.txtItemDescription1.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtItemDescription1.Multiline = True
        Me.txtItemDescription1.Name = "txtItemDescription1"
        '
        '
        '
        Me.txtItemDescription1.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtItemDescription1.Size = New System.Drawing.Size(306, 37)
        Me.txtItemDescription1.TabIndex = 66
        Me.txtItemDescription1.ThemeName = "VisualStudio2012Light"
        '
        'rdUnitCode
        '
        Me.rdUnitCode.DefaultItemsCountInDropDown = 20
        Me.rdUnitCode.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.rdUnitCode.Location = New System.Drawing.Point(120, 189)
        Me.rdUnitCode.Name = "rdUnitCode"
        Me.rdUnitCode.Size = New System.Drawing.Size(126, 24)
        Me.rdUnitCode.TabIndex = 65
        Me.rdUnitCode.Text = "01 - Housing"
        Me.rdUnitCode.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(8, 43)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(53, 18)
        Me.RadLabel1.TabIndex = 33
        Me.RadLabel1.Text = "รหัสสินค้า"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'txtItemCode
        '
        Me.txtItemCode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemCode.Location = New System.Drawing.Point(158, 38)
        Me.txtItemCode.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtItemCode.Name = "txtItemCode"
        '
        '
        '
        Me.txtItemCode.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtItemCode.Size = New System.Drawing.Size(214, 24)
        Me.txtItemCode.TabIndex = 34
        Me.txtItemCode.Text = "Automatic"
        Me.txtItemCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtItemCode.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(12, 417)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(51, 18)
        Me.RadLabel11.TabIndex = 57
        Me.RadLabel11.Text = "หมายเหตุ"
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        '
        'txtReamark
        '
        Me.txtReamark.Location = New System.Drawing.Point(120, 416)
        Me.txtReamark.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtReamark.Name = "txtReamark"
        '
        '
        '
        Me.txtReamark.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtReamark.Size = New System.Drawing.Size(306, 24)
        Me.txtReamark.TabIndex = 56
        Me.txtReamark.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadLabel5.ForeColor = System.Drawing.Color.White
        Me.RadLabel5.Location = New System.Drawing.Point(8, 220)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(77, 18)
        Me.RadLabel5.TabIndex = 42
        Me.RadLabel5.Text = "ราคาทุน (Cost)"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseProductCode
        '
        Me.btnBrowseProductCode.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnBrowseProductCode.Image = CType(resources.GetObject("btnBrowseProductCode.Image"), System.Drawing.Image)
        Me.btnBrowseProductCode.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowseProductCode.Location = New System.Drawing.Point(378, 37)
        Me.btnBrowseProductCode.Name = "btnBrowseProductCode"
        Me.btnBrowseProductCode.Size = New System.Drawing.Size(48, 24)
        Me.btnBrowseProductCode.TabIndex = 52
        Me.btnBrowseProductCode.Text = "..."
        Me.btnBrowseProductCode.ThemeName = "VisualStudio2012Light"
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.btnNewOrder)
        Me.RadPanelModify.Controls.Add(Me.btnSaveOrder)
        Me.RadPanelModify.Location = New System.Drawing.Point(120, 446)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(228, 45)
        Me.RadPanelModify.TabIndex = 31
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'btnNewOrder
        '
        Me.btnNewOrder.Image = CType(resources.GetObject("btnNewOrder.Image"), System.Drawing.Image)
        Me.btnNewOrder.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNewOrder.Location = New System.Drawing.Point(0, 5)
        Me.btnNewOrder.Name = "btnNewOrder"
        Me.btnNewOrder.Size = New System.Drawing.Size(91, 37)
        Me.btnNewOrder.TabIndex = 28
        Me.btnNewOrder.Text = "สร้าง"
        Me.btnNewOrder.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewOrder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNewOrder.ThemeName = "VisualStudio2012Light"
        '
        'btnSaveOrder
        '
        Me.btnSaveOrder.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveOrder.Image = CType(resources.GetObject("btnSaveOrder.Image"), System.Drawing.Image)
        Me.btnSaveOrder.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveOrder.Location = New System.Drawing.Point(97, 5)
        Me.btnSaveOrder.Name = "btnSaveOrder"
        Me.btnSaveOrder.Size = New System.Drawing.Size(128, 37)
        Me.btnSaveOrder.TabIndex = 26
        Me.btnSaveOrder.Text = "บันทึก"
        Me.btnSaveOrder.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveOrder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveOrder.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.Location = New System.Drawing.Point(120, 14)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(67, 18)
        Me.RadLabel14.TabIndex = 89
        Me.RadLabel14.Text = "อัพเดตข้อมูล"
        Me.RadLabel14.ThemeName = "VisualStudio2012Light"
        '
        'frmMasterItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1081, 650)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMasterItem"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลสินค้า"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.lblRefreshUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAverageCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResetCostAvg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsSerialNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClearImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        Me.RadPanel3.PerformLayout()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spWholeSale1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spWholeSale3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spWholeSale4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spWholeSale2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRotageLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvStockBalance.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvStockBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.switchIsAlert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spMinStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spMaxStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrintBarcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spUnitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEnableCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPictureThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.panelQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelQuantity.ResumeLayout(False)
        Me.panelQuantity.PerformLayout()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDefaultLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemDescription2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdbItemGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShowAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDisplayCancelled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMessageGenerateCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spUnitCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemDescription1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdUnitCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReamark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseProductCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        CType(Me.btnNewOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
