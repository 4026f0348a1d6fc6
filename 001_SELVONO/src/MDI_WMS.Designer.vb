<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDI_WMS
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI_WMS))
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem10 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem11 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem12 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem13 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem14 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem15 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem16 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem17 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem18 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem19 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem20 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem21 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem22 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem23 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem24 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem25 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem26 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem27 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem28 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem29 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageListTask = New System.Windows.Forms.ImageList(Me.components)
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCurrentWarhouse = New Telerik.WinControls.UI.RadLabel()
        Me.btnLogout = New Telerik.WinControls.UI.RadButton()
        Me.RadDockMain = New Telerik.WinControls.UI.Docking.RadDock()
        Me.ToolTabStrip2 = New Telerik.WinControls.UI.Docking.ToolTabStrip()
        Me.ToolWindowFunction = New Telerik.WinControls.UI.Docking.ToolWindow()
        Me.radPageViewMainMenu = New Telerik.WinControls.UI.RadPageView()
        Me.menuMaster = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadListControlMaster = New Telerik.WinControls.UI.RadListControl()
        Me.menuTask = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadListControlTask = New Telerik.WinControls.UI.RadListControl()
        Me.menuOption = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadListControlOption = New Telerik.WinControls.UI.RadListControl()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.DocumentContainer1 = New Telerik.WinControls.UI.Docking.DocumentContainer()
        Me.DocumentTabStrip1 = New Telerik.WinControls.UI.Docking.DocumentTabStrip()
        Me.ToolTabStrip1 = New Telerik.WinControls.UI.Docking.ToolTabStrip()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.ผู้ใช้งาน = New Telerik.WinControls.UI.RadLabelElement()
        Me.Rle_Name = New Telerik.WinControls.UI.RadLabelElement()
        Me.split1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement2 = New Telerik.WinControls.UI.RadLabelElement()
        Me.lblCurrentEdition = New Telerik.WinControls.UI.RadLabelElement()
        Me.split2 = New Telerik.WinControls.UI.RadLabelElement()
        Me.ตำแหน่งฐานข้อมูล = New Telerik.WinControls.UI.RadLabelElement()
        Me.lblCurrentDatbasePath = New Telerik.WinControls.UI.RadLabelElement()
        Me.split3 = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement4 = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadWaitingBarElement1 = New Telerik.WinControls.UI.RadWaitingBarElement()
        Me.RadButtonElement1 = New Telerik.WinControls.UI.RadButtonElement()
        Me.object_ef34b60c_7e89_48d6_8cf4_1e7fc3bb4786 = New Telerik.WinControls.RootRadElement()
        Me.VisualStudio2012DarkTheme1 = New Telerik.WinControls.Themes.VisualStudio2012DarkTheme()
        Me.Office2013DarkTheme1 = New Telerik.WinControls.Themes.Office2013DarkTheme()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentWarhouse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLogout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDockMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadDockMain.SuspendLayout()
        CType(Me.ToolTabStrip2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolTabStrip2.SuspendLayout()
        Me.ToolWindowFunction.SuspendLayout()
        CType(Me.radPageViewMainMenu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.radPageViewMainMenu.SuspendLayout()
        Me.menuMaster.SuspendLayout()
        CType(Me.RadListControlMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuTask.SuspendLayout()
        CType(Me.RadListControlTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.menuOption.SuspendLayout()
        CType(Me.RadListControlOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.DocumentContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocumentContainer1.SuspendLayout()
        CType(Me.DocumentTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ToolTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageListTask
        '
        Me.ImageListTask.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageListTask.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImageListTask.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadPanel1
        '
        Me.RadPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(45, Byte), Integer), CType(CType(45, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.RadPanel1.Controls.Add(Me.PictureBox1)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.lblCurrentWarhouse)
        Me.RadPanel1.Controls.Add(Me.btnLogout)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1280, 56)
        Me.RadPanel1.TabIndex = 1
        Me.RadPanel1.ThemeName = "VisualStudio2012Dark"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.ForeColor = System.Drawing.Color.White
        Me.RadLabel3.Location = New System.Drawing.Point(62, 4)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(226, 29)
        Me.RadLabel3.TabIndex = 1
        Me.RadLabel3.Text = "ระบบบริหารสต๊อกสินค้า"
        Me.RadLabel3.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel2
        '
        Me.RadLabel2.ForeColor = System.Drawing.Color.Silver
        Me.RadLabel2.Location = New System.Drawing.Point(64, 34)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(176, 18)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "Warehouse Management System"
        Me.RadLabel2.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel1
        '
        Me.RadLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel1.ForeColor = System.Drawing.Color.White
        Me.RadLabel1.Location = New System.Drawing.Point(780, 19)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(100, 18)
        Me.RadLabel1.TabIndex = 3
        Me.RadLabel1.Text = "คลังสินค้าปัจจุบัน :"
        Me.RadLabel1.ThemeName = "VisualStudio2012Dark"
        '
        'lblCurrentWarhouse
        '
        Me.lblCurrentWarhouse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentWarhouse.AutoSize = False
        Me.lblCurrentWarhouse.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentWarhouse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.lblCurrentWarhouse.Location = New System.Drawing.Point(886, 14)
        Me.lblCurrentWarhouse.Name = "lblCurrentWarhouse"
        Me.lblCurrentWarhouse.Size = New System.Drawing.Size(258, 28)
        Me.lblCurrentWarhouse.TabIndex = 4
        Me.lblCurrentWarhouse.Text = "(WH01) คลังสินค้า"
        Me.lblCurrentWarhouse.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentWarhouse.ThemeName = "VisualStudio2012Dark"
        '
        'btnLogout
        '
        Me.btnLogout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogout.Location = New System.Drawing.Point(1150, 12)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(120, 32)
        Me.btnLogout.TabIndex = 5
        Me.btnLogout.Text = "ออกจากระบบ"
        Me.btnLogout.ThemeName = "VisualStudio2012Light"
        Me.ToolTip.SetToolTip(Me.btnLogout, "ออกจากระบบ และกลับไปหน้าเข้าสู่ระบบ")
        '
        'RadDockMain
        '
        Me.RadDockMain.ActiveWindow = Me.ToolWindowFunction
        Me.RadDockMain.AutoDetectMdiChildren = True
        Me.RadDockMain.Controls.Add(Me.ToolTabStrip2)
        Me.RadDockMain.Controls.Add(Me.RadSplitContainer1)
        Me.RadDockMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadDockMain.Location = New System.Drawing.Point(0, 56)
        Me.RadDockMain.MainDocumentContainer = Me.DocumentContainer1
        Me.RadDockMain.Name = "RadDockMain"
        Me.RadDockMain.Size = New System.Drawing.Size(1280, 678)
        Me.RadDockMain.TabIndex = 0
        Me.RadDockMain.TabStop = False
        Me.RadDockMain.Text = "RadDockMain"
        Me.RadDockMain.ThemeName = "VisualStudio2012Light"
        '
        'ToolTabStrip2
        '
        Me.ToolTabStrip2.Controls.Add(Me.ToolWindowFunction)
        Me.ToolTabStrip2.Location = New System.Drawing.Point(5, 5)
        Me.ToolTabStrip2.Name = "ToolTabStrip2"
        Me.ToolTabStrip2.SelectedIndex = 0
        Me.ToolTabStrip2.Size = New System.Drawing.Size(250, 668)
        Me.ToolTabStrip2.SizeInfo.AbsoluteSize = New System.Drawing.Size(250, 200)
        Me.ToolTabStrip2.TabIndex = 0
        Me.ToolTabStrip2.TabStop = False
        Me.ToolTabStrip2.ThemeName = "VisualStudio2012Light"
        '
        'ToolWindowFunction
        '
        Me.ToolWindowFunction.Caption = Nothing
        Me.ToolWindowFunction.Controls.Add(Me.radPageViewMainMenu)
        Me.ToolWindowFunction.Location = New System.Drawing.Point(1, 24)
        Me.ToolWindowFunction.Name = "ToolWindowFunction"
        Me.ToolWindowFunction.Size = New System.Drawing.Size(248, 642)
        Me.ToolWindowFunction.Text = "เมนูหลัก"
        '
        'radPageViewMainMenu
        '
        Me.radPageViewMainMenu.Controls.Add(Me.menuMaster)
        Me.radPageViewMainMenu.Controls.Add(Me.menuTask)
        Me.radPageViewMainMenu.Controls.Add(Me.menuOption)
        Me.radPageViewMainMenu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.radPageViewMainMenu.Location = New System.Drawing.Point(0, 0)
        Me.radPageViewMainMenu.Name = "radPageViewMainMenu"
        Me.radPageViewMainMenu.SelectedPage = Me.menuTask
        Me.radPageViewMainMenu.Size = New System.Drawing.Size(248, 642)
        Me.radPageViewMainMenu.TabIndex = 0
        Me.radPageViewMainMenu.ThemeName = "VisualStudio2012Light"
        '
        'menuMaster
        '
        Me.menuMaster.Controls.Add(Me.RadListControlMaster)
        Me.menuMaster.Location = New System.Drawing.Point(5, 31)
        Me.menuMaster.Name = "menuMaster"
        Me.menuMaster.Size = New System.Drawing.Size(238, 606)
        Me.menuMaster.Text = "ข้อมูลหลัก"
        '
        'RadListControlMaster
        '
        Me.RadListControlMaster.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadListControlMaster.Font = New System.Drawing.Font("Segoe UI", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadListControlMaster.ItemHeight = 32
        RadListDataItem1.Text = "ข้อมูลบริษัท/ร้าน"
        Me.RadListControlMaster.Items.Add(RadListDataItem1)
        RadListDataItem2.Text = "ข้อมูลคลังสินค้า"
        Me.RadListControlMaster.Items.Add(RadListDataItem2)
        RadListDataItem3.Text = "ข้อมูลที่จัดเก็บ"
        Me.RadListControlMaster.Items.Add(RadListDataItem3)
        RadListDataItem4.Text = "ข้อมูลสินค้า"
        Me.RadListControlMaster.Items.Add(RadListDataItem4)
        RadListDataItem5.Text = "ข้อมูลประเภทสินค้า"
        Me.RadListControlMaster.Items.Add(RadListDataItem5)
        RadListDataItem6.Text = "ข้อมูลหน่วยนับ"
        Me.RadListControlMaster.Items.Add(RadListDataItem6)
        RadListDataItem7.Text = "ข้อมูลผู้จำหน่าย"
        Me.RadListControlMaster.Items.Add(RadListDataItem7)
        RadListDataItem8.Text = "ข้อมูลลูกค้า"
        Me.RadListControlMaster.Items.Add(RadListDataItem8)
        Me.RadListControlMaster.Location = New System.Drawing.Point(0, 0)
        Me.RadListControlMaster.Name = "RadListControlMaster"
        Me.RadListControlMaster.Size = New System.Drawing.Size(238, 606)
        Me.RadListControlMaster.TabIndex = 0
        Me.RadListControlMaster.ThemeName = "VisualStudio2012Light"
        '
        'menuTask
        '
        Me.menuTask.Controls.Add(Me.RadListControlTask)
        Me.menuTask.Location = New System.Drawing.Point(5, 31)
        Me.menuTask.Name = "menuTask"
        Me.menuTask.Size = New System.Drawing.Size(238, 606)
        Me.menuTask.Text = "งานประจำวัน"
        '
        'RadListControlTask
        '
        Me.RadListControlTask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadListControlTask.Font = New System.Drawing.Font("Segoe UI", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadListControlTask.ItemHeight = 32
        RadListDataItem9.Text = "หน้าหลัก (Dashboard)"
        Me.RadListControlTask.Items.Add(RadListDataItem9)
        RadListDataItem10.Text = "สต๊อกคงเหลือ"
        Me.RadListControlTask.Items.Add(RadListDataItem10)
        RadListDataItem11.Text = "การเคลื่อนไหวสต๊อก"
        Me.RadListControlTask.Items.Add(RadListDataItem11)
        RadListDataItem12.Text = "พิมพ์บาร์โค้ด"
        Me.RadListControlTask.Items.Add(RadListDataItem12)
        RadListDataItem13.Text = "นำเข้าข้อมูลจาก Excel"
        Me.RadListControlTask.Items.Add(RadListDataItem13)
        RadListDataItem14.Text = "สต๊อกสินค้าเข้า"
        Me.RadListControlTask.Items.Add(RadListDataItem14)
        RadListDataItem15.Text = "รายงานการรับสินค้าเข้า"
        Me.RadListControlTask.Items.Add(RadListDataItem15)
        RadListDataItem16.Text = "สต๊อกสินค้าออก"
        Me.RadListControlTask.Items.Add(RadListDataItem16)
        RadListDataItem17.Text = "รายงานการเบิก/ขายสินค้า"
        Me.RadListControlTask.Items.Add(RadListDataItem17)
        RadListDataItem18.Text = "ปรับปรุงสต๊อก"
        Me.RadListControlTask.Items.Add(RadListDataItem18)
        RadListDataItem19.Text = "รายงานการปรับปรุงสต๊อก"
        Me.RadListControlTask.Items.Add(RadListDataItem19)
        Me.RadListControlTask.Location = New System.Drawing.Point(0, 0)
        Me.RadListControlTask.Name = "RadListControlTask"
        Me.RadListControlTask.Size = New System.Drawing.Size(238, 606)
        Me.RadListControlTask.TabIndex = 0
        Me.RadListControlTask.ThemeName = "VisualStudio2012Light"
        '
        'menuOption
        '
        Me.menuOption.Controls.Add(Me.RadListControlOption)
        Me.menuOption.Location = New System.Drawing.Point(5, 31)
        Me.menuOption.Name = "menuOption"
        Me.menuOption.Size = New System.Drawing.Size(238, 606)
        Me.menuOption.Text = "ตั้งค่า"
        '
        'RadListControlOption
        '
        Me.RadListControlOption.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadListControlOption.Font = New System.Drawing.Font("Segoe UI", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadListControlOption.ItemHeight = 32
        RadListDataItem20.Text = "ตั้งค่าระบบ"
        Me.RadListControlOption.Items.Add(RadListDataItem20)
        RadListDataItem21.Text = "ข้อมูลผู้ใช้งาน"
        Me.RadListControlOption.Items.Add(RadListDataItem21)
        RadListDataItem22.Text = "กำหนดสิทธิ์ผู้ใช้งาน"
        Me.RadListControlOption.Items.Add(RadListDataItem22)
        RadListDataItem23.Text = "สำรองข้อมูล"
        Me.RadListControlOption.Items.Add(RadListDataItem23)
        RadListDataItem24.Text = "ลงทะเบียนใช้งาน (Activate)"
        Me.RadListControlOption.Items.Add(RadListDataItem24)
        RadListDataItem25.Text = "ตรวจสอบเวอร์ชันใหม่ (Online Update)"
        Me.RadListControlOption.Items.Add(RadListDataItem25)
        RadListDataItem26.Text = "ช่วยเหลือระยะไกล (Remote Support)"
        Me.RadListControlOption.Items.Add(RadListDataItem26)
        RadListDataItem27.Text = "ตั้งค่าฐานข้อมูล"
        Me.RadListControlOption.Items.Add(RadListDataItem27)
        RadListDataItem28.Text = "ตั้งค่าแจ้งเตือน LINE Notify"
        Me.RadListControlOption.Items.Add(RadListDataItem28)
        RadListDataItem29.Text = "การจัดการข้อมูล/ล้างข้อมูล"
        Me.RadListControlOption.Items.Add(RadListDataItem29)
        Me.RadListControlOption.Location = New System.Drawing.Point(0, 0)
        Me.RadListControlOption.Name = "RadListControlOption"
        Me.RadListControlOption.Size = New System.Drawing.Size(238, 606)
        Me.RadListControlOption.TabIndex = 0
        Me.RadListControlOption.ThemeName = "VisualStudio2012Light"
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.DocumentContainer1)
        Me.RadSplitContainer1.Controls.Add(Me.ToolTabStrip1)
        Me.RadSplitContainer1.Location = New System.Drawing.Point(259, 5)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        Me.RadSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1016, 668)
        Me.RadSplitContainer1.SizeInfo.SizeMode = Telerik.WinControls.UI.Docking.SplitPanelSizeMode.Fill
        Me.RadSplitContainer1.TabIndex = 1
        Me.RadSplitContainer1.TabStop = False
        Me.RadSplitContainer1.ThemeName = "VisualStudio2012Light"
        '
        'DocumentContainer1
        '
        Me.DocumentContainer1.Controls.Add(Me.DocumentTabStrip1)
        Me.DocumentContainer1.Location = New System.Drawing.Point(0, 0)
        Me.DocumentContainer1.Name = "DocumentContainer1"
        Me.DocumentContainer1.Size = New System.Drawing.Size(1016, 668)
        Me.DocumentContainer1.SizeInfo.SizeMode = Telerik.WinControls.UI.Docking.SplitPanelSizeMode.Fill
        Me.DocumentContainer1.TabIndex = 0
        Me.DocumentContainer1.TabStop = False
        Me.DocumentContainer1.ThemeName = "VisualStudio2012Light"
        '
        'DocumentTabStrip1
        '
        Me.DocumentTabStrip1.Location = New System.Drawing.Point(0, 0)
        Me.DocumentTabStrip1.Name = "DocumentTabStrip1"
        Me.DocumentTabStrip1.Size = New System.Drawing.Size(1016, 668)
        Me.DocumentTabStrip1.TabIndex = 0
        Me.DocumentTabStrip1.TabStop = False
        Me.DocumentTabStrip1.ThemeName = "VisualStudio2012Light"
        '
        'ToolTabStrip1
        '
        Me.ToolTabStrip1.Location = New System.Drawing.Point(0, 518)
        Me.ToolTabStrip1.Name = "ToolTabStrip1"
        Me.ToolTabStrip1.Size = New System.Drawing.Size(1016, 150)
        Me.ToolTabStrip1.SizeInfo.AbsoluteSize = New System.Drawing.Size(200, 150)
        Me.ToolTabStrip1.TabIndex = 1
        Me.ToolTabStrip1.TabStop = False
        Me.ToolTabStrip1.ThemeName = "VisualStudio2012Light"
        Me.ToolTabStrip1.Visible = False
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.ผู้ใช้งาน, Me.Rle_Name, Me.split1, Me.RadLabelElement2, Me.lblCurrentEdition, Me.split2, Me.ตำแหน่งฐานข้อมูล, Me.lblCurrentDatbasePath, Me.split3, Me.RadLabelElement4, Me.RadWaitingBarElement1, Me.RadButtonElement1})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 734)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1280, 26)
        Me.RadStatusStrip1.TabIndex = 2
        Me.RadStatusStrip1.Text = "RadStatusStrip1"
        Me.RadStatusStrip1.ThemeName = "VisualStudio2012Light"
        '
        'ผู้ใช้งาน
        '
        Me.ผู้ใช้งาน.Name = "ผู้ใช้งาน"
        Me.ผู้ใช้งาน.Text = "ผู้ใช้งาน :"
        '
        'Rle_Name
        '
        Me.Rle_Name.Name = "Rle_Name"
        Me.Rle_Name.Text = "UserName"
        '
        'split1
        '
        Me.split1.Name = "split1"
        Me.split1.Text = "|"
        '
        'RadLabelElement2
        '
        Me.RadLabelElement2.Name = "RadLabelElement2"
        Me.RadLabelElement2.Text = "รุ่นโปรแกรม :"
        '
        'lblCurrentEdition
        '
        Me.lblCurrentEdition.Name = "lblCurrentEdition"
        Me.lblCurrentEdition.Text = "ยังไม่ลงทะเบียน"
        '
        'split2
        '
        Me.split2.Name = "split2"
        Me.split2.Text = "|"
        '
        'ตำแหน่งฐานข้อมูล
        '
        Me.ตำแหน่งฐานข้อมูล.Name = "ตำแหน่งฐานข้อมูล"
        Me.ตำแหน่งฐานข้อมูล.Text = "ตำแหน่งฐานข้อมูล :"
        '
        'lblCurrentDatbasePath
        '
        Me.lblCurrentDatbasePath.Name = "lblCurrentDatbasePath"
        Me.lblCurrentDatbasePath.Text = "-"
        '
        'split3
        '
        Me.split3.Name = "split3"
        Me.split3.Text = "|"
        '
        'RadLabelElement4
        '
        Me.RadLabelElement4.Name = "RadLabelElement4"
        Me.RadLabelElement4.Text = "สถานะการทำงาน :"
        '
        'RadWaitingBarElement1
        '
        Me.RadWaitingBarElement1.MinSize = New System.Drawing.Size(120, 16)
        Me.RadWaitingBarElement1.Name = "RadWaitingBarElement1"
        '
        'RadButtonElement1
        '
        Me.RadButtonElement1.Name = "RadButtonElement1"
        Me.RadButtonElement1.Text = ""
        Me.RadButtonElement1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'object_ef34b60c_7e89_48d6_8cf4_1e7fc3bb4786
        '
        Me.object_ef34b60c_7e89_48d6_8cf4_1e7fc3bb4786.Name = "object_ef34b60c_7e89_48d6_8cf4_1e7fc3bb4786"
        '
        'MDI_WMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Controls.Add(Me.RadDockMain)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "MDI_WMS"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ระบบบริหารสต๊อกสินค้า "
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentWarhouse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLogout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDockMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadDockMain.ResumeLayout(False)
        CType(Me.ToolTabStrip2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolTabStrip2.ResumeLayout(False)
        Me.ToolWindowFunction.ResumeLayout(False)
        CType(Me.radPageViewMainMenu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.radPageViewMainMenu.ResumeLayout(False)
        Me.menuMaster.ResumeLayout(False)
        CType(Me.RadListControlMaster, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuTask.ResumeLayout(False)
        CType(Me.RadListControlTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.menuOption.ResumeLayout(False)
        CType(Me.RadListControlOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.DocumentContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocumentContainer1.ResumeLayout(False)
        CType(Me.DocumentTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ToolTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RadDockMain As Telerik.WinControls.UI.Docking.RadDock
    Friend WithEvents ToolTabStrip2 As Telerik.WinControls.UI.Docking.ToolTabStrip
    Friend WithEvents ToolWindowFunction As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents DocumentContainer1 As Telerik.WinControls.UI.Docking.DocumentContainer
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents ToolTabStrip1 As Telerik.WinControls.UI.Docking.ToolTabStrip
    Friend WithEvents DocumentTabStrip1 As Telerik.WinControls.UI.Docking.DocumentTabStrip
    Friend WithEvents radPageViewMainMenu As Telerik.WinControls.UI.RadPageView
    Friend WithEvents menuMaster As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents menuTask As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents menuOption As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents Rle_Name As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement4 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement2 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadListControlOption As Telerik.WinControls.UI.RadListControl
    Friend WithEvents RadWaitingBarElement1 As Telerik.WinControls.UI.RadWaitingBarElement
    Friend WithEvents object_ef34b60c_7e89_48d6_8cf4_1e7fc3bb4786 As Telerik.WinControls.RootRadElement
    Friend WithEvents RadListControlMaster As Telerik.WinControls.UI.RadListControl
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents lblCurrentWarhouse As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageListTask As System.Windows.Forms.ImageList
    Friend WithEvents btnLogout As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012DarkTheme1 As Telerik.WinControls.Themes.VisualStudio2012DarkTheme
    Friend WithEvents Office2013DarkTheme1 As Telerik.WinControls.Themes.Office2013DarkTheme
    Friend WithEvents lblCurrentEdition As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadListControlTask As Telerik.WinControls.UI.RadListControl
    Friend WithEvents lblCurrentDatbasePath As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ตำแหน่งฐานข้อมูล As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents split2 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents split1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents split3 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ผู้ใช้งาน As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadButtonElement1 As Telerik.WinControls.UI.RadButtonElement
End Class
