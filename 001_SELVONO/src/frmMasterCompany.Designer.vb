<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterCompany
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterCompany))
        Me.GridViewTemplate1 = New Telerik.WinControls.UI.GridViewTemplate()
        Me.object_3c503fa5_a694_4769_b51b_2a0352ff89cf = New Telerik.WinControls.RootRadElement()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCompanyName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCompanyNameENG = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtBranch = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.txtTaxId = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddressThai = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddressEng = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddress1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddress2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPostalCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.txtTelephone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFax = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.txtWebSite = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFacebook = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtContact = New Telerik.WinControls.UI.RadTextBox()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.pbPictureThumbnail = New System.Windows.Forms.PictureBox()
        Me.btnAddImage = New Telerik.WinControls.UI.RadButton()
        Me.btnClearImage = New Telerik.WinControls.UI.RadButton()
        Me.btnRotageLeft = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.btnPrintCustomer = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveUser = New Telerik.WinControls.UI.RadButton()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyNameENG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressThai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddressEng, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelephone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebSite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFacebook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbPictureThumbnail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClearImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRotageLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrintCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'object_3c503fa5_a694_4769_b51b_2a0352ff89cf
        '
        Me.object_3c503fa5_a694_4769_b51b_2a0352ff89cf.Name = "object_3c503fa5_a694_4769_b51b_2a0352ff89cf"
        '
        'RadPanel4
        '
        Me.RadPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadPanel4.Controls.Add(Me.RadLabel19)
        Me.RadPanel4.Location = New System.Drawing.Point(610, 12)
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
        Me.RadLabel19.Text = "ข้อมูลบริษัท/ร้าน"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel19.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadLabel5.Location = New System.Drawing.Point(12, 16)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(90, 18)
        Me.RadLabel5.TabIndex = 102
        Me.RadLabel5.Text = "ข้อมูลทั่วไป"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(12, 48)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel1.TabIndex = 103
        Me.RadLabel1.Text = "ชื่อบริษัท/ร้าน (ไทย)"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.Location = New System.Drawing.Point(170, 44)
        Me.txtCompanyName.MaxLength = 200
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(400, 24)
        Me.txtCompanyName.TabIndex = 0
        Me.txtCompanyName.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.ForeColor = System.Drawing.Color.Red
        Me.RadLabel2.Location = New System.Drawing.Point(576, 48)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(24, 18)
        Me.RadLabel2.TabIndex = 105
        Me.RadLabel2.Text = "*"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel20
        '
        Me.RadLabel20.Location = New System.Drawing.Point(12, 78)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel20.TabIndex = 106
        Me.RadLabel20.Text = "ชื่อบริษัท/ร้าน (อังกฤษ)"
        Me.RadLabel20.ThemeName = "VisualStudio2012Light"
        '
        'txtCompanyNameENG
        '
        Me.txtCompanyNameENG.Location = New System.Drawing.Point(170, 74)
        Me.txtCompanyNameENG.MaxLength = 200
        Me.txtCompanyNameENG.Name = "txtCompanyNameENG"
        Me.txtCompanyNameENG.Size = New System.Drawing.Size(400, 24)
        Me.txtCompanyNameENG.TabIndex = 1
        Me.txtCompanyNameENG.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(12, 108)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel6.TabIndex = 108
        Me.RadLabel6.Text = "สาขา"
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'txtBranch
        '
        Me.txtBranch.Location = New System.Drawing.Point(170, 104)
        Me.txtBranch.MaxLength = 100
        Me.txtBranch.Name = "txtBranch"
        Me.txtBranch.Size = New System.Drawing.Size(150, 24)
        Me.txtBranch.TabIndex = 2
        Me.txtBranch.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(12, 138)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel13.TabIndex = 110
        Me.RadLabel13.Text = "เลขประจำตัวผู้เสียภาษี"
        Me.RadLabel13.ThemeName = "VisualStudio2012Light"
        '
        'txtTaxId
        '
        Me.txtTaxId.Location = New System.Drawing.Point(170, 134)
        Me.txtTaxId.MaxLength = 20
        Me.txtTaxId.Name = "txtTaxId"
        Me.txtTaxId.Size = New System.Drawing.Size(200, 24)
        Me.txtTaxId.TabIndex = 3
        Me.txtTaxId.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadLabel11.Location = New System.Drawing.Point(12, 170)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(90, 18)
        Me.RadLabel11.TabIndex = 112
        Me.RadLabel11.Text = "ที่อยู่"
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel22
        '
        Me.RadLabel22.Location = New System.Drawing.Point(12, 198)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel22.TabIndex = 113
        Me.RadLabel22.Text = "ที่อยู่ (ไทย)"
        Me.RadLabel22.ThemeName = "VisualStudio2012Light"
        '
        'txtAddressThai
        '
        Me.txtAddressThai.AutoSize = False
        Me.txtAddressThai.Location = New System.Drawing.Point(170, 194)
        Me.txtAddressThai.Multiline = True
        Me.txtAddressThai.Name = "txtAddressThai"
        Me.txtAddressThai.Size = New System.Drawing.Size(400, 48)
        Me.txtAddressThai.TabIndex = 4
        Me.txtAddressThai.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel21
        '
        Me.RadLabel21.Location = New System.Drawing.Point(12, 250)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel21.TabIndex = 115
        Me.RadLabel21.Text = "ที่อยู่ (อังกฤษ)"
        Me.RadLabel21.ThemeName = "VisualStudio2012Light"
        '
        'txtAddressEng
        '
        Me.txtAddressEng.AutoSize = False
        Me.txtAddressEng.Location = New System.Drawing.Point(170, 246)
        Me.txtAddressEng.Multiline = True
        Me.txtAddressEng.Name = "txtAddressEng"
        Me.txtAddressEng.Size = New System.Drawing.Size(400, 48)
        Me.txtAddressEng.TabIndex = 5
        Me.txtAddressEng.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(12, 302)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel8.TabIndex = 117
        Me.RadLabel8.Text = "ที่อยู่ บรรทัดที่ 1"
        Me.RadLabel8.ThemeName = "VisualStudio2012Light"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(170, 298)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(400, 24)
        Me.txtAddress1.TabIndex = 6
        Me.txtAddress1.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(12, 332)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel7.TabIndex = 119
        Me.RadLabel7.Text = "ที่อยู่ บรรทัดที่ 2"
        Me.RadLabel7.ThemeName = "VisualStudio2012Light"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(170, 328)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(400, 24)
        Me.txtAddress2.TabIndex = 7
        Me.txtAddress2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(12, 362)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel9.TabIndex = 121
        Me.RadLabel9.Text = "รหัสไปรษณีย์"
        Me.RadLabel9.ThemeName = "VisualStudio2012Light"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(170, 358)
        Me.txtPostalCode.MaxLength = 10
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(100, 24)
        Me.txtPostalCode.TabIndex = 8
        Me.txtPostalCode.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadLabel12.Location = New System.Drawing.Point(12, 394)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(120, 18)
        Me.RadLabel12.TabIndex = 123
        Me.RadLabel12.Text = "ข้อมูลการติดต่อ"
        Me.RadLabel12.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(12, 422)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel10.TabIndex = 124
        Me.RadLabel10.Text = "โทรศัพท์"
        Me.RadLabel10.ThemeName = "VisualStudio2012Light"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(170, 418)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(200, 24)
        Me.txtTelephone.TabIndex = 9
        Me.txtTelephone.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel15
        '
        Me.RadLabel15.Location = New System.Drawing.Point(12, 452)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel15.TabIndex = 126
        Me.RadLabel15.Text = "แฟกซ์"
        Me.RadLabel15.ThemeName = "VisualStudio2012Light"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(170, 448)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(200, 24)
        Me.txtFax.TabIndex = 10
        Me.txtFax.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel16
        '
        Me.RadLabel16.Location = New System.Drawing.Point(12, 482)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel16.TabIndex = 128
        Me.RadLabel16.Text = "เว็บไซต์"
        Me.RadLabel16.ThemeName = "VisualStudio2012Light"
        '
        'txtWebSite
        '
        Me.txtWebSite.Location = New System.Drawing.Point(170, 478)
        Me.txtWebSite.Name = "txtWebSite"
        Me.txtWebSite.Size = New System.Drawing.Size(400, 24)
        Me.txtWebSite.TabIndex = 11
        Me.txtWebSite.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel17
        '
        Me.RadLabel17.Location = New System.Drawing.Point(12, 512)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel17.TabIndex = 130
        Me.RadLabel17.Text = "Facebook"
        Me.RadLabel17.ThemeName = "VisualStudio2012Light"
        '
        'txtFacebook
        '
        Me.txtFacebook.Location = New System.Drawing.Point(170, 508)
        Me.txtFacebook.Name = "txtFacebook"
        Me.txtFacebook.Size = New System.Drawing.Size(400, 24)
        Me.txtFacebook.TabIndex = 12
        Me.txtFacebook.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(12, 542)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(150, 18)
        Me.RadLabel3.TabIndex = 132
        Me.RadLabel3.Text = "ผู้ติดต่อ"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(170, 538)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(400, 24)
        Me.txtContact.TabIndex = 13
        Me.txtContact.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel2
        '
        Me.RadPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel2.Controls.Add(Me.RadLabel14)
        Me.RadPanel2.Controls.Add(Me.pbPictureThumbnail)
        Me.RadPanel2.Controls.Add(Me.btnAddImage)
        Me.RadPanel2.Controls.Add(Me.btnClearImage)
        Me.RadPanel2.Controls.Add(Me.btnRotageLeft)
        Me.RadPanel2.Controls.Add(Me.RadLabel4)
        Me.RadPanel2.Location = New System.Drawing.Point(610, 56)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(278, 280)
        Me.RadPanel2.TabIndex = 14
        Me.RadPanel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.Location = New System.Drawing.Point(8, 8)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(120, 18)
        Me.RadLabel14.TabIndex = 135
        Me.RadLabel14.Text = "โลโก้บริษัท"
        Me.RadLabel14.ThemeName = "VisualStudio2012Light"
        '
        'pbPictureThumbnail
        '
        Me.pbPictureThumbnail.BackColor = System.Drawing.Color.White
        Me.pbPictureThumbnail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPictureThumbnail.Location = New System.Drawing.Point(8, 32)
        Me.pbPictureThumbnail.Name = "pbPictureThumbnail"
        Me.pbPictureThumbnail.Size = New System.Drawing.Size(262, 180)
        Me.pbPictureThumbnail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbPictureThumbnail.TabIndex = 0
        Me.pbPictureThumbnail.TabStop = False
        '
        'btnAddImage
        '
        Me.btnAddImage.Location = New System.Drawing.Point(8, 218)
        Me.btnAddImage.Name = "btnAddImage"
        Me.btnAddImage.Size = New System.Drawing.Size(84, 28)
        Me.btnAddImage.TabIndex = 1
        Me.btnAddImage.Text = "เพิ่มรูป"
        Me.btnAddImage.ThemeName = "VisualStudio2012Light"
        '
        'btnClearImage
        '
        Me.btnClearImage.Location = New System.Drawing.Point(97, 218)
        Me.btnClearImage.Name = "btnClearImage"
        Me.btnClearImage.Size = New System.Drawing.Size(84, 28)
        Me.btnClearImage.TabIndex = 2
        Me.btnClearImage.Text = "ลบรูป"
        Me.btnClearImage.ThemeName = "VisualStudio2012Light"
        '
        'btnRotageLeft
        '
        Me.btnRotageLeft.Location = New System.Drawing.Point(186, 218)
        Me.btnRotageLeft.Name = "btnRotageLeft"
        Me.btnRotageLeft.Size = New System.Drawing.Size(84, 28)
        Me.btnRotageLeft.TabIndex = 3
        Me.btnRotageLeft.Text = "หมุนรูป"
        Me.btnRotageLeft.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(8, 252)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(262, 18)
        Me.RadLabel4.TabIndex = 139
        Me.RadLabel4.Text = "รองรับไฟล์รูปภาพ jpg, gif, png, jpeg, bmp"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel18
        '
        Me.RadLabel18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel18.Location = New System.Drawing.Point(610, 344)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(278, 18)
        Me.RadLabel18.TabIndex = 140
        Me.RadLabel18.Text = "ข้อมูลบริษัทใช้แสดงบนหัวเอกสารและรายงาน"
        Me.RadLabel18.ThemeName = "VisualStudio2012Light"
        '
        'btnPrintCustomer
        '
        Me.btnPrintCustomer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintCustomer.Location = New System.Drawing.Point(610, 370)
        Me.btnPrintCustomer.Name = "btnPrintCustomer"
        Me.btnPrintCustomer.Size = New System.Drawing.Size(278, 30)
        Me.btnPrintCustomer.TabIndex = 15
        Me.btnPrintCustomer.Text = "พิมพ์ข้อมูลบริษัท"
        Me.btnPrintCustomer.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel23
        '
        Me.RadLabel23.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel23.Location = New System.Drawing.Point(610, 412)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(90, 18)
        Me.RadLabel23.TabIndex = 142
        Me.RadLabel23.Text = "อัพเดตข้อมูล"
        Me.RadLabel23.ThemeName = "VisualStudio2012Light"
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanelModify.Controls.Add(Me.btnRefresh)
        Me.RadPanelModify.Controls.Add(Me.btnSaveUser)
        Me.RadPanelModify.Location = New System.Drawing.Point(610, 434)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(278, 69)
        Me.RadPanelModify.TabIndex = 16
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(7, 5)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(84, 58)
        Me.btnRefresh.TabIndex = 1
        Me.btnRefresh.Text = "รีเฟรช"
        Me.btnRefresh.ThemeName = "VisualStudio2012Light"
        '
        'btnSaveUser
        '
        Me.btnSaveUser.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveUser.Location = New System.Drawing.Point(97, 5)
        Me.btnSaveUser.Name = "btnSaveUser"
        Me.btnSaveUser.Size = New System.Drawing.Size(175, 58)
        Me.btnSaveUser.TabIndex = 0
        Me.btnSaveUser.Text = "บันทึก"
        Me.btnSaveUser.ThemeName = "VisualStudio2012Light"
        '
        'frmMasterCompany
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(900, 576)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel20)
        Me.Controls.Add(Me.txtCompanyNameENG)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.txtBranch)
        Me.Controls.Add(Me.RadLabel13)
        Me.Controls.Add(Me.txtTaxId)
        Me.Controls.Add(Me.RadLabel11)
        Me.Controls.Add(Me.RadLabel22)
        Me.Controls.Add(Me.txtAddressThai)
        Me.Controls.Add(Me.RadLabel21)
        Me.Controls.Add(Me.txtAddressEng)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.RadLabel15)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.RadLabel16)
        Me.Controls.Add(Me.txtWebSite)
        Me.Controls.Add(Me.RadLabel17)
        Me.Controls.Add(Me.txtFacebook)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.RadPanel2)
        Me.Controls.Add(Me.RadLabel18)
        Me.Controls.Add(Me.btnPrintCustomer)
        Me.Controls.Add(Me.RadLabel23)
        Me.Controls.Add(Me.RadPanelModify)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMasterCompany"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลบริษัท/ร้าน"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyNameENG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBranch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressThai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddressEng, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelephone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebSite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFacebook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbPictureThumbnail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClearImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRotageLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrintCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        Me.RadPanelModify.PerformLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridViewTemplate1 As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtContact As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents object_3c503fa5_a694_4769_b51b_2a0352ff89cf As Telerik.WinControls.RootRadElement
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveUser As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCompanyName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPostalCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtAddress1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddress2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnPrintCustomer As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtTelephone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents txtBranch As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTaxId As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnRotageLeft As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClearImage As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnAddImage As Telerik.WinControls.UI.RadButton
    Friend WithEvents pbPictureThumbnail As System.Windows.Forms.PictureBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFax As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtWebSite As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFacebook As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddressEng As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtCompanyNameENG As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel22 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddressThai As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel23 As Telerik.WinControls.UI.RadLabel
End Class
