<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterUser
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterUser))
        Me.GridViewTemplate1 = New Telerik.WinControls.UI.GridViewTemplate()
        Me.object_3c503fa5_a694_4769_b51b_2a0352ff89cf = New Telerik.WinControls.RootRadElement()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.lblUserCode = New Telerik.WinControls.UI.RadLabel()
        Me.txtUserCode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnBrowseProduct = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPassword = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFirstName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLastName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUserGroup = New Telerik.WinControls.UI.RadTextBox()
        Me.btnUserGroup = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.chkIsAcive = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.btnNewUser = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveUser = New Telerik.WinControls.UI.RadButton()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUserGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsAcive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.btnNewUser, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RadPanel4.Location = New System.Drawing.Point(350, 12)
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
        Me.RadLabel19.Text = "ข้อมูลผู้ใช้งาน"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel19.ThemeName = "VisualStudio2012Light"
        '
        'lblUserCode
        '
        Me.lblUserCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCode.Location = New System.Drawing.Point(12, 56)
        Me.lblUserCode.Name = "lblUserCode"
        Me.lblUserCode.Size = New System.Drawing.Size(104, 18)
        Me.lblUserCode.TabIndex = 20
        Me.lblUserCode.Text = "ชื่อเข้าระบบ(สร้าง)"
        Me.lblUserCode.ThemeName = "VisualStudio2012Light"
        '
        'txtUserCode
        '
        Me.txtUserCode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCode.Location = New System.Drawing.Point(130, 52)
        Me.txtUserCode.MaxLength = 50
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.Size = New System.Drawing.Size(150, 24)
        Me.txtUserCode.TabIndex = 0
        Me.txtUserCode.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseProduct
        '
        Me.btnBrowseProduct.Location = New System.Drawing.Point(286, 52)
        Me.btnBrowseProduct.Name = "btnBrowseProduct"
        Me.btnBrowseProduct.Size = New System.Drawing.Size(39, 24)
        Me.btnBrowseProduct.TabIndex = 1
        Me.btnBrowseProduct.Text = "..."
        Me.btnBrowseProduct.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(12, 86)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(48, 18)
        Me.RadLabel2.TabIndex = 21
        Me.RadLabel2.Text = "รหัสผ่าน"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(130, 82)
        Me.txtPassword.MaxLength = 50
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(195, 24)
        Me.txtPassword.TabIndex = 2
        Me.txtPassword.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(12, 116)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(43, 18)
        Me.RadLabel3.TabIndex = 22
        Me.RadLabel3.Text = "ชื่อจริง"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(130, 112)
        Me.txtFirstName.MaxLength = 100
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(195, 24)
        Me.txtFirstName.TabIndex = 3
        Me.txtFirstName.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(12, 146)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(48, 18)
        Me.RadLabel4.TabIndex = 23
        Me.RadLabel4.Text = "นามสกุล"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(130, 142)
        Me.txtLastName.MaxLength = 100
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(195, 24)
        Me.txtLastName.TabIndex = 4
        Me.txtLastName.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(12, 176)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel5.TabIndex = 24
        Me.RadLabel5.Text = "กลุ่มผู้ใช้งาน"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'txtUserGroup
        '
        Me.txtUserGroup.Location = New System.Drawing.Point(130, 172)
        Me.txtUserGroup.Name = "txtUserGroup"
        Me.txtUserGroup.ReadOnly = True
        Me.txtUserGroup.Size = New System.Drawing.Size(150, 24)
        Me.txtUserGroup.TabIndex = 5
        Me.txtUserGroup.ThemeName = "VisualStudio2012Light"
        '
        'btnUserGroup
        '
        Me.btnUserGroup.Location = New System.Drawing.Point(286, 172)
        Me.btnUserGroup.Name = "btnUserGroup"
        Me.btnUserGroup.Size = New System.Drawing.Size(39, 24)
        Me.btnUserGroup.TabIndex = 6
        Me.btnUserGroup.Text = "..."
        Me.btnUserGroup.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(12, 206)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel11.TabIndex = 25
        Me.RadLabel11.Text = "สถานะ"
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        '
        'chkIsAcive
        '
        Me.chkIsAcive.AutoSize = False
        Me.chkIsAcive.Location = New System.Drawing.Point(130, 206)
        Me.chkIsAcive.Name = "chkIsAcive"
        Me.chkIsAcive.Size = New System.Drawing.Size(100, 18)
        Me.chkIsAcive.TabIndex = 7
        Me.chkIsAcive.Text = "ใช้งาน"
        Me.chkIsAcive.ThemeName = "VisualStudio2012Light"
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.btnNewUser)
        Me.RadPanelModify.Controls.Add(Me.btnSaveUser)
        Me.RadPanelModify.Location = New System.Drawing.Point(12, 240)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(313, 69)
        Me.RadPanelModify.TabIndex = 8
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'btnNewUser
        '
        Me.btnNewUser.Location = New System.Drawing.Point(7, 5)
        Me.btnNewUser.Name = "btnNewUser"
        Me.btnNewUser.Size = New System.Drawing.Size(90, 58)
        Me.btnNewUser.TabIndex = 1
        Me.btnNewUser.Text = "สร้างใหม่"
        Me.btnNewUser.ThemeName = "VisualStudio2012Light"
        '
        'btnSaveUser
        '
        Me.btnSaveUser.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveUser.Location = New System.Drawing.Point(103, 5)
        Me.btnSaveUser.Name = "btnSaveUser"
        Me.btnSaveUser.Size = New System.Drawing.Size(203, 58)
        Me.btnSaveUser.TabIndex = 0
        Me.btnSaveUser.Text = "บันทึก"
        Me.btnSaveUser.ThemeName = "VisualStudio2012Light"
        '
        'frmMasterUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 330)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.lblUserCode)
        Me.Controls.Add(Me.txtUserCode)
        Me.Controls.Add(Me.btnBrowseProduct)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.txtUserGroup)
        Me.Controls.Add(Me.btnUserGroup)
        Me.Controls.Add(Me.RadLabel11)
        Me.Controls.Add(Me.chkIsAcive)
        Me.Controls.Add(Me.RadPanelModify)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmMasterUser"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลผู้ใช้งาน"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUserGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsAcive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        CType(Me.btnNewUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridViewTemplate1 As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents lblUserCode As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnBrowseProduct As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents chkIsAcive As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtUserCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFirstName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtPassword As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnUserGroup As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtUserGroup As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents object_3c503fa5_a694_4769_b51b_2a0352ff89cf As Telerik.WinControls.RootRadElement
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnNewUser As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveUser As Telerik.WinControls.UI.RadButton
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
End Class
