<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterWarehouse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterWarehouse))
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.txtTelephone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtProvince = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddress2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddress1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.txtWarehouseName = New Telerik.WinControls.UI.RadTextBox()
        Me.lblShowAddNew = New Telerik.WinControls.UI.RadLabel()
        Me.lblDisplayCancelled = New Telerik.WinControls.UI.RadLabel()
        Me.chkActive = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtWarehouseCode = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLastUpdated = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCreated = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.txtReamark = New Telerik.WinControls.UI.RadTextBox()
        Me.btnBrowseSaleCD = New Telerik.WinControls.UI.RadButton()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.btnNewOrder = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveOrder = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.txtTelephone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWarehouseName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShowAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDisplayCancelled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWarehouseCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastUpdated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReamark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseSaleCD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.btnNewOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(934, 527)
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
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel1.Size = New System.Drawing.Size(934, 527)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.1020761!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 59)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        Me.SplitPanel1.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.btnNewOrder)
        Me.RadPanel1.Controls.Add(Me.txtTelephone)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Controls.Add(Me.txtProvince)
        Me.RadPanel1.Controls.Add(Me.RadLabel5)
        Me.RadPanel1.Controls.Add(Me.txtAddress2)
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.txtAddress1)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.RadPanel4)
        Me.RadPanel1.Controls.Add(Me.txtWarehouseName)
        Me.RadPanel1.Controls.Add(Me.lblShowAddNew)
        Me.RadPanel1.Controls.Add(Me.lblDisplayCancelled)
        Me.RadPanel1.Controls.Add(Me.chkActive)
        Me.RadPanel1.Controls.Add(Me.RadLabel10)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.txtWarehouseCode)
        Me.RadPanel1.Controls.Add(Me.txtLastUpdated)
        Me.RadPanel1.Controls.Add(Me.RadLabel13)
        Me.RadPanel1.Controls.Add(Me.txtCreated)
        Me.RadPanel1.Controls.Add(Me.RadLabel12)
        Me.RadPanel1.Controls.Add(Me.RadLabel11)
        Me.RadPanel1.Controls.Add(Me.txtReamark)
        Me.RadPanel1.Controls.Add(Me.btnBrowseSaleCD)
        Me.RadPanel1.Controls.Add(Me.RadPanelModify)
        Me.RadPanel1.Controls.Add(Me.RadLabel14)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(934, 527)
        Me.RadPanel1.TabIndex = 0
        Me.RadPanel1.ThemeName = "VisualStudio2012Dark"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(736, 241)
        Me.txtTelephone.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtTelephone.Size = New System.Drawing.Size(226, 24)
        Me.txtTelephone.TabIndex = 1019
        Me.txtTelephone.ThemeName = "VisualStudio2012Light"
        Me.txtTelephone.Visible = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(640, 247)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel6.TabIndex = 1018
        Me.RadLabel6.Text = "โทรศัพท์"
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        Me.RadLabel6.Visible = False
        '
        'txtProvince
        '
        Me.txtProvince.Location = New System.Drawing.Point(736, 211)
        Me.txtProvince.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtProvince.Name = "txtProvince"
        Me.txtProvince.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtProvince.Size = New System.Drawing.Size(226, 24)
        Me.txtProvince.TabIndex = 1017
        Me.txtProvince.ThemeName = "VisualStudio2012Light"
        Me.txtProvince.Visible = False
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(640, 217)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel5.TabIndex = 1016
        Me.RadLabel5.Text = "จังหวัด"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        Me.RadLabel5.Visible = False
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(736, 181)
        Me.txtAddress2.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtAddress2.Size = New System.Drawing.Size(482, 24)
        Me.txtAddress2.TabIndex = 1015
        Me.txtAddress2.ThemeName = "VisualStudio2012Light"
        Me.txtAddress2.Visible = False
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(640, 187)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(35, 18)
        Me.RadLabel4.TabIndex = 1014
        Me.RadLabel4.Text = "ที่อยู่ 2"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        Me.RadLabel4.Visible = False
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(736, 151)
        Me.txtAddress1.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtAddress1.Size = New System.Drawing.Size(482, 24)
        Me.txtAddress1.TabIndex = 1013
        Me.txtAddress1.ThemeName = "VisualStudio2012Light"
        Me.txtAddress1.Visible = False
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(640, 157)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(35, 18)
        Me.RadLabel2.TabIndex = 1012
        Me.RadLabel2.Text = "ที่อยู่ 1"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        Me.RadLabel2.Visible = False
        '
        'RadPanel4
        '
        Me.RadPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadPanel4.Controls.Add(Me.RadLabel19)
        Me.RadPanel4.Location = New System.Drawing.Point(644, 12)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(278, 31)
        Me.RadPanel4.TabIndex = 1011
        Me.RadPanel4.ThemeName = "Office2013Dark"
        '
        'RadLabel19
        '
        Me.RadLabel19.AutoSize = False
        Me.RadLabel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.RadLabel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel19.ForeColor = System.Drawing.Color.White
        Me.RadLabel19.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(278, 31)
        Me.RadLabel19.TabIndex = 28
        Me.RadLabel19.Text = "ข้อมูลคลังสินค้า"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel19.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel19.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel19.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "ข้อมูลคลังสินค้า"
        CType(Me.RadLabel19.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel19.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel19.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'txtWarehouseName
        '
        Me.txtWarehouseName.Location = New System.Drawing.Point(102, 69)
        Me.txtWarehouseName.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtWarehouseName.Name = "txtWarehouseName"
        Me.txtWarehouseName.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtWarehouseName.Size = New System.Drawing.Size(226, 24)
        Me.txtWarehouseName.TabIndex = 66
        Me.txtWarehouseName.ThemeName = "VisualStudio2012Light"
        '
        'lblShowAddNew
        '
        Me.lblShowAddNew.AutoSize = False
        Me.lblShowAddNew.BackColor = System.Drawing.Color.Green
        Me.lblShowAddNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowAddNew.ForeColor = System.Drawing.Color.White
        Me.lblShowAddNew.Location = New System.Drawing.Point(102, 3)
        Me.lblShowAddNew.Name = "lblShowAddNew"
        Me.lblShowAddNew.Size = New System.Drawing.Size(223, 31)
        Me.lblShowAddNew.TabIndex = 88
        Me.lblShowAddNew.Text = "เพิ่มคลังสินค้า"
        Me.lblShowAddNew.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblShowAddNew.ThemeName = "VisualStudio2012Light"
        '
        'lblDisplayCancelled
        '
        Me.lblDisplayCancelled.AutoSize = False
        Me.lblDisplayCancelled.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDisplayCancelled.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayCancelled.ForeColor = System.Drawing.Color.White
        Me.lblDisplayCancelled.Location = New System.Drawing.Point(736, 409)
        Me.lblDisplayCancelled.Name = "lblDisplayCancelled"
        Me.lblDisplayCancelled.Size = New System.Drawing.Size(223, 33)
        Me.lblDisplayCancelled.TabIndex = 87
        Me.lblDisplayCancelled.Text = "ยกเลิกการใช้งาน"
        Me.lblDisplayCancelled.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDisplayCancelled.ThemeName = "VisualStudio2012Light"
        Me.lblDisplayCancelled.Visible = False
        '
        'chkActive
        '
        Me.chkActive.AutoSize = False
        Me.chkActive.Enabled = False
        Me.chkActive.Location = New System.Drawing.Point(736, 271)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(100, 18)
        Me.chkActive.TabIndex = 83
        Me.chkActive.Text = "ใช้งาน"
        Me.chkActive.ThemeName = "VisualStudio2012Light"
        Me.chkActive.Visible = False
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(640, 271)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel10.TabIndex = 82
        Me.RadLabel10.Text = "สถานะ"
        Me.RadLabel10.ThemeName = "VisualStudio2012Light"
        Me.RadLabel10.Visible = False
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(6, 42)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(74, 18)
        Me.RadLabel1.TabIndex = 33
        Me.RadLabel1.Text = "รหัสคลังสินค้า"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'txtWarehouseCode
        '
        Me.txtWarehouseCode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWarehouseCode.Location = New System.Drawing.Point(102, 38)
        Me.txtWarehouseCode.MaxLength = 100
        Me.txtWarehouseCode.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtWarehouseCode.Name = "txtWarehouseCode"
        Me.txtWarehouseCode.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtWarehouseCode.Size = New System.Drawing.Size(178, 24)
        Me.txtWarehouseCode.TabIndex = 34
        Me.txtWarehouseCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtWarehouseCode.ThemeName = "VisualStudio2012Light"
        '
        'txtLastUpdated
        '
        Me.txtLastUpdated.Location = New System.Drawing.Point(736, 382)
        Me.txtLastUpdated.Name = "txtLastUpdated"
        Me.txtLastUpdated.ReadOnly = True
        Me.txtLastUpdated.Size = New System.Drawing.Size(226, 24)
        Me.txtLastUpdated.TabIndex = 61
        Me.txtLastUpdated.Text = "Preecha 09/07/2013 13:34"
        Me.txtLastUpdated.ThemeName = "VisualStudio2012Light"
        Me.txtLastUpdated.Visible = False
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(640, 384)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(50, 18)
        Me.RadLabel13.TabIndex = 60
        Me.RadLabel13.Text = "แก้ไขเมื่อ"
        Me.RadLabel13.ThemeName = "VisualStudio2012Light"
        Me.RadLabel13.Visible = False
        '
        'txtCreated
        '
        Me.txtCreated.Location = New System.Drawing.Point(736, 352)
        Me.txtCreated.Name = "txtCreated"
        Me.txtCreated.ReadOnly = True
        Me.txtCreated.Size = New System.Drawing.Size(226, 24)
        Me.txtCreated.TabIndex = 59
        Me.txtCreated.Text = "Preecha 09/07/2013 13:34"
        Me.txtCreated.ThemeName = "VisualStudio2012Light"
        Me.txtCreated.Visible = False
        '
        'RadLabel12
        '
        Me.RadLabel12.Location = New System.Drawing.Point(640, 354)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel12.TabIndex = 58
        Me.RadLabel12.Text = "สร้างเมื่อ"
        Me.RadLabel12.ThemeName = "VisualStudio2012Light"
        Me.RadLabel12.Visible = False
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(640, 299)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(51, 18)
        Me.RadLabel11.TabIndex = 57
        Me.RadLabel11.Text = "หมายเหตุ"
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        Me.RadLabel11.Visible = False
        '
        'txtReamark
        '
        Me.txtReamark.AutoSize = False
        Me.txtReamark.Location = New System.Drawing.Point(736, 298)
        Me.txtReamark.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtReamark.Multiline = True
        Me.txtReamark.Name = "txtReamark"
        Me.txtReamark.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtReamark.Size = New System.Drawing.Size(226, 48)
        Me.txtReamark.TabIndex = 56
        Me.txtReamark.ThemeName = "VisualStudio2012Light"
        Me.txtReamark.Visible = False
        '
        'btnBrowseSaleCD
        '
        Me.btnBrowseSaleCD.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnBrowseSaleCD.Image = CType(resources.GetObject("btnBrowseSaleCD.Image"), System.Drawing.Image)
        Me.btnBrowseSaleCD.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowseSaleCD.Location = New System.Drawing.Point(286, 38)
        Me.btnBrowseSaleCD.Name = "btnBrowseSaleCD"
        Me.btnBrowseSaleCD.Size = New System.Drawing.Size(39, 24)
        Me.btnBrowseSaleCD.TabIndex = 52
        Me.btnBrowseSaleCD.Text = "..."
        Me.btnBrowseSaleCD.ThemeName = "VisualStudio2012Light"
        Me.btnBrowseSaleCD.Visible = False
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.btnSaveOrder)
        Me.RadPanelModify.Location = New System.Drawing.Point(102, 120)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(185, 69)
        Me.RadPanelModify.TabIndex = 31
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'btnNewOrder
        '
        Me.btnNewOrder.Image = CType(resources.GetObject("btnNewOrder.Image"), System.Drawing.Image)
        Me.btnNewOrder.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNewOrder.Location = New System.Drawing.Point(736, 444)
        Me.btnNewOrder.Name = "btnNewOrder"
        Me.btnNewOrder.Size = New System.Drawing.Size(84, 58)
        Me.btnNewOrder.TabIndex = 28
        Me.btnNewOrder.Text = "สร้างใหม่"
        Me.btnNewOrder.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewOrder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNewOrder.ThemeName = "VisualStudio2012Light"
        Me.btnNewOrder.Visible = False
        '
        'btnSaveOrder
        '
        Me.btnSaveOrder.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveOrder.Image = CType(resources.GetObject("btnSaveOrder.Image"), System.Drawing.Image)
        Me.btnSaveOrder.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSaveOrder.Location = New System.Drawing.Point(3, 6)
        Me.btnSaveOrder.Name = "btnSaveOrder"
        Me.btnSaveOrder.Size = New System.Drawing.Size(178, 58)
        Me.btnSaveOrder.TabIndex = 26
        Me.btnSaveOrder.Text = "บันทึก"
        Me.btnSaveOrder.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSaveOrder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSaveOrder.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.ForeColor = System.Drawing.Color.Black
        Me.RadLabel14.Location = New System.Drawing.Point(100, 11)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(67, 18)
        Me.RadLabel14.TabIndex = 89
        Me.RadLabel14.Text = "อัพเดตข้อมูล"
        Me.RadLabel14.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(6, 70)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(67, 18)
        Me.RadLabel3.TabIndex = 67
        Me.RadLabel3.Text = "ชื่อคลังสินค้า"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'frmMasterWarehouse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(934, 527)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMasterWarehouse"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลคลังสินค้า"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.txtTelephone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWarehouseName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShowAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDisplayCancelled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWarehouseCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastUpdated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReamark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseSaleCD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        CType(Me.btnNewOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents lblDisplayCancelled As Telerik.WinControls.UI.RadLabel
    Friend WithEvents chkActive As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtWarehouseName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtWarehouseCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtLastUpdated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCreated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtReamark As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnBrowseSaleCD As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnNewOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblShowAddNew As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents txtAddress1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddress2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtProvince As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTelephone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel

End Class
