<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterLocation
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterLocation))
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCurrentWarehouse = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.chkDefaultLocation = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblShowAddNew = New Telerik.WinControls.UI.RadLabel()
        Me.lblDisplayCancelled = New Telerik.WinControls.UI.RadLabel()
        Me.chkActive = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLocationName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLocationCode = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLastUpdated = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCreated = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.txtReamark = New Telerik.WinControls.UI.RadTextBox()
        Me.btnBrowseLocation = New Telerik.WinControls.UI.RadButton()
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
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentWarehouse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDefaultLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblShowAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDisplayCancelled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLocationCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastUpdated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReamark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(930, 527)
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
        Me.SplitPanel1.Size = New System.Drawing.Size(930, 527)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.1020761!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 59)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        Me.SplitPanel1.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadPanel2)
        Me.RadPanel1.Controls.Add(Me.lblCurrentWarehouse)
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.chkDefaultLocation)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.lblShowAddNew)
        Me.RadPanel1.Controls.Add(Me.lblDisplayCancelled)
        Me.RadPanel1.Controls.Add(Me.chkActive)
        Me.RadPanel1.Controls.Add(Me.RadLabel10)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.txtLocationName)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.txtLocationCode)
        Me.RadPanel1.Controls.Add(Me.txtLastUpdated)
        Me.RadPanel1.Controls.Add(Me.RadLabel13)
        Me.RadPanel1.Controls.Add(Me.txtCreated)
        Me.RadPanel1.Controls.Add(Me.RadLabel12)
        Me.RadPanel1.Controls.Add(Me.RadLabel11)
        Me.RadPanel1.Controls.Add(Me.txtReamark)
        Me.RadPanel1.Controls.Add(Me.btnBrowseLocation)
        Me.RadPanel1.Controls.Add(Me.RadPanelModify)
        Me.RadPanel1.Controls.Add(Me.RadLabel14)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(930, 527)
        Me.RadPanel1.TabIndex = 0
        Me.RadPanel1.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel2
        '
        Me.RadPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadPanel2.Controls.Add(Me.RadLabel5)
        Me.RadPanel2.Location = New System.Drawing.Point(640, 12)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(278, 31)
        Me.RadPanel2.TabIndex = 1014
        Me.RadPanel2.ThemeName = "Office2013Dark"
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.RadLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel5.ForeColor = System.Drawing.Color.White
        Me.RadLabel5.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(278, 31)
        Me.RadLabel5.TabIndex = 28
        Me.RadLabel5.Text = "ข้อมูลที่จัดเก็บ"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel5.ThemeName = "Office2013Dark"
        CType(Me.RadLabel5.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel5.GetChildAt(0), Telerik.WinControls.RadItem).Text = "ข้อมูลที่จัดเก็บ"
        CType(Me.RadLabel5.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel5.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel5.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'lblCurrentWarehouse
        '
        Me.lblCurrentWarehouse.AutoSize = False
        Me.lblCurrentWarehouse.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblCurrentWarehouse.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.lblCurrentWarehouse.Location = New System.Drawing.Point(102, 43)
        Me.lblCurrentWarehouse.Name = "lblCurrentWarehouse"
        Me.lblCurrentWarehouse.Size = New System.Drawing.Size(226, 22)
        Me.lblCurrentWarehouse.TabIndex = 1013
        Me.lblCurrentWarehouse.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(9, 43)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(53, 18)
        Me.RadLabel4.TabIndex = 1012
        Me.RadLabel4.Text = "คลังสินค้า"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'chkDefaultLocation
        '
        Me.chkDefaultLocation.AutoSize = False
        Me.chkDefaultLocation.Location = New System.Drawing.Point(102, 156)
        Me.chkDefaultLocation.Name = "chkDefaultLocation"
        Me.chkDefaultLocation.Size = New System.Drawing.Size(266, 18)
        Me.chkDefaultLocation.TabIndex = 91
        Me.chkDefaultLocation.Text = "ตั้งเป็นที่จัดเก็บตั้งต้นของระบบ (Default Location)"
        Me.chkDefaultLocation.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(9, 156)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel2.TabIndex = 90
        Me.RadLabel2.Text = "ที่จัดเก็บเริ่มต้น"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'lblShowAddNew
        '
        Me.lblShowAddNew.AutoSize = False
        Me.lblShowAddNew.BackColor = System.Drawing.Color.Green
        Me.lblShowAddNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblShowAddNew.ForeColor = System.Drawing.Color.White
        Me.lblShowAddNew.Location = New System.Drawing.Point(103, 3)
        Me.lblShowAddNew.Name = "lblShowAddNew"
        Me.lblShowAddNew.Size = New System.Drawing.Size(222, 31)
        Me.lblShowAddNew.TabIndex = 88
        Me.lblShowAddNew.Text = "เพิ่มข้อมูลที่จัดเก็บ"
        Me.lblShowAddNew.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblShowAddNew.ThemeName = "VisualStudio2012Light"
        '
        'lblDisplayCancelled
        '
        Me.lblDisplayCancelled.AutoSize = False
        Me.lblDisplayCancelled.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDisplayCancelled.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayCancelled.ForeColor = System.Drawing.Color.White
        Me.lblDisplayCancelled.Location = New System.Drawing.Point(102, 318)
        Me.lblDisplayCancelled.Name = "lblDisplayCancelled"
        Me.lblDisplayCancelled.Size = New System.Drawing.Size(223, 33)
        Me.lblDisplayCancelled.TabIndex = 87
        Me.lblDisplayCancelled.Text = "ยกเลิกการใช้งาน"
        Me.lblDisplayCancelled.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDisplayCancelled.ThemeName = "VisualStudio2012Light"
        '
        'chkActive
        '
        Me.chkActive.AutoSize = False
        Me.chkActive.Location = New System.Drawing.Point(102, 180)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(100, 18)
        Me.chkActive.TabIndex = 83
        Me.chkActive.Text = "ใช้งาน"
        Me.chkActive.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(9, 180)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel10.TabIndex = 82
        Me.RadLabel10.Text = "สถานะ"
        Me.RadLabel10.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(9, 113)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(60, 18)
        Me.RadLabel3.TabIndex = 67
        Me.RadLabel3.Text = "ชื่อที่จัดเก็บ"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'txtLocationName
        '
        Me.txtLocationName.AutoSize = False
        Me.txtLocationName.Location = New System.Drawing.Point(102, 102)
        Me.txtLocationName.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtLocationName.Multiline = True
        Me.txtLocationName.Name = "txtLocationName"
        Me.txtLocationName.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtLocationName.Size = New System.Drawing.Size(226, 48)
        Me.txtLocationName.TabIndex = 66
        Me.txtLocationName.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(9, 76)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(66, 18)
        Me.RadLabel1.TabIndex = 33
        Me.RadLabel1.Text = "รหัสที่จัดเก็บ"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'txtLocationCode
        '
        Me.txtLocationCode.Enabled = False
        Me.txtLocationCode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLocationCode.Location = New System.Drawing.Point(102, 71)
        Me.txtLocationCode.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtLocationCode.Name = "txtLocationCode"
        Me.txtLocationCode.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtLocationCode.Size = New System.Drawing.Size(181, 24)
        Me.txtLocationCode.TabIndex = 34
        Me.txtLocationCode.Text = "Automatic"
        Me.txtLocationCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtLocationCode.ThemeName = "VisualStudio2012Light"
        '
        'txtLastUpdated
        '
        Me.txtLastUpdated.Location = New System.Drawing.Point(102, 291)
        Me.txtLastUpdated.Name = "txtLastUpdated"
        Me.txtLastUpdated.ReadOnly = True
        Me.txtLastUpdated.Size = New System.Drawing.Size(226, 24)
        Me.txtLastUpdated.TabIndex = 61
        Me.txtLastUpdated.Text = "Anan 09/07/2013 13:34"
        Me.txtLastUpdated.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(9, 293)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(50, 18)
        Me.RadLabel13.TabIndex = 60
        Me.RadLabel13.Text = "แก้ไขเมื่อ"
        Me.RadLabel13.ThemeName = "VisualStudio2012Light"
        '
        'txtCreated
        '
        Me.txtCreated.Location = New System.Drawing.Point(102, 261)
        Me.txtCreated.Name = "txtCreated"
        Me.txtCreated.ReadOnly = True
        Me.txtCreated.Size = New System.Drawing.Size(226, 24)
        Me.txtCreated.TabIndex = 59
        Me.txtCreated.Text = "Anan 09/07/2013 13:34"
        Me.txtCreated.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel12
        '
        Me.RadLabel12.Location = New System.Drawing.Point(9, 263)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel12.TabIndex = 58
        Me.RadLabel12.Text = "สร้างเมือ"
        Me.RadLabel12.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(9, 208)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(51, 18)
        Me.RadLabel11.TabIndex = 57
        Me.RadLabel11.Text = "หมายเหตุ"
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        '
        'txtReamark
        '
        Me.txtReamark.AutoSize = False
        Me.txtReamark.Location = New System.Drawing.Point(102, 207)
        Me.txtReamark.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtReamark.Multiline = True
        Me.txtReamark.Name = "txtReamark"
        Me.txtReamark.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtReamark.Size = New System.Drawing.Size(226, 48)
        Me.txtReamark.TabIndex = 56
        Me.txtReamark.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseLocation
        '
        Me.btnBrowseLocation.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnBrowseLocation.Image = CType(resources.GetObject("btnBrowseLocation.Image"), System.Drawing.Image)
        Me.btnBrowseLocation.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowseLocation.Location = New System.Drawing.Point(289, 72)
        Me.btnBrowseLocation.Name = "btnBrowseLocation"
        Me.btnBrowseLocation.Size = New System.Drawing.Size(39, 24)
        Me.btnBrowseLocation.TabIndex = 52
        Me.btnBrowseLocation.Text = "..."
        Me.btnBrowseLocation.ThemeName = "VisualStudio2012Light"
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.btnNewOrder)
        Me.RadPanelModify.Controls.Add(Me.btnSaveOrder)
        Me.RadPanelModify.Location = New System.Drawing.Point(50, 355)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(278, 69)
        Me.RadPanelModify.TabIndex = 31
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'btnNewOrder
        '
        Me.btnNewOrder.Image = CType(resources.GetObject("btnNewOrder.Image"), System.Drawing.Image)
        Me.btnNewOrder.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnNewOrder.Location = New System.Drawing.Point(7, 5)
        Me.btnNewOrder.Name = "btnNewOrder"
        Me.btnNewOrder.Size = New System.Drawing.Size(84, 58)
        Me.btnNewOrder.TabIndex = 28
        Me.btnNewOrder.Text = "สร้างใหม่"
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
        Me.RadLabel14.ForeColor = System.Drawing.Color.White
        Me.RadLabel14.Location = New System.Drawing.Point(100, 11)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(67, 18)
        Me.RadLabel14.TabIndex = 89
        Me.RadLabel14.Text = "อัพเดตข้อมูล"
        Me.RadLabel14.ThemeName = "VisualStudio2012Light"
        '
        'frmMasterLocation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(930, 527)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMasterLocation"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลที่จัดเก็บ"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentWarehouse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDefaultLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblShowAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDisplayCancelled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLocationCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastUpdated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReamark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        CType(Me.btnNewOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents txtLocationName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLocationCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtLastUpdated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCreated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtReamark As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnBrowseLocation As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnNewOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblShowAddNew As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents chkDefaultLocation As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblCurrentWarehouse As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
End Class
