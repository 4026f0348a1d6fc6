<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreviewBarcode_3C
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreviewBarcode_3C))
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.btnPrintSticker = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.spQty = New Telerik.WinControls.UI.RadSpinEditor()
        Me.lblPrinterBarcodeActive = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.lblPaperSizeName2 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.btnPrintSticker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrinterBarcodeActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaperSizeName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CrystalReportViewer1
        '
        Me.CrystalReportViewer1.ActiveViewIndex = -1
        Me.CrystalReportViewer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CrystalReportViewer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CrystalReportViewer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CrystalReportViewer1.DisplayStatusBar = False
        Me.CrystalReportViewer1.Location = New System.Drawing.Point(12, 56)
        Me.CrystalReportViewer1.Name = "CrystalReportViewer1"
        Me.CrystalReportViewer1.ShowCloseButton = False
        Me.CrystalReportViewer1.ShowCopyButton = False
        Me.CrystalReportViewer1.ShowGroupTreeButton = False
        Me.CrystalReportViewer1.ShowLogo = False
        Me.CrystalReportViewer1.ShowParameterPanelButton = False
        Me.CrystalReportViewer1.ShowRefreshButton = False
        Me.CrystalReportViewer1.ShowTextSearchButton = False
        Me.CrystalReportViewer1.Size = New System.Drawing.Size(1123, 418)
        Me.CrystalReportViewer1.TabIndex = 0
        Me.CrystalReportViewer1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'btnPrintSticker
        '
        Me.btnPrintSticker.Image = CType(resources.GetObject("btnPrintSticker.Image"), System.Drawing.Image)
        Me.btnPrintSticker.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnPrintSticker.Location = New System.Drawing.Point(259, 11)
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
        Me.RadLabel1.Size = New System.Drawing.Size(125, 21)
        Me.RadLabel1.TabIndex = 2
        Me.RadLabel1.Text = "จำนวนคัดลอก (copy)"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'spQty
        '
        Me.spQty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.spQty.Location = New System.Drawing.Point(143, 27)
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
        Me.lblPrinterBarcodeActive.AutoSize = False
        Me.lblPrinterBarcodeActive.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrinterBarcodeActive.Location = New System.Drawing.Point(547, 11)
        Me.lblPrinterBarcodeActive.Name = "lblPrinterBarcodeActive"
        Me.lblPrinterBarcodeActive.Size = New System.Drawing.Size(305, 21)
        Me.lblPrinterBarcodeActive.TabIndex = 5
        Me.lblPrinterBarcodeActive.Text = "Printer Name1"
        Me.lblPrinterBarcodeActive.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPrinterBarcodeActive.ThemeName = "VisualStudio2012Light"
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Printer Name1"
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPrinterBarcodeActive.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(430, 11)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(83, 21)
        Me.RadLabel4.TabIndex = 6
        Me.RadLabel4.Text = "Printer Name:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel4.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel4.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Printer Name:"
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(430, 30)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(111, 21)
        Me.RadLabel7.TabIndex = 23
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
        Me.lblPaperSizeName2.Location = New System.Drawing.Point(547, 30)
        Me.lblPaperSizeName2.Name = "lblPaperSizeName2"
        Me.lblPaperSizeName2.Size = New System.Drawing.Size(308, 21)
        Me.lblPaperSizeName2.TabIndex = 22
        Me.lblPaperSizeName2.Text = "Paper Size Name"
        Me.lblPaperSizeName2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPaperSizeName2.ThemeName = "VisualStudio2012Light"
        CType(Me.lblPaperSizeName2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Paper Size Name"
        CType(Me.lblPaperSizeName2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblPaperSizeName2.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPreviewBarcode_3C
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1147, 486)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.lblPaperSizeName2)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.lblPrinterBarcodeActive)
        Me.Controls.Add(Me.spQty)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.btnPrintSticker)
        Me.Controls.Add(Me.CrystalReportViewer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPreviewBarcode_3C"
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
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaperSizeName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents btnPrintSticker As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents spQty As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents lblPrinterBarcodeActive As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblPaperSizeName2 As Telerik.WinControls.UI.RadLabel
End Class
