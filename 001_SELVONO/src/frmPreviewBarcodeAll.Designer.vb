<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviewBarcodeAll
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreviewBarcodeAll))
        Me.cr50x25 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.cr85x60 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.spQty1 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnPrintSticker1 = New Telerik.WinControls.UI.RadButton()
        Me.spQty2 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.btnPrintSticker2 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.lblPaperSizeName = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.lblPrinterBarcodeActive = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.lblPaperSizeName2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.lblPrinterBarcodeActive2 = New Telerik.WinControls.UI.RadLabel()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.btnPrintSticker3C = New Telerik.WinControls.UI.RadButton()
        Me.btnExportExcel = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.PrintBarcodeA4 = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spQty1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrintSticker1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spQty2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrintSticker2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaperSizeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrinterBarcodeActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaperSizeName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrinterBarcodeActive2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrintSticker3C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintBarcodeA4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cr50x25
        '
        Me.cr50x25.ActiveViewIndex = -1
        Me.cr50x25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cr50x25.Cursor = System.Windows.Forms.Cursors.Default
        Me.cr50x25.DisplayStatusBar = False
        Me.cr50x25.Location = New System.Drawing.Point(9, 143)
        Me.cr50x25.Name = "cr50x25"
        Me.cr50x25.ShowCloseButton = False
        Me.cr50x25.ShowCopyButton = False
        Me.cr50x25.ShowGroupTreeButton = False
        Me.cr50x25.ShowLogo = False
        Me.cr50x25.ShowParameterPanelButton = False
        Me.cr50x25.ShowPrintButton = False
        Me.cr50x25.ShowRefreshButton = False
        Me.cr50x25.ShowTextSearchButton = False
        Me.cr50x25.Size = New System.Drawing.Size(425, 338)
        Me.cr50x25.TabIndex = 0
        Me.cr50x25.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'cr85x60
        '
        Me.cr85x60.ActiveViewIndex = -1
        Me.cr85x60.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cr85x60.Cursor = System.Windows.Forms.Cursors.Default
        Me.cr85x60.DisplayStatusBar = False
        Me.cr85x60.Location = New System.Drawing.Point(3, 143)
        Me.cr85x60.Name = "cr85x60"
        Me.cr85x60.ShowCloseButton = False
        Me.cr85x60.ShowCopyButton = False
        Me.cr85x60.ShowGroupTreeButton = False
        Me.cr85x60.ShowLogo = False
        Me.cr85x60.ShowParameterPanelButton = False
        Me.cr85x60.ShowPrintButton = False
        Me.cr85x60.ShowRefreshButton = False
        Me.cr85x60.ShowTextSearchButton = False
        Me.cr85x60.Size = New System.Drawing.Size(541, 338)
        Me.cr85x60.TabIndex = 3
        Me.cr85x60.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.Location = New System.Drawing.Point(3, 3)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(237, 21)
        Me.RadLabel4.TabIndex = 7
        Me.RadLabel4.Text = "แบบเดี่ยว ขนาดสติ๊กเกอร์ 5 x 2.5 ซม."
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel4.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "แบบเดี่ยว ขนาดสติ๊กเกอร์ 5 x 2.5 ซม."
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(3, 3)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(253, 21)
        Me.RadLabel5.TabIndex = 7
        Me.RadLabel5.Text = "แบบ 1 ดวง ขนาดสติ๊กเกอร์  8.5 x 6.0  ซม."
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel5.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "แบบ 1 ดวง ขนาดสติ๊กเกอร์  8.5 x 6.0  ซม."
        CType(Me.RadLabel5.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        CType(Me.RadLabel5.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'spQty1
        '
        Me.spQty1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spQty1.Location = New System.Drawing.Point(115, 45)
        Me.spQty1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.spQty1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spQty1.Name = "spQty1"
        Me.spQty1.NullableValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spQty1.Size = New System.Drawing.Size(100, 24)
        Me.spQty1.TabIndex = 10
        Me.spQty1.TabStop = False
        Me.spQty1.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spQty1.ThemeName = "VisualStudio2012Light"
        Me.spQty1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(12, 48)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(85, 21)
        Me.RadLabel1.TabIndex = 9
        Me.RadLabel1.Text = "จำนวนคัดลอก"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'btnPrintSticker1
        '
        Me.btnPrintSticker1.Image = CType(resources.GetObject("btnPrintSticker1.Image"), System.Drawing.Image)
        Me.btnPrintSticker1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrintSticker1.Location = New System.Drawing.Point(231, 39)
        Me.btnPrintSticker1.Name = "btnPrintSticker1"
        Me.btnPrintSticker1.Size = New System.Drawing.Size(173, 40)
        Me.btnPrintSticker1.TabIndex = 8
        Me.btnPrintSticker1.Text = "พิมพ์สติ๊กเกอร์ 5 x 2.5 ซม."
        Me.btnPrintSticker1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintSticker1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintSticker1.ThemeName = "VisualStudio2012Light"
        '
        'spQty2
        '
        Me.spQty2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spQty2.Location = New System.Drawing.Point(109, 36)
        Me.spQty2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.spQty2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spQty2.Name = "spQty2"
        Me.spQty2.NullableValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spQty2.Size = New System.Drawing.Size(100, 24)
        Me.spQty2.TabIndex = 13
        Me.spQty2.TabStop = False
        Me.spQty2.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spQty2.ThemeName = "VisualStudio2012Light"
        Me.spQty2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(6, 39)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(85, 21)
        Me.RadLabel2.TabIndex = 12
        Me.RadLabel2.Text = "จำนวนคัดลอก"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'btnPrintSticker2
        '
        Me.btnPrintSticker2.Image = CType(resources.GetObject("btnPrintSticker2.Image"), System.Drawing.Image)
        Me.btnPrintSticker2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrintSticker2.Location = New System.Drawing.Point(225, 30)
        Me.btnPrintSticker2.Name = "btnPrintSticker2"
        Me.btnPrintSticker2.Size = New System.Drawing.Size(188, 40)
        Me.btnPrintSticker2.TabIndex = 11
        Me.btnPrintSticker2.Text = "พิมพ์สติ๊กเกอร์ 8.5 x 6.0 ซม."
        Me.btnPrintSticker2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintSticker2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintSticker2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(12, 115)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(111, 21)
        Me.RadLabel3.TabIndex = 17
        Me.RadLabel3.Text = "Paper Size Name:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel3.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel3.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Paper Size Name:"
        CType(Me.RadLabel3.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel3.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel3.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        '
        'lblPaperSizeName
        '
        Me.lblPaperSizeName.AutoSize = False
        Me.lblPaperSizeName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaperSizeName.Location = New System.Drawing.Point(129, 115)
        Me.lblPaperSizeName.Name = "lblPaperSizeName"
        Me.lblPaperSizeName.Size = New System.Drawing.Size(308, 21)
        Me.lblPaperSizeName.TabIndex = 16
        Me.lblPaperSizeName.Text = "Paper Size Name"
        Me.lblPaperSizeName.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPaperSizeName.ThemeName = "VisualStudio2012Light"
        CType(Me.lblPaperSizeName.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Paper Size Name"
        CType(Me.lblPaperSizeName.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(12, 88)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(111, 21)
        Me.RadLabel6.TabIndex = 15
        Me.RadLabel6.Text = "Printer Name:"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel6.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel6.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Printer Name:"
        CType(Me.RadLabel6.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel6.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel6.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        '
        'lblPrinterBarcodeActive
        '
        Me.lblPrinterBarcodeActive.AutoSize = False
        Me.lblPrinterBarcodeActive.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterBarcodeActive.Location = New System.Drawing.Point(129, 88)
        Me.lblPrinterBarcodeActive.Name = "lblPrinterBarcodeActive"
        Me.lblPrinterBarcodeActive.Size = New System.Drawing.Size(308, 21)
        Me.lblPrinterBarcodeActive.TabIndex = 14
        Me.lblPrinterBarcodeActive.Text = "Printer Name1"
        Me.lblPrinterBarcodeActive.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrinterBarcodeActive.ThemeName = "VisualStudio2012Light"
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Printer Name1"
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(6, 106)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(111, 21)
        Me.RadLabel7.TabIndex = 21
        Me.RadLabel7.Text = "Paper Size Name:"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel7.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel7.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel7.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Paper Size Name:"
        CType(Me.RadLabel7.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel7.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel7.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        '
        'lblPaperSizeName2
        '
        Me.lblPaperSizeName2.AutoSize = False
        Me.lblPaperSizeName2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaperSizeName2.Location = New System.Drawing.Point(123, 106)
        Me.lblPaperSizeName2.Name = "lblPaperSizeName2"
        Me.lblPaperSizeName2.Size = New System.Drawing.Size(308, 21)
        Me.lblPaperSizeName2.TabIndex = 20
        Me.lblPaperSizeName2.Text = "Paper Size Name"
        Me.lblPaperSizeName2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPaperSizeName2.ThemeName = "VisualStudio2012Light"
        CType(Me.lblPaperSizeName2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Paper Size Name"
        CType(Me.lblPaperSizeName2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLabel9
        '
        Me.RadLabel9.AutoSize = False
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(6, 79)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(111, 21)
        Me.RadLabel9.TabIndex = 19
        Me.RadLabel9.Text = "Printer Name:"
        Me.RadLabel9.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel9.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel9.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel9.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Printer Name:"
        CType(Me.RadLabel9.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel9.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel9.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        '
        'lblPrinterBarcodeActive2
        '
        Me.lblPrinterBarcodeActive2.AutoSize = False
        Me.lblPrinterBarcodeActive2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterBarcodeActive2.Location = New System.Drawing.Point(123, 79)
        Me.lblPrinterBarcodeActive2.Name = "lblPrinterBarcodeActive2"
        Me.lblPrinterBarcodeActive2.Size = New System.Drawing.Size(308, 21)
        Me.lblPrinterBarcodeActive2.TabIndex = 18
        Me.lblPrinterBarcodeActive2.Text = "Printer Name1"
        Me.lblPrinterBarcodeActive2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrinterBarcodeActive2.ThemeName = "VisualStudio2012Light"
        CType(Me.lblPrinterBarcodeActive2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Printer Name1"
        CType(Me.lblPrinterBarcodeActive2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.cr50x25)
        Me.RadPanel1.Controls.Add(Me.btnPrintSticker1)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.spQty1)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.lblPrinterBarcodeActive)
        Me.RadPanel1.Controls.Add(Me.lblPaperSizeName)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Location = New System.Drawing.Point(12, 12)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(440, 491)
        Me.RadPanel1.TabIndex = 22
        Me.RadPanel1.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.RadLabel5)
        Me.RadPanel2.Controls.Add(Me.cr85x60)
        Me.RadPanel2.Controls.Add(Me.RadLabel7)
        Me.RadPanel2.Controls.Add(Me.btnPrintSticker2)
        Me.RadPanel2.Controls.Add(Me.lblPaperSizeName2)
        Me.RadPanel2.Controls.Add(Me.RadLabel2)
        Me.RadPanel2.Controls.Add(Me.RadLabel9)
        Me.RadPanel2.Controls.Add(Me.spQty2)
        Me.RadPanel2.Controls.Add(Me.lblPrinterBarcodeActive2)
        Me.RadPanel2.Location = New System.Drawing.Point(458, 12)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(552, 491)
        Me.RadPanel2.TabIndex = 23
        Me.RadPanel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(458, 525)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(92, 21)
        Me.RadLabel8.TabIndex = 24
        Me.RadLabel8.Text = "พิมพ์ขนาดอื่นๆ"
        Me.RadLabel8.ThemeName = "VisualStudio2012Light"
        '
        'btnPrintSticker3C
        '
        Me.btnPrintSticker3C.Image = CType(resources.GetObject("btnPrintSticker3C.Image"), System.Drawing.Image)
        Me.btnPrintSticker3C.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrintSticker3C.Location = New System.Drawing.Point(556, 513)
        Me.btnPrintSticker3C.Name = "btnPrintSticker3C"
        Me.btnPrintSticker3C.Size = New System.Drawing.Size(240, 40)
        Me.btnPrintSticker3C.TabIndex = 25
        Me.btnPrintSticker3C.Text = "พิมพ์สติ๊กเกอร์แบบ 3 ดวง 3.2 x 2.5 ซม."
        Me.btnPrintSticker3C.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintSticker3C.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintSticker3C.ThemeName = "VisualStudio2012Light"
        '
        'btnExportExcel
        '
        Me.btnExportExcel.Image = CType(resources.GetObject("btnExportExcel.Image"), System.Drawing.Image)
        Me.btnExportExcel.Location = New System.Drawing.Point(228, 513)
        Me.btnExportExcel.Name = "btnExportExcel"
        Me.btnExportExcel.Size = New System.Drawing.Size(168, 36)
        Me.btnExportExcel.TabIndex = 114
        Me.btnExportExcel.Text = "บันทึกข้อมูลเป็นไฟล์ Excel"
        Me.btnExportExcel.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportExcel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExportExcel.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.Location = New System.Drawing.Point(15, 521)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(207, 21)
        Me.RadLabel10.TabIndex = 115
        Me.RadLabel10.Text = "ส่งออกข้อมูลสำหรับพิมพ์กับระบบอื่น"
        Me.RadLabel10.ThemeName = "VisualStudio2012Light"
        '
        'PrintBarcodeA4
        '
        Me.PrintBarcodeA4.Image = CType(resources.GetObject("PrintBarcodeA4.Image"), System.Drawing.Image)
        Me.PrintBarcodeA4.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.PrintBarcodeA4.Location = New System.Drawing.Point(802, 513)
        Me.PrintBarcodeA4.Name = "PrintBarcodeA4"
        Me.PrintBarcodeA4.Size = New System.Drawing.Size(200, 40)
        Me.PrintBarcodeA4.TabIndex = 116
        Me.PrintBarcodeA4.Text = "พิมพ์ขนาด A4"
        Me.PrintBarcodeA4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.PrintBarcodeA4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.PrintBarcodeA4.ThemeName = "VisualStudio2012Light"
        '
        'frmPreviewBarcodeAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 558)
        Me.Controls.Add(Me.PrintBarcodeA4)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.btnExportExcel)
        Me.Controls.Add(Me.btnPrintSticker3C)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.RadPanel2)
        Me.Controls.Add(Me.RadPanel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmPreviewBarcodeAll"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Label Preview"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spQty1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrintSticker1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spQty2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrintSticker2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaperSizeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrinterBarcodeActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaperSizeName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrinterBarcodeActive2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrintSticker3C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintBarcodeA4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cr50x25 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents cr85x60 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents spQty1 As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnPrintSticker1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents spQty2 As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnPrintSticker2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblPaperSizeName As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblPrinterBarcodeActive As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblPaperSizeName2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblPrinterBarcodeActive2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnPrintSticker3C As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExportExcel As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PrintBarcodeA4 As Telerik.WinControls.UI.RadButton
End Class
