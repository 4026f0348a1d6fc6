<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviewPrintCompany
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreviewPrintCompany))
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnPrintSticker = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.spQty = New Telerik.WinControls.UI.RadSpinEditor()
        Me.lblPrinterBarcodeActive = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblPaperSizeName = New Telerik.WinControls.UI.RadLabel()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.btnPrintSticker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrinterBarcodeActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaperSizeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.DisplayStatusBar = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(12, 56)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ShowCloseButton = False
        Me.CrystalReportViewer1.ShowCopyButton = False
        Me.CrystalReportViewer1.ShowGotoPageButton = False
        Me.CrystalReportViewer1.ShowGroupTreeButton = False
        Me.CrystalReportViewer1.ShowLogo = False
        Me.CrystalReportViewer1.ShowPageNavigateButtons = False
        Me.CrystalReportViewer1.ShowParameterPanelButton = False
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.ShowTextSearchButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(601, 416)
        Me.CrystalReportViewer1.TabIndex = 0
        Me.CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'btnPrintSticker
        '
        Me.btnPrintSticker.Image = CType(resources.GetObject("btnPrintSticker.Image"), System.Drawing.Image)
        Me.btnPrintSticker.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrintSticker.Location = New System.Drawing.Point(231, 10)
        Me.btnPrintSticker.Name = "btnPrintSticker"
        Me.btnPrintSticker.Size = New System.Drawing.Size(155, 40)
        Me.btnPrintSticker.TabIndex = 1
        Me.btnPrintSticker.Text = "พิมพ์สติ๊กเกอร์บาร์โค้ด"
        Me.btnPrintSticker.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintSticker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintSticker.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(12, 29)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(97, 21)
        Me.RadLabel1.TabIndex = 2
        Me.RadLabel1.Text = "จำนวนสติ๊กเกอร์"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'spQty
        '
        Me.spQty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spQty.Location = New System.Drawing.Point(115, 26)
        Me.spQty.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.spQty.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spQty.Name = "spQty"
        Me.spQty.NullableValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.spQty.Size = New System.Drawing.Size(100, 24)
        Me.spQty.TabIndex = 3
        Me.spQty.TabStop = False
        Me.spQty.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.spQty.ThemeName = "VisualStudio2012Light"
        Me.spQty.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblPrinterBarcodeActive
        '
        Me.lblPrinterBarcodeActive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPrinterBarcodeActive.AutoSize = False
        Me.lblPrinterBarcodeActive.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterBarcodeActive.Location = New System.Drawing.Point(129, 490)
        Me.lblPrinterBarcodeActive.Name = "lblPrinterBarcodeActive"
        Me.lblPrinterBarcodeActive.Size = New System.Drawing.Size(484, 21)
        Me.lblPrinterBarcodeActive.TabIndex = 5
        Me.lblPrinterBarcodeActive.Text = "Printer Name1"
        Me.lblPrinterBarcodeActive.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Printer Name1"
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLabel4
        '
        Me.RadLabel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(12, 490)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(111, 21)
        Me.RadLabel4.TabIndex = 6
        Me.RadLabel4.Text = "Printer Name:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel4.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel4.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Printer Name:"
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        '
        'RadLabel2
        '
        Me.RadLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(12, 517)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(111, 21)
        Me.RadLabel2.TabIndex = 8
        Me.RadLabel2.Text = "Paper Size Name:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Paper Size Name:"
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        '
        'lblPaperSizeName
        '
        Me.lblPaperSizeName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPaperSizeName.AutoSize = False
        Me.lblPaperSizeName.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPaperSizeName.Location = New System.Drawing.Point(129, 517)
        Me.lblPaperSizeName.Name = "lblPaperSizeName"
        Me.lblPaperSizeName.Size = New System.Drawing.Size(484, 21)
        Me.lblPaperSizeName.TabIndex = 7
        Me.lblPaperSizeName.Text = "Paper Size Name"
        Me.lblPaperSizeName.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Paper Size Name"
        CType(Me.lblPaperSizeName.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPreviewPrintCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 544)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.lblPaperSizeName)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.lblPrinterBarcodeActive)
        Me.Controls.Add(Me.spQty)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.btnPrintSticker)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPreviewPrintCompany"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Label Preview"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.btnPrintSticker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrinterBarcodeActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaperSizeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnPrintSticker As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents spQty As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents lblPrinterBarcodeActive As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblPaperSizeName As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
End Class
