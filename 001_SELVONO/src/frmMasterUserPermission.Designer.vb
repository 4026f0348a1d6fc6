<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterUserPermission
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMasterUserPermission))
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Me.GridViewTemplate1 = New Telerik.WinControls.UI.GridViewTemplate()
        Me.object_3c503fa5_a694_4769_b51b_2a0352ff89cf = New Telerik.WinControls.RootRadElement()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.lblUserCode = New Telerik.WinControls.UI.RadLabel()
        Me.txtUserCode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnBrowseProduct = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFirstName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLastName = New Telerik.WinControls.UI.RadTextBox()
        Me.rgvDetails = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.btnSavePermission = New Telerik.WinControls.UI.RadButton()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUserCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.btnSavePermission, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RadLabel19.Text = "กำหนดสิทธิ์ผู้ใช้งาน"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel19.ThemeName = "VisualStudio2012Light"
        '
        'lblUserCode
        '
        Me.lblUserCode.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCode.Location = New System.Drawing.Point(12, 16)
        Me.lblUserCode.Name = "lblUserCode"
        Me.lblUserCode.Size = New System.Drawing.Size(62, 18)
        Me.lblUserCode.TabIndex = 20
        Me.lblUserCode.Text = "User Code"
        Me.lblUserCode.ThemeName = "VisualStudio2012Light"
        '
        'txtUserCode
        '
        Me.txtUserCode.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserCode.Location = New System.Drawing.Point(100, 12)
        Me.txtUserCode.Name = "txtUserCode"
        Me.txtUserCode.Size = New System.Drawing.Size(150, 24)
        Me.txtUserCode.TabIndex = 0
        Me.txtUserCode.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseProduct
        '
        Me.btnBrowseProduct.Location = New System.Drawing.Point(256, 12)
        Me.btnBrowseProduct.Name = "btnBrowseProduct"
        Me.btnBrowseProduct.Size = New System.Drawing.Size(39, 24)
        Me.btnBrowseProduct.TabIndex = 1
        Me.btnBrowseProduct.Text = "..."
        Me.btnBrowseProduct.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(12, 46)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(40, 18)
        Me.RadLabel3.TabIndex = 21
        Me.RadLabel3.Text = "ชื่อจริง"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(100, 42)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.ReadOnly = True
        Me.txtFirstName.Size = New System.Drawing.Size(195, 24)
        Me.txtFirstName.TabIndex = 2
        Me.txtFirstName.TabStop = False
        Me.txtFirstName.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(310, 46)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel4.TabIndex = 22
        Me.RadLabel4.Text = "นามสกุล"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(370, 42)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.ReadOnly = True
        Me.txtLastName.Size = New System.Drawing.Size(195, 24)
        Me.txtLastName.TabIndex = 3
        Me.txtLastName.TabStop = False
        Me.txtLastName.ThemeName = "VisualStudio2012Light"
        '
        'rgvDetails
        '
        Me.rgvDetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgvDetails.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.rgvDetails.Location = New System.Drawing.Point(12, 76)
        '
        'rgvDetails
        '
        Me.rgvDetails.MasterTemplate.AllowAddNewRow = False
        Me.rgvDetails.MasterTemplate.AllowDeleteRow = False
        Me.rgvDetails.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "FunctionKey"
        GridViewTextBoxColumn1.HeaderText = "FunctionKey"
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "FunctionKey"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn2.FieldName = "FunctionID"
        GridViewTextBoxColumn2.HeaderText = "รหัสฟังก์ชัน"
        GridViewTextBoxColumn2.Name = "FunctionID"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 170
        GridViewTextBoxColumn3.FieldName = "FunctionGroup"
        GridViewTextBoxColumn3.HeaderText = "กลุ่มฟังก์ชัน"
        GridViewTextBoxColumn3.Name = "FunctionGroup"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 140
        GridViewTextBoxColumn4.FieldName = "Description"
        GridViewTextBoxColumn4.HeaderText = "รายละเอียด"
        GridViewTextBoxColumn4.Name = "Description"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 300
        GridViewCheckBoxColumn1.FieldName = "IsAccess"
        GridViewCheckBoxColumn1.HeaderText = "เข้าใช้งาน"
        GridViewCheckBoxColumn1.Name = "IsAccess"
        GridViewCheckBoxColumn1.Width = 90
        GridViewCheckBoxColumn2.FieldName = "IsModify"
        GridViewCheckBoxColumn2.HeaderText = "แก้ไขข้อมูล"
        GridViewCheckBoxColumn2.Name = "IsModify"
        GridViewCheckBoxColumn2.Width = 90
        Me.rgvDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewCheckBoxColumn1, GridViewCheckBoxColumn2})
        Me.rgvDetails.MasterTemplate.EnableGrouping = False
        Me.rgvDetails.Name = "rgvDetails"
        Me.rgvDetails.Size = New System.Drawing.Size(876, 396)
        Me.rgvDetails.TabIndex = 4
        Me.rgvDetails.Text = "RadGridView1"
        Me.rgvDetails.ThemeName = "VisualStudio2012Light"
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadPanelModify.Controls.Add(Me.btnSavePermission)
        Me.RadPanelModify.Location = New System.Drawing.Point(12, 480)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(230, 69)
        Me.RadPanelModify.TabIndex = 5
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'btnSavePermission
        '
        Me.btnSavePermission.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSavePermission.Location = New System.Drawing.Point(7, 5)
        Me.btnSavePermission.Name = "btnSavePermission"
        Me.btnSavePermission.Size = New System.Drawing.Size(216, 58)
        Me.btnSavePermission.TabIndex = 0
        Me.btnSavePermission.Text = "บันทึกสิทธิ์การใช้งาน"
        Me.btnSavePermission.ThemeName = "VisualStudio2012Light"
        '
        'frmMasterUserPermission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.lblUserCode)
        Me.Controls.Add(Me.txtUserCode)
        Me.Controls.Add(Me.btnBrowseProduct)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.rgvDetails)
        Me.Controls.Add(Me.RadPanelModify)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMasterUserPermission"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "กำหนดสิทธิ์ผู้ใช้งาน"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUserCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        CType(Me.btnSavePermission, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridViewTemplate1 As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents lblUserCode As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnBrowseProduct As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtUserCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFirstName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents object_3c503fa5_a694_4769_b51b_2a0352ff89cf As Telerik.WinControls.RootRadElement
    Friend WithEvents rgvDetails As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnSavePermission As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
End Class
