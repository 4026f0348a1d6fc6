<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterSupplier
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
        Me.lblShowAddNew = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSupplierCode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnBrowseSaleCD = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSupplierName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddress1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddress2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPostalCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtTaxID = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.txtBranchName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.chkActive = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.txtContactName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.txtTelephone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.txtMobile = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.txtEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.txtReamark = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCreated = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLastUpdated = New Telerik.WinControls.UI.RadTextBox()
        Me.lblDisplayCancelled = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.btnNewOrder = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveOrder = New Telerik.WinControls.UI.RadButton()
        Me.RadPanelModify.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblShowAddNew
        '
        Me.lblShowAddNew.AutoSize = False
        Me.lblShowAddNew.BackColor = System.Drawing.Color.Green
        Me.lblShowAddNew.ForeColor = System.Drawing.Color.White
        Me.lblShowAddNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblShowAddNew.Location = New System.Drawing.Point(110, 6)
        Me.lblShowAddNew.Name = "lblShowAddNew"
        Me.lblShowAddNew.Size = New System.Drawing.Size(240, 28)
        Me.lblShowAddNew.Text = "เพิ่มผู้จำหน่าย"
        Me.lblShowAddNew.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(6, 45)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "รหัสผู้จำหน่าย"
        '
        'txtSupplierCode
        '
        Me.txtSupplierCode.Location = New System.Drawing.Point(110, 42)
        Me.txtSupplierCode.Name = "txtSupplierCode"
        Me.txtSupplierCode.Size = New System.Drawing.Size(120, 24)
        Me.txtSupplierCode.TabIndex = 0
        '
        'btnBrowseSaleCD
        '
        Me.btnBrowseSaleCD.Location = New System.Drawing.Point(236, 42)
        Me.btnBrowseSaleCD.Name = "btnBrowseSaleCD"
        Me.btnBrowseSaleCD.Size = New System.Drawing.Size(39, 24)
        Me.btnBrowseSaleCD.TabIndex = 1
        Me.btnBrowseSaleCD.Text = "..."
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(6, 75)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Text = "ชื่อผู้จำหน่าย"
        '
        'txtSupplierName
        '
        Me.txtSupplierName.Location = New System.Drawing.Point(110, 72)
        Me.txtSupplierName.Name = "txtSupplierName"
        Me.txtSupplierName.Size = New System.Drawing.Size(240, 24)
        Me.txtSupplierName.TabIndex = 2
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(6, 105)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "ที่อยู่ 1"
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(110, 102)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(240, 24)
        Me.txtAddress1.TabIndex = 3
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(6, 135)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Text = "ที่อยู่ 2"
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(110, 132)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(240, 24)
        Me.txtAddress2.TabIndex = 4
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(6, 165)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Text = "รหัสไปรษณีย์"
        '
        'txtPostalCode
        '
        Me.txtPostalCode.Location = New System.Drawing.Point(110, 162)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(240, 24)
        Me.txtPostalCode.TabIndex = 5
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(6, 195)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Text = "เลขผู้เสียภาษี"
        '
        'txtTaxID
        '
        Me.txtTaxID.Location = New System.Drawing.Point(110, 192)
        Me.txtTaxID.Name = "txtTaxID"
        Me.txtTaxID.Size = New System.Drawing.Size(240, 24)
        Me.txtTaxID.TabIndex = 6
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(6, 225)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Text = "สาขา"
        '
        'txtBranchName
        '
        Me.txtBranchName.Location = New System.Drawing.Point(110, 222)
        Me.txtBranchName.Name = "txtBranchName"
        Me.txtBranchName.Size = New System.Drawing.Size(240, 24)
        Me.txtBranchName.TabIndex = 7
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(6, 255)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Text = "สถานะ"
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(110, 255)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(100, 18)
        Me.chkActive.TabIndex = 8
        Me.chkActive.Text = "ใช้งาน"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(370, 45)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Text = "ผู้ติดต่อ"
        '
        'txtContactName
        '
        Me.txtContactName.Location = New System.Drawing.Point(474, 42)
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(240, 24)
        Me.txtContactName.TabIndex = 9
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(370, 75)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Text = "โทรศัพท์"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(474, 72)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(240, 24)
        Me.txtTelephone.TabIndex = 10
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(370, 105)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Text = "มือถือ"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(474, 102)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(240, 24)
        Me.txtMobile.TabIndex = 11
        '
        'RadLabel12
        '
        Me.RadLabel12.Location = New System.Drawing.Point(370, 135)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Text = "อีเมล"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(474, 132)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(240, 24)
        Me.txtEmail.TabIndex = 12
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(370, 165)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Text = "หมายเหตุ"
        '
        'txtReamark
        '
        Me.txtReamark.Location = New System.Drawing.Point(474, 162)
        Me.txtReamark.Multiline = True
        Me.txtReamark.Name = "txtReamark"
        Me.txtReamark.Size = New System.Drawing.Size(240, 48)
        Me.txtReamark.TabIndex = 13
        '
        'RadLabel14
        '
        Me.RadLabel14.Location = New System.Drawing.Point(370, 219)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Text = "สร้างเมื่อ"
        '
        'txtCreated
        '
        Me.txtCreated.Location = New System.Drawing.Point(474, 216)
        Me.txtCreated.ReadOnly = True
        Me.txtCreated.Name = "txtCreated"
        Me.txtCreated.Size = New System.Drawing.Size(240, 24)
        Me.txtCreated.TabStop = False
        '
        'RadLabel15
        '
        Me.RadLabel15.Location = New System.Drawing.Point(370, 249)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Text = "แก้ไขเมื่อ"
        '
        'txtLastUpdated
        '
        Me.txtLastUpdated.Location = New System.Drawing.Point(474, 246)
        Me.txtLastUpdated.ReadOnly = True
        Me.txtLastUpdated.Name = "txtLastUpdated"
        Me.txtLastUpdated.Size = New System.Drawing.Size(240, 24)
        Me.txtLastUpdated.TabStop = False
        '
        'lblDisplayCancelled
        '
        Me.lblDisplayCancelled.AutoSize = False
        Me.lblDisplayCancelled.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDisplayCancelled.ForeColor = System.Drawing.Color.White
        Me.lblDisplayCancelled.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblDisplayCancelled.Location = New System.Drawing.Point(110, 286)
        Me.lblDisplayCancelled.Name = "lblDisplayCancelled"
        Me.lblDisplayCancelled.Size = New System.Drawing.Size(240, 30)
        Me.lblDisplayCancelled.Text = "ยกเลิกการใช้งาน"
        Me.lblDisplayCancelled.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblDisplayCancelled.Visible = False
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.btnNewOrder)
        Me.RadPanelModify.Controls.Add(Me.btnSaveOrder)
        Me.RadPanelModify.Location = New System.Drawing.Point(104, 322)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(252, 48)
        '
        'btnNewOrder
        '
        Me.btnNewOrder.Location = New System.Drawing.Point(6, 6)
        Me.btnNewOrder.Name = "btnNewOrder"
        Me.btnNewOrder.Size = New System.Drawing.Size(90, 36)
        Me.btnNewOrder.TabIndex = 15
        Me.btnNewOrder.Text = "สร้างใหม่"
        '
        'btnSaveOrder
        '
        Me.btnSaveOrder.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaveOrder.Location = New System.Drawing.Point(102, 6)
        Me.btnSaveOrder.Name = "btnSaveOrder"
        Me.btnSaveOrder.Size = New System.Drawing.Size(144, 36)
        Me.btnSaveOrder.TabIndex = 14
        Me.btnSaveOrder.Text = "บันทึก"
        '
        'frmMasterSupplier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(730, 382)
        Me.Controls.Add(Me.lblShowAddNew)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.txtSupplierCode)
        Me.Controls.Add(Me.btnBrowseSaleCD)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.txtSupplierName)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.txtPostalCode)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.txtTaxID)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.txtBranchName)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.txtContactName)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.RadLabel11)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.RadLabel13)
        Me.Controls.Add(Me.txtReamark)
        Me.Controls.Add(Me.RadLabel14)
        Me.Controls.Add(Me.txtCreated)
        Me.Controls.Add(Me.RadLabel15)
        Me.Controls.Add(Me.txtLastUpdated)
        Me.Controls.Add(Me.lblDisplayCancelled)
        Me.Controls.Add(Me.RadPanelModify)
        Me.MaximizeBox = False
        Me.Name = "frmMasterSupplier"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลผู้จำหน่าย"
        Me.RadPanelModify.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblShowAddNew As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSupplierCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnBrowseSaleCD As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSupplierName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddress1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddress2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPostalCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTaxID As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtBranchName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents chkActive As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtContactName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTelephone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtMobile As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtReamark As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCreated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLastUpdated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lblDisplayCancelled As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnNewOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveOrder As Telerik.WinControls.UI.RadButton
End Class
