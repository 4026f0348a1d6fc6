Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDashboard
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' disposing is False when called from the finalizer, so managed components are left
            ' alone then. components stays Nothing when no designer component was registered.
            If disposing AndAlso components IsNot Nothing Then
                ' The container holds ContextMenuStrip1, which InitializeComponent created with
                ' Me.components, so disposing the container also disposes the menu.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDashboard))
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn10 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.cmnRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblMessage = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblInventSumSaleValue = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblInventSumQuantity = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.lblInventSumCostUnit = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.lblInventSumSaleToday = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.lblDiscount = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel10 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel5 = New Telerik.WinControls.UI.RadPanel()
        Me.RadWaitingBar1 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.RotatingRingsWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement()
        Me.RadChartView_BestSellersGroup = New Telerik.WinControls.UI.RadChartView()
        Me.RadPanel11 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel6 = New Telerik.WinControls.UI.RadPanel()
        Me.RadWaitingBar2 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.RotatingRingsWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement()
        Me.RadChartView_BestSellersItem = New Telerik.WinControls.UI.RadChartView()
        Me.RadPanel9 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel7 = New Telerik.WinControls.UI.RadPanel()
        Me.RadWaitingBar3 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.RotatingRingsWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement()
        Me.rgvMinimum = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel13 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel8 = New Telerik.WinControls.UI.RadPanel()
        Me.RadWaitingBar4 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.RotatingRingsWaitingBarIndicatorElement4 = New Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement()
        Me.rgvMaximun = New Telerik.WinControls.UI.RadGridView()
        Me.VisualStudio2012DarkTheme1 = New Telerik.WinControls.Themes.VisualStudio2012DarkTheme()
        Me.Office2013DarkTheme1 = New Telerik.WinControls.Themes.Office2013DarkTheme()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.lblMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInventSumSaleValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInventSumQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInventSumCostUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInventSumSaleToday, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiscount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel10.SuspendLayout()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel5.SuspendLayout()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadChartView_BestSellersGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel11.SuspendLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel6.SuspendLayout()
        CType(Me.RadWaitingBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadChartView_BestSellersItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel9.SuspendLayout()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel7.SuspendLayout()
        CType(Me.RadWaitingBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvMinimum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvMinimum.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel13.SuspendLayout()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel8.SuspendLayout()
        CType(Me.RadWaitingBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvMaximun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvMaximun.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmnRefresh})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 26)
        '
        'cmnRefresh
        '
        Me.cmnRefresh.Name = "cmnRefresh"
        Me.cmnRefresh.Size = New System.Drawing.Size(152, 22)
        Me.cmnRefresh.Text = "รีเฟรชข้อมูล"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = False
        Me.lblMessage.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblMessage.Location = New System.Drawing.Point(0, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(1200, 26)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "  คลิกขวาที่หน้าจอเพื่อรีเฟรชข้อมูล"
        Me.lblMessage.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessage.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel1
        '
        Me.RadPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(122, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.lblInventSumSaleValue)
        Me.RadPanel1.Controls.Add(Me.RadLabel9)
        Me.RadPanel1.Location = New System.Drawing.Point(10, 36)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(285, 96)
        Me.RadPanel1.TabIndex = 1
        Me.RadPanel1.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.ForeColor = System.Drawing.Color.White
        Me.RadLabel1.Location = New System.Drawing.Point(8, 6)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(200, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "มูลค่าสินค้าคงเหลือ (ราคาขาย)"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'lblInventSumSaleValue
        '
        Me.lblInventSumSaleValue.AutoSize = False
        Me.lblInventSumSaleValue.BackColor = System.Drawing.Color.Transparent
        Me.lblInventSumSaleValue.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventSumSaleValue.ForeColor = System.Drawing.Color.White
        Me.lblInventSumSaleValue.Location = New System.Drawing.Point(8, 28)
        Me.lblInventSumSaleValue.Name = "lblInventSumSaleValue"
        Me.lblInventSumSaleValue.Size = New System.Drawing.Size(269, 40)
        Me.lblInventSumSaleValue.TabIndex = 1
        Me.lblInventSumSaleValue.Text = "0.00"
        Me.lblInventSumSaleValue.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInventSumSaleValue.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel9
        '
        Me.RadLabel9.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel9.ForeColor = System.Drawing.Color.White
        Me.RadLabel9.Location = New System.Drawing.Point(249, 72)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel9.TabIndex = 2
        Me.RadLabel9.Text = "บาท"
        Me.RadLabel9.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel2
        '
        Me.RadPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(178, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.RadPanel2.Controls.Add(Me.RadLabel2)
        Me.RadPanel2.Controls.Add(Me.lblInventSumQuantity)
        Me.RadPanel2.Location = New System.Drawing.Point(305, 36)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(285, 96)
        Me.RadPanel2.TabIndex = 2
        Me.RadPanel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.ForeColor = System.Drawing.Color.White
        Me.RadLabel2.Location = New System.Drawing.Point(8, 6)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(200, 21)
        Me.RadLabel2.TabIndex = 0
        Me.RadLabel2.Text = "จำนวนสินค้าคงเหลือ"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'lblInventSumQuantity
        '
        Me.lblInventSumQuantity.AutoSize = False
        Me.lblInventSumQuantity.BackColor = System.Drawing.Color.Transparent
        Me.lblInventSumQuantity.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventSumQuantity.ForeColor = System.Drawing.Color.White
        Me.lblInventSumQuantity.Location = New System.Drawing.Point(8, 28)
        Me.lblInventSumQuantity.Name = "lblInventSumQuantity"
        Me.lblInventSumQuantity.Size = New System.Drawing.Size(269, 40)
        Me.lblInventSumQuantity.TabIndex = 1
        Me.lblInventSumQuantity.Text = "0"
        Me.lblInventSumQuantity.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInventSumQuantity.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel3
        '
        Me.RadPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(21, Byte), Integer))
        Me.RadPanel3.Controls.Add(Me.RadLabel3)
        Me.RadPanel3.Controls.Add(Me.lblInventSumCostUnit)
        Me.RadPanel3.Controls.Add(Me.RadLabel10)
        Me.RadPanel3.Location = New System.Drawing.Point(600, 36)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(285, 96)
        Me.RadPanel3.TabIndex = 3
        Me.RadPanel3.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.ForeColor = System.Drawing.Color.White
        Me.RadLabel3.Location = New System.Drawing.Point(8, 6)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(200, 21)
        Me.RadLabel3.TabIndex = 0
        Me.RadLabel3.Text = "มูลค่าสินค้าคงเหลือ (ราคาทุน)"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'lblInventSumCostUnit
        '
        Me.lblInventSumCostUnit.AutoSize = False
        Me.lblInventSumCostUnit.BackColor = System.Drawing.Color.Transparent
        Me.lblInventSumCostUnit.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventSumCostUnit.ForeColor = System.Drawing.Color.White
        Me.lblInventSumCostUnit.Location = New System.Drawing.Point(8, 28)
        Me.lblInventSumCostUnit.Name = "lblInventSumCostUnit"
        Me.lblInventSumCostUnit.Size = New System.Drawing.Size(269, 40)
        Me.lblInventSumCostUnit.TabIndex = 1
        Me.lblInventSumCostUnit.Text = "0.00"
        Me.lblInventSumCostUnit.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInventSumCostUnit.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel10
        '
        Me.RadLabel10.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel10.ForeColor = System.Drawing.Color.White
        Me.RadLabel10.Location = New System.Drawing.Point(249, 72)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel10.TabIndex = 2
        Me.RadLabel10.Text = "บาท"
        Me.RadLabel10.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel4
        '
        Me.RadPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadPanel4.Controls.Add(Me.RadLabel4)
        Me.RadPanel4.Controls.Add(Me.lblInventSumSaleToday)
        Me.RadPanel4.Controls.Add(Me.RadLabel11)
        Me.RadPanel4.Controls.Add(Me.lblDiscount)
        Me.RadPanel4.Location = New System.Drawing.Point(895, 36)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(285, 96)
        Me.RadPanel4.TabIndex = 4
        Me.RadPanel4.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.ForeColor = System.Drawing.Color.White
        Me.RadLabel4.Location = New System.Drawing.Point(8, 6)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(200, 21)
        Me.RadLabel4.TabIndex = 0
        Me.RadLabel4.Text = "ยอดขายวันนี้ (สุทธิ)"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'lblInventSumSaleToday
        '
        Me.lblInventSumSaleToday.AutoSize = False
        Me.lblInventSumSaleToday.BackColor = System.Drawing.Color.Transparent
        Me.lblInventSumSaleToday.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInventSumSaleToday.ForeColor = System.Drawing.Color.White
        Me.lblInventSumSaleToday.Location = New System.Drawing.Point(8, 28)
        Me.lblInventSumSaleToday.Name = "lblInventSumSaleToday"
        Me.lblInventSumSaleToday.Size = New System.Drawing.Size(269, 40)
        Me.lblInventSumSaleToday.TabIndex = 1
        Me.lblInventSumSaleToday.Text = "0.00"
        Me.lblInventSumSaleToday.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblInventSumSaleToday.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel11
        '
        Me.RadLabel11.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel11.ForeColor = System.Drawing.Color.White
        Me.RadLabel11.Location = New System.Drawing.Point(8, 72)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel11.TabIndex = 2
        Me.RadLabel11.Text = "ส่วนลดวันนี้ :"
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        '
        'lblDiscount
        '
        Me.lblDiscount.AutoSize = False
        Me.lblDiscount.BackColor = System.Drawing.Color.Transparent
        Me.lblDiscount.ForeColor = System.Drawing.Color.White
        Me.lblDiscount.Location = New System.Drawing.Point(100, 70)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(177, 20)
        Me.lblDiscount.TabIndex = 3
        Me.lblDiscount.Text = "0.00"
        Me.lblDiscount.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.lblDiscount.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel10
        '
        Me.RadPanel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.RadPanel10.Controls.Add(Me.RadLabel5)
        Me.RadPanel10.Location = New System.Drawing.Point(10, 142)
        Me.RadPanel10.Name = "RadPanel10"
        Me.RadPanel10.Size = New System.Drawing.Size(585, 28)
        Me.RadPanel10.TabIndex = 5
        Me.RadPanel10.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.ForeColor = System.Drawing.Color.White
        Me.RadLabel5.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(585, 28)
        Me.RadLabel5.TabIndex = 0
        Me.RadLabel5.Text = "  สินค้าขายดีตามประเภทสินค้า"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel5
        '
        Me.RadPanel5.Controls.Add(Me.RadWaitingBar1)
        Me.RadPanel5.Controls.Add(Me.RadChartView_BestSellersGroup)
        Me.RadPanel5.Location = New System.Drawing.Point(10, 170)
        Me.RadPanel5.Name = "RadPanel5"
        Me.RadPanel5.Size = New System.Drawing.Size(585, 270)
        Me.RadPanel5.TabIndex = 6
        Me.RadPanel5.ThemeName = "VisualStudio2012Light"
        '
        'RadWaitingBar1
        '
        Me.RadWaitingBar1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RadWaitingBar1.Location = New System.Drawing.Point(262, 105)
        Me.RadWaitingBar1.Name = "RadWaitingBar1"
        Me.RadWaitingBar1.Size = New System.Drawing.Size(60, 60)
        Me.RadWaitingBar1.TabIndex = 1
        Me.RadWaitingBar1.TabStop = False
        Me.RadWaitingBar1.Text = "RadWaitingBar1"
        Me.RadWaitingBar1.ThemeName = "VisualStudio2012Light"
        Me.RadWaitingBar1.WaitingIndicators.Add(Me.RotatingRingsWaitingBarIndicatorElement1)
        Me.RadWaitingBar1.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.RotatingRings
        '
        'RotatingRingsWaitingBarIndicatorElement1
        '
        Me.RotatingRingsWaitingBarIndicatorElement1.Name = "RotatingRingsWaitingBarIndicatorElement1"
        '
        'RadChartView_BestSellersGroup
        '
        Me.RadChartView_BestSellersGroup.AreaType = Telerik.WinControls.UI.ChartAreaType.Pie
        Me.RadChartView_BestSellersGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadChartView_BestSellersGroup.Location = New System.Drawing.Point(0, 0)
        Me.RadChartView_BestSellersGroup.Name = "RadChartView_BestSellersGroup"
        Me.RadChartView_BestSellersGroup.Size = New System.Drawing.Size(585, 270)
        Me.RadChartView_BestSellersGroup.TabIndex = 0
        Me.RadChartView_BestSellersGroup.Text = "RadChartView_BestSellersGroup"
        Me.RadChartView_BestSellersGroup.ThemeName = "VisualStudio2012Light"
        Me.RadChartView_BestSellersGroup.Title = "สินค้าขายดีตามประเภทสินค้า"
        '
        'RadPanel11
        '
        Me.RadPanel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.RadPanel11.Controls.Add(Me.RadLabel6)
        Me.RadPanel11.Location = New System.Drawing.Point(605, 142)
        Me.RadPanel11.Name = "RadPanel11"
        Me.RadPanel11.Size = New System.Drawing.Size(585, 28)
        Me.RadPanel11.TabIndex = 7
        Me.RadPanel11.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.ForeColor = System.Drawing.Color.White
        Me.RadLabel6.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(585, 28)
        Me.RadLabel6.TabIndex = 0
        Me.RadLabel6.Text = "  สินค้าขายดี 10 อันดับ"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel6
        '
        Me.RadPanel6.Controls.Add(Me.RadWaitingBar2)
        Me.RadPanel6.Controls.Add(Me.RadChartView_BestSellersItem)
        Me.RadPanel6.Location = New System.Drawing.Point(605, 170)
        Me.RadPanel6.Name = "RadPanel6"
        Me.RadPanel6.Size = New System.Drawing.Size(585, 270)
        Me.RadPanel6.TabIndex = 8
        Me.RadPanel6.ThemeName = "VisualStudio2012Light"
        '
        'RadWaitingBar2
        '
        Me.RadWaitingBar2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RadWaitingBar2.Location = New System.Drawing.Point(262, 105)
        Me.RadWaitingBar2.Name = "RadWaitingBar2"
        Me.RadWaitingBar2.Size = New System.Drawing.Size(60, 60)
        Me.RadWaitingBar2.TabIndex = 1
        Me.RadWaitingBar2.TabStop = False
        Me.RadWaitingBar2.Text = "RadWaitingBar2"
        Me.RadWaitingBar2.ThemeName = "VisualStudio2012Light"
        Me.RadWaitingBar2.WaitingIndicators.Add(Me.RotatingRingsWaitingBarIndicatorElement2)
        Me.RadWaitingBar2.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.RotatingRings
        '
        'RotatingRingsWaitingBarIndicatorElement2
        '
        Me.RotatingRingsWaitingBarIndicatorElement2.Name = "RotatingRingsWaitingBarIndicatorElement2"
        '
        'RadChartView_BestSellersItem
        '
        Me.RadChartView_BestSellersItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadChartView_BestSellersItem.Location = New System.Drawing.Point(0, 0)
        Me.RadChartView_BestSellersItem.Name = "RadChartView_BestSellersItem"
        Me.RadChartView_BestSellersItem.Size = New System.Drawing.Size(585, 270)
        Me.RadChartView_BestSellersItem.TabIndex = 0
        Me.RadChartView_BestSellersItem.Text = "RadChartView_BestSellersItem"
        Me.RadChartView_BestSellersItem.ThemeName = "VisualStudio2012Light"
        Me.RadChartView_BestSellersItem.Title = "สินค้าขายดี 10 อันดับ"
        '
        'RadPanel9
        '
        Me.RadPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.RadPanel9.Controls.Add(Me.RadLabel13)
        Me.RadPanel9.Location = New System.Drawing.Point(10, 450)
        Me.RadPanel9.Name = "RadPanel9"
        Me.RadPanel9.Size = New System.Drawing.Size(585, 28)
        Me.RadPanel9.TabIndex = 9
        Me.RadPanel9.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel13
        '
        Me.RadLabel13.AutoSize = False
        Me.RadLabel13.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.ForeColor = System.Drawing.Color.White
        Me.RadLabel13.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(585, 28)
        Me.RadLabel13.TabIndex = 0
        Me.RadLabel13.Text = "  สินค้าต่ำกว่าจำนวนขั้นต่ำ (Minimum Stock)"
        Me.RadLabel13.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel13.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel7
        '
        Me.RadPanel7.Controls.Add(Me.RadWaitingBar3)
        Me.RadPanel7.Controls.Add(Me.rgvMinimum)
        Me.RadPanel7.Location = New System.Drawing.Point(10, 478)
        Me.RadPanel7.Name = "RadPanel7"
        Me.RadPanel7.Size = New System.Drawing.Size(585, 252)
        Me.RadPanel7.TabIndex = 10
        Me.RadPanel7.ThemeName = "VisualStudio2012Light"
        '
        'RadWaitingBar3
        '
        Me.RadWaitingBar3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RadWaitingBar3.Location = New System.Drawing.Point(262, 96)
        Me.RadWaitingBar3.Name = "RadWaitingBar3"
        Me.RadWaitingBar3.Size = New System.Drawing.Size(60, 60)
        Me.RadWaitingBar3.TabIndex = 1
        Me.RadWaitingBar3.TabStop = False
        Me.RadWaitingBar3.Text = "RadWaitingBar3"
        Me.RadWaitingBar3.ThemeName = "VisualStudio2012Light"
        Me.RadWaitingBar3.WaitingIndicators.Add(Me.RotatingRingsWaitingBarIndicatorElement3)
        Me.RadWaitingBar3.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.RotatingRings
        '
        'RotatingRingsWaitingBarIndicatorElement3
        '
        Me.RotatingRingsWaitingBarIndicatorElement3.Name = "RotatingRingsWaitingBarIndicatorElement3"
        '
        'rgvMinimum
        '
        Me.rgvMinimum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgvMinimum.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.rgvMinimum.Location = New System.Drawing.Point(0, 0)
        '
        'rgvMinimum
        '
        Me.rgvMinimum.MasterTemplate.AllowAddNewRow = False
        Me.rgvMinimum.MasterTemplate.AllowDeleteRow = False
        Me.rgvMinimum.MasterTemplate.AutoGenerateColumns = False
        GridViewCommandColumn1.DefaultText = "แก้ไข"
        GridViewCommandColumn1.HeaderText = "สินค้า"
        GridViewCommandColumn1.Name = "Item"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 55
        GridViewTextBoxColumn1.FieldName = "ItemCode"
        GridViewTextBoxColumn1.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn1.Name = "ItemCode"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 110
        GridViewTextBoxColumn2.FieldName = "Barcode"
        GridViewTextBoxColumn2.HeaderText = "บาร์โค้ด"
        GridViewTextBoxColumn2.Name = "Barcode"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 110
        GridViewTextBoxColumn3.FieldName = "ItemDescription"
        GridViewTextBoxColumn3.HeaderText = "รายละเอียดสินค้า"
        GridViewTextBoxColumn3.Name = "ItemDescription"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 200
        GridViewDecimalColumn1.FieldName = "Quantity"
        GridViewDecimalColumn1.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn1.HeaderText = "คงเหลือ"
        GridViewDecimalColumn1.Name = "Quantity"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn1.Width = 80
        GridViewDecimalColumn2.FieldName = "MinStock"
        GridViewDecimalColumn2.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn2.HeaderText = "ขั้นต่ำ"
        GridViewDecimalColumn2.Name = "MinStock"
        GridViewDecimalColumn2.ReadOnly = True
        GridViewDecimalColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn2.Width = 70
        GridViewDecimalColumn3.FieldName = "MaxStock"
        GridViewDecimalColumn3.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn3.HeaderText = "สูงสุด"
        GridViewDecimalColumn3.Name = "MaxStock"
        GridViewDecimalColumn3.ReadOnly = True
        GridViewDecimalColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn3.Width = 70
        GridViewTextBoxColumn4.FieldName = "UnitCode"
        GridViewTextBoxColumn4.HeaderText = "หน่วยนับ"
        GridViewTextBoxColumn4.Name = "UnitCode"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 70
        GridViewTextBoxColumn5.FieldName = "ItemGroupName"
        GridViewTextBoxColumn5.HeaderText = "ประเภทสินค้า"
        GridViewTextBoxColumn5.Name = "ItemGroupName"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 150
        GridViewDecimalColumn4.FieldName = "UnitCost"
        GridViewDecimalColumn4.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn4.HeaderText = "ต้นทุน/หน่วย"
        GridViewDecimalColumn4.Name = "UnitCost"
        GridViewDecimalColumn4.ReadOnly = True
        GridViewDecimalColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn4.Width = 90
        GridViewDecimalColumn5.FieldName = "UnitPrice"
        GridViewDecimalColumn5.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn5.HeaderText = "ราคาขาย/หน่วย"
        GridViewDecimalColumn5.Name = "UnitPrice"
        GridViewDecimalColumn5.ReadOnly = True
        GridViewDecimalColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn5.Width = 95
        Me.rgvMinimum.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDecimalColumn4, GridViewDecimalColumn5})
        Me.rgvMinimum.MasterTemplate.EnableGrouping = False
        Me.rgvMinimum.Name = "rgvMinimum"
        Me.rgvMinimum.Size = New System.Drawing.Size(585, 252)
        Me.rgvMinimum.TabIndex = 0
        Me.rgvMinimum.Text = "rgvMinimum"
        Me.rgvMinimum.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel13
        '
        Me.RadPanel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.RadPanel13.Controls.Add(Me.RadLabel8)
        Me.RadPanel13.Location = New System.Drawing.Point(605, 450)
        Me.RadPanel13.Name = "RadPanel13"
        Me.RadPanel13.Size = New System.Drawing.Size(585, 28)
        Me.RadPanel13.TabIndex = 11
        Me.RadPanel13.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel8
        '
        Me.RadLabel8.AutoSize = False
        Me.RadLabel8.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.ForeColor = System.Drawing.Color.White
        Me.RadLabel8.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(585, 28)
        Me.RadLabel8.TabIndex = 0
        Me.RadLabel8.Text = "  สินค้าเกินจำนวนสูงสุด (Maximum Stock)"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel8.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel8
        '
        Me.RadPanel8.Controls.Add(Me.RadWaitingBar4)
        Me.RadPanel8.Controls.Add(Me.rgvMaximun)
        Me.RadPanel8.Location = New System.Drawing.Point(605, 478)
        Me.RadPanel8.Name = "RadPanel8"
        Me.RadPanel8.Size = New System.Drawing.Size(585, 252)
        Me.RadPanel8.TabIndex = 12
        Me.RadPanel8.ThemeName = "VisualStudio2012Light"
        '
        'RadWaitingBar4
        '
        Me.RadWaitingBar4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.RadWaitingBar4.Location = New System.Drawing.Point(262, 96)
        Me.RadWaitingBar4.Name = "RadWaitingBar4"
        Me.RadWaitingBar4.Size = New System.Drawing.Size(60, 60)
        Me.RadWaitingBar4.TabIndex = 1
        Me.RadWaitingBar4.TabStop = False
        Me.RadWaitingBar4.Text = "RadWaitingBar4"
        Me.RadWaitingBar4.ThemeName = "VisualStudio2012Light"
        Me.RadWaitingBar4.WaitingIndicators.Add(Me.RotatingRingsWaitingBarIndicatorElement4)
        Me.RadWaitingBar4.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.RotatingRings
        '
        'RotatingRingsWaitingBarIndicatorElement4
        '
        Me.RotatingRingsWaitingBarIndicatorElement4.Name = "RotatingRingsWaitingBarIndicatorElement4"
        '
        'rgvMaximun
        '
        Me.rgvMaximun.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgvMaximun.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.rgvMaximun.Location = New System.Drawing.Point(0, 0)
        '
        'rgvMaximun
        '
        Me.rgvMaximun.MasterTemplate.AllowAddNewRow = False
        Me.rgvMaximun.MasterTemplate.AllowDeleteRow = False
        Me.rgvMaximun.MasterTemplate.AutoGenerateColumns = False
        GridViewCommandColumn2.DefaultText = "แก้ไข"
        GridViewCommandColumn2.HeaderText = "สินค้า"
        GridViewCommandColumn2.Name = "Item"
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 55
        GridViewTextBoxColumn6.FieldName = "ItemCode"
        GridViewTextBoxColumn6.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn6.Name = "ItemCode"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.Width = 110
        GridViewTextBoxColumn7.FieldName = "Barcode"
        GridViewTextBoxColumn7.HeaderText = "บาร์โค้ด"
        GridViewTextBoxColumn7.Name = "Barcode"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.Width = 110
        GridViewTextBoxColumn8.FieldName = "ItemDescription"
        GridViewTextBoxColumn8.HeaderText = "รายละเอียดสินค้า"
        GridViewTextBoxColumn8.Name = "ItemDescription"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.Width = 200
        GridViewDecimalColumn6.FieldName = "Quantity"
        GridViewDecimalColumn6.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn6.HeaderText = "คงเหลือ"
        GridViewDecimalColumn6.Name = "Quantity"
        GridViewDecimalColumn6.ReadOnly = True
        GridViewDecimalColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn6.Width = 80
        GridViewDecimalColumn7.FieldName = "MinStock"
        GridViewDecimalColumn7.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn7.HeaderText = "ขั้นต่ำ"
        GridViewDecimalColumn7.Name = "MinStock"
        GridViewDecimalColumn7.ReadOnly = True
        GridViewDecimalColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn7.Width = 70
        GridViewDecimalColumn8.FieldName = "MaxStock"
        GridViewDecimalColumn8.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn8.HeaderText = "สูงสุด"
        GridViewDecimalColumn8.Name = "MaxStock"
        GridViewDecimalColumn8.ReadOnly = True
        GridViewDecimalColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn8.Width = 70
        GridViewTextBoxColumn9.FieldName = "UnitCode"
        GridViewTextBoxColumn9.HeaderText = "หน่วยนับ"
        GridViewTextBoxColumn9.Name = "UnitCode"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.Width = 70
        GridViewTextBoxColumn10.FieldName = "ItemGroupName"
        GridViewTextBoxColumn10.HeaderText = "ประเภทสินค้า"
        GridViewTextBoxColumn10.Name = "ItemGroupName"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.Width = 150
        GridViewDecimalColumn9.FieldName = "UnitCost"
        GridViewDecimalColumn9.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn9.HeaderText = "ต้นทุน/หน่วย"
        GridViewDecimalColumn9.Name = "UnitCost"
        GridViewDecimalColumn9.ReadOnly = True
        GridViewDecimalColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn9.Width = 90
        GridViewDecimalColumn10.FieldName = "UnitPrice"
        GridViewDecimalColumn10.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn10.HeaderText = "ราคาขาย/หน่วย"
        GridViewDecimalColumn10.Name = "UnitPrice"
        GridViewDecimalColumn10.ReadOnly = True
        GridViewDecimalColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewDecimalColumn10.Width = 95
        Me.rgvMaximun.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn2, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewDecimalColumn6, GridViewDecimalColumn7, GridViewDecimalColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewDecimalColumn9, GridViewDecimalColumn10})
        Me.rgvMaximun.MasterTemplate.EnableGrouping = False
        Me.rgvMaximun.Name = "rgvMaximun"
        Me.rgvMaximun.Size = New System.Drawing.Size(585, 252)
        Me.rgvMaximun.TabIndex = 0
        Me.rgvMaximun.Text = "rgvMaximun"
        Me.rgvMaximun.ThemeName = "VisualStudio2012Light"
        '
        'FrmDashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1200, 740)
        Me.ContextMenuStrip = Me.ContextMenuStrip1
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.RadPanel2)
        Me.Controls.Add(Me.RadPanel3)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.RadPanel10)
        Me.Controls.Add(Me.RadPanel5)
        Me.Controls.Add(Me.RadPanel11)
        Me.Controls.Add(Me.RadPanel6)
        Me.Controls.Add(Me.RadPanel9)
        Me.Controls.Add(Me.RadPanel7)
        Me.Controls.Add(Me.RadPanel13)
        Me.Controls.Add(Me.RadPanel8)
        Me.Controls.Add(Me.lblMessage)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmDashboard"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "หน้าหลัก (Dashboard)"
        Me.ThemeName = "VisualStudio2012Light"
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.lblMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInventSumSaleValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInventSumQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInventSumCostUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInventSumSaleToday, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiscount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel10.ResumeLayout(False)
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel5.ResumeLayout(False)
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadChartView_BestSellersGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel11.ResumeLayout(False)
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel6.ResumeLayout(False)
        CType(Me.RadWaitingBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadChartView_BestSellersItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel9.ResumeLayout(False)
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel7.ResumeLayout(False)
        CType(Me.RadWaitingBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvMinimum.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvMinimum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel13.ResumeLayout(False)
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel8.ResumeLayout(False)
        CType(Me.RadWaitingBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvMaximun.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvMaximun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' The WithEvents fields let Handles clauses attach to these controls. RadPanel1 to RadPanel4
    ''' are the four summary tiles at y=36. Each is 285 wide with a 10 pixel gap, so they start at x
    ''' = 10, 305, 600 and 895.
    ''' </summary>
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel5 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel6 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel7 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel8 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' These four labels start at "0" or "0.00" from the designer. RunWorkerCompleted overwrites
    ''' them with the sums once the worker succeeds.
    ''' </summary>
    Friend WithEvents lblInventSumSaleValue As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblInventSumQuantity As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblInventSumCostUnit As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblInventSumSaleToday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscount As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' This chart's AreaType is Pie. Its series are cleared and rebuilt from
    ''' m_piedata_seller_itemgroup on each completed load.
    ''' </summary>
    Friend WithEvents RadChartView_BestSellersGroup As Telerik.WinControls.UI.RadChartView
    Friend WithEvents RadPanel9 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    ''' <summary>
    ''' AutoGenerateColumns is False, so only the designed columns appear. Each column's FieldName
    ''' must match a property of the objects in m_list_minimun, or that column shows empty cells.
    ''' </summary>
    Friend WithEvents rgvMinimum As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPanel10 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel11 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    ''' <summary>
    ''' This is the only item in ContextMenuStrip1. That menu is assigned as the form's
    ''' ContextMenuStrip, so a right-click on the form background opens it.
    ''' </summary>
    Friend WithEvents cmnRefresh As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each waiting bar is added to its panel before the docked chart or grid, which puts it in
    ''' front of that control. With Anchor None it keeps its centred spot, for example (585-60)/2 =
    ''' 262 and (270-60)/2 = 105.
    ''' </summary>
    Friend WithEvents RadWaitingBar1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement1 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents RadWaitingBar2 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement2 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents RadWaitingBar3 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement3 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents RadWaitingBar4 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement4 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents lblMessage As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel13 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012DarkTheme1 As Telerik.WinControls.Themes.VisualStudio2012DarkTheme
    Friend WithEvents Office2013DarkTheme1 As Telerik.WinControls.Themes.Office2013DarkTheme
    ''' <summary>
    ''' This grid has the same eleven columns as rgvMinimum and is bound to m_list_maximum.
    ''' </summary>
    Friend WithEvents rgvMaximun As Telerik.WinControls.UI.RadGridView
    ''' <summary>
    ''' Every control sets ThemeName "VisualStudio2012Light", and that name is registered by this
    ''' theme component.
    ''' </summary>
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    ''' <summary>
    ''' This chart keeps the default area type rather than Pie. It is filled by
    ''' LoadChartBestSeller_Item from m_piedata_seller_item.
    ''' </summary>
    Friend WithEvents RadChartView_BestSellersItem As Telerik.WinControls.UI.RadChartView

    ''' <summary>
    ''' An Entity Framework context is not thread-safe. The worker and the UI thread must not query
    ''' it at the same time.
    ''' </summary>
    Private m_context As DataEntities
    ''' <summary>
    ''' DoWork runs on a thread-pool thread. Controls on this form may only be touched from
    ''' ProgressChanged or RunWorkerCompleted, which return to the UI thread.
    ''' </summary>
    Private bw As System.ComponentModel.BackgroundWorker


    'Summary ==============================================================================
    Private m_sum_invent_quantity As Nullable(Of Decimal)   'Quantity
    ''' <summary>
    ''' The worker fills these nullable totals. A Nothing value appears as 0 on screen because
    ''' RunWorkerCompleted reads them through GetValueOrDefault(0).
    ''' </summary>
    Private m_sum_invent_saleValue As Nullable(Of Decimal)  'sale value
    Private m_sum_invnet_cost As Nullable(Of Decimal)   'cost unit
    Private m_sum_invent_SaleToday As Nullable(Of Decimal)  'sale today
    Private m_sum_invent_discount As Nullable(Of Decimal)   'discount
    '====================================================================================

    'Alert Items Minimum/Maximum =======================================================
    Private m_list_minimun As List(Of DashboadItemMinimun)
    ''' <summary>
    ''' These lists are built on the worker thread. They are bound as grid DataSource only after
    ''' RunWorkerCompleted returns to the UI thread.
    ''' </summary>
    Private m_list_maximum As List(Of DashboardItemMaximum)
    '====================================================================================

    'Item by group Chart ================================================================
    Private m_piedata_seller_itemgroup As List(Of KeyValuePair(Of Double, Object))
    ''' <summary>
    ''' The Double key carries the numeric amount for a slice or bar, and the Object value carries
    ''' its label data.
    ''' </summary>
    Private m_piedata_seller_item As List(Of KeyValuePair(Of Double, Object))
    'item daily =========================================================================
    Private m_list_received As List(Of tbl_trx_Receive)
    Private m_list_issued As List(Of tbl_trx_Issue)
    Private m_chart_DateTransaction As List(Of DateTime)
    ''' <summary>
    ''' Each pair links a transaction date to a decimal amount for that date.
    ''' </summary>
    Private m_chart_IssuedTransaction As List(Of KeyValuePair(Of DateTime, Decimal))
    Private m_chart_ReceivedTransaction As List(Of KeyValuePair(Of DateTime, Decimal))

    'Const =========================================
    Private m_prefix_BTH As String
    Private m_const_lastBestSellerDay As Integer
    Private m_const_lastTransactionDay As Integer
    Private m_itemdescription_length As Integer
    '================================================

    'Context ====== Dashboard routine ===============
    Private m_items As IQueryable(Of tbl_mas_items)
    ''' <summary>
    ''' These are deferred IQueryable queries bound to m_context. They run only when enumerated, so
    ''' they must be used during the same DoWork that created them.
    ''' </summary>
    Private m_inventories As IQueryable(Of tbl_trx_Inventory)
    Private m_issues As IQueryable(Of tbl_trx_Issue)
    Private m_receives As IQueryable(Of tbl_trx_Receive)
    Private horizontalAxis As CategoricalAxis
    Private verticalAcix As LinearAxis
    Private m_Series1 As AreaSeries
    Private m_Series2 As LineSeries

    ''' <summary>
    ''' These colors are kept as fields so both series can be styled the same way each time the
    ''' chart is rebuilt.
    ''' </summary>
    Private m_const_series1_color As Color
    Private m_const_series2_color As Color

    ''' <summary>
    ''' The constants are set before init() and before the worker starts, because the worker's
    ''' queries read them.
    ''' </summary>
    Private Sub FrmDashboard_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Offsets are added to today: -30 looks back thirty days, -6 gives seven dates.
            m_const_lastBestSellerDay = -30
            m_const_lastTransactionDay = -6
            m_itemdescription_length = 20
            ' This prefix goes only on today's sales and discount. The other three totals show the
            ' plain number.
            m_prefix_BTH = "฿ "
            ' These colours match the RadPanel1 background (0,122,204) and the RadPanel3
            ' background (238,83,21).
            m_const_series1_color = Color.FromArgb(0, 122, 204)
            m_const_series2_color = Color.FromArgb(238, 83, 21)

            ' init() runs before the IsBusy check on the next line, which dereferences bw.
            Call init()

            ' RunWorkerAsync throws if the worker is already running, so the IsBusy check prevents
            ' a second start. StartWaiting comes first so the spinners are visible during the
            ' load.
            If bw.IsBusy <> True Then
                Call StartWaiting()
                bw.RunWorkerAsync()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub bw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' A fresh context each run, so a refresh reads what other screens saved since the last one.
            m_context = New DataEntities
            ' The warehouse code is copied to a local string, so each Where lambda captures a
            ' plain value that Entity Framework can send as a query parameter.
            Dim whouseCode As String = g_current_warehouse.WhouseCode

            ' The item master is not filtered by warehouse. Only inventory, issue and receive rows
            ' are limited to whouseCode.
            m_items = m_context.tbl_mas_items
            m_inventories = m_context.tbl_trx_Inventory.Where(Function(element) element.WhouseCode = whouseCode)
            m_issues = m_context.tbl_trx_Issue.Where(Function(element) element.WhouseCode = whouseCode)
            m_receives = m_context.tbl_trx_Receive.Where(Function(element) element.WhouseCode = whouseCode)

            ' These calls rely on the four queries assigned just above, so they must stay after
            ' them.
            Call sum_invent()
            Call get_item_minimum()
            Call get_item_maximum()
            m_piedata_seller_itemgroup = getPieDataBestSeller_ItemGroup()
            m_piedata_seller_item = getPieDataBestSeller_Item()
            Call load_list_received()
            Call load_list_issued()
            Call getLastTransaction_Date()
        Catch ex As Exception
            ' The exception leaves DoWork, and BackgroundWorker hands it to RunWorkerCompleted as
            ' e.Error instead of crashing the thread-pool thread.
            Throw ex
        End Try
    End Sub

    Private Sub bw_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            ' StopWaiting runs before the error check, so the spinners stop whether the load
            ' succeeded or failed.
            Call StopWaiting()
            If e.Error IsNot Nothing Then
                ' On failure the method exits early. The labels, grids and charts keep whatever
                ' they showed before this load.
                MessageBox.Show(e.Error.Message & vbCrLf & "โหลดข้อมูลหน้าหลักไม่สำเร็จ!", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' Quantity drops trailing zeros while money keeps two decimals. For example, 1234.5
            ' shows as "1,234.5" here and as "1,234.50" in the value labels below.
            lblInventSumQuantity.Text = m_sum_invent_quantity.GetValueOrDefault(0).ToString("#,##0.##")
            lblInventSumSaleValue.Text = m_sum_invent_saleValue.GetValueOrDefault(0).ToString("#,##0.00")
            lblInventSumCostUnit.Text = m_sum_invnet_cost.GetValueOrDefault(0).ToString("#,##0.00")
            ' For example, a sales total of 250 is shown as "฿ 250.00".
            lblInventSumSaleToday.Text = m_prefix_BTH & m_sum_invent_SaleToday.GetValueOrDefault(0).ToString("#,##0.00")
            lblDiscount.Text = m_prefix_BTH & m_sum_invent_discount.GetValueOrDefault(0).ToString("#,##0.00")

            ' Assigning the freshly built lists replaces all rows left from an earlier refresh.
            rgvMinimum.DataSource = m_list_minimun
            rgvMaximun.DataSource = m_list_maximum

            ' LoadPieBestSeller_ItemGroup adds its series without clearing, so a refresh drops the old pie first.
            RadChartView_BestSellersGroup.Series.Clear()
            Call LoadPieBestSeller_ItemGroup()
            Call LoadChartBestSeller_Item()
        Catch ex As Exception
            ' Any error while filling the controls is reported here, so the event handler never
            ' throws back into the BackgroundWorker.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
