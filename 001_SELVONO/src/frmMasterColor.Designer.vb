<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterColor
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
        Me.txtColorCode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnBrowseSaleCD = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtColorName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.chkActive = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtReamark = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCreated = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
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
        Me.lblShowAddNew.Text = "เพิ่มสี"
        Me.lblShowAddNew.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(6, 45)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "รหัสสี"
        '
        'txtColorCode
        '
        Me.txtColorCode.Location = New System.Drawing.Point(110, 42)
        Me.txtColorCode.Name = "txtColorCode"
        Me.txtColorCode.Size = New System.Drawing.Size(120, 24)
        Me.txtColorCode.TabIndex = 0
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
        Me.RadLabel2.Text = "ชื่อสี"
        '
        'txtColorName
        '
        Me.txtColorName.Location = New System.Drawing.Point(110, 72)
        Me.txtColorName.Name = "txtColorName"
        Me.txtColorName.Size = New System.Drawing.Size(240, 24)
        Me.txtColorName.TabIndex = 2
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(6, 105)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "สถานะ"
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(110, 105)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(100, 18)
        Me.chkActive.TabIndex = 3
        Me.chkActive.Text = "ใช้งาน"
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(6, 135)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Text = "หมายเหตุ"
        '
        'txtReamark
        '
        Me.txtReamark.Location = New System.Drawing.Point(110, 132)
        Me.txtReamark.Multiline = True
        Me.txtReamark.Name = "txtReamark"
        Me.txtReamark.Size = New System.Drawing.Size(240, 48)
        Me.txtReamark.TabIndex = 4
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(6, 189)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Text = "สร้างเมื่อ"
        '
        'txtCreated
        '
        Me.txtCreated.Location = New System.Drawing.Point(110, 186)
        Me.txtCreated.ReadOnly = True
        Me.txtCreated.Name = "txtCreated"
        Me.txtCreated.Size = New System.Drawing.Size(240, 24)
        Me.txtCreated.TabStop = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(6, 219)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Text = "แก้ไขเมื่อ"
        '
        'txtLastUpdated
        '
        Me.txtLastUpdated.Location = New System.Drawing.Point(110, 216)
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
        Me.lblDisplayCancelled.Location = New System.Drawing.Point(110, 250)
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
        Me.RadPanelModify.Location = New System.Drawing.Point(104, 286)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(252, 48)
        '
        'btnNewOrder
        '
        Me.btnNewOrder.Location = New System.Drawing.Point(6, 6)
        Me.btnNewOrder.Name = "btnNewOrder"
        Me.btnNewOrder.Size = New System.Drawing.Size(90, 36)
        Me.btnNewOrder.TabIndex = 6
        Me.btnNewOrder.Text = "สร้างใหม่"
        '
        'btnSaveOrder
        '
        Me.btnSaveOrder.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnSaveOrder.Location = New System.Drawing.Point(102, 6)
        Me.btnSaveOrder.Name = "btnSaveOrder"
        Me.btnSaveOrder.Size = New System.Drawing.Size(144, 36)
        Me.btnSaveOrder.TabIndex = 5
        Me.btnSaveOrder.Text = "บันทึก"
        '
        'frmMasterColor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 346)
        Me.Controls.Add(Me.lblShowAddNew)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.txtColorCode)
        Me.Controls.Add(Me.btnBrowseSaleCD)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.txtColorName)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.txtReamark)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.txtCreated)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.txtLastUpdated)
        Me.Controls.Add(Me.lblDisplayCancelled)
        Me.Controls.Add(Me.RadPanelModify)
        Me.MaximizeBox = False
        Me.Name = "frmMasterColor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ข้อมูลสี"
        Me.RadPanelModify.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblShowAddNew As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtColorCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnBrowseSaleCD As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtColorName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents chkActive As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtReamark As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCreated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLastUpdated As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lblDisplayCancelled As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnNewOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveOrder As Telerik.WinControls.UI.RadButton
End Class
