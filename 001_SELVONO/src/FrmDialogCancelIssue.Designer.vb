<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDialogCancelIssue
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDialogCancelIssue))
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblItemCode = New Telerik.WinControls.UI.RadLabel()
        Me.lblItemDescription = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblReferNum = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.lblIssueRunning = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.lblActualQty = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTotal = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.lblDiscount = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.lblLocation = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.txtReason = New Telerik.WinControls.UI.RadTextBox()
        Me.btnExit = New Telerik.WinControls.UI.RadButton()
        Me.btnConfirm = New Telerik.WinControls.UI.RadButton()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblItemDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReferNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblIssueRunning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblActualQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDiscount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.ForeColor = System.Drawing.Color.White
        Me.RadLabel1.Location = New System.Drawing.Point(12, 12)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(251, 25)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "ยืนยันการยกเลิกการเบิก/ขายสินค้า"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(13, 52)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(55, 18)
        Me.RadLabel2.TabIndex = 1
        Me.RadLabel2.Text = "รหัสสินค้า:"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'lblItemCode
        '
        Me.lblItemCode.Location = New System.Drawing.Point(91, 52)
        Me.lblItemCode.Name = "lblItemCode"
        Me.lblItemCode.Size = New System.Drawing.Size(53, 18)
        Me.lblItemCode.TabIndex = 2
        Me.lblItemCode.Text = "รหัสสินค้า"
        Me.lblItemCode.ThemeName = "VisualStudio2012Light"
        '
        'lblItemDescription
        '
        Me.lblItemDescription.Location = New System.Drawing.Point(91, 76)
        Me.lblItemDescription.Name = "lblItemDescription"
        Me.lblItemDescription.Size = New System.Drawing.Size(53, 18)
        Me.lblItemDescription.TabIndex = 4
        Me.lblItemDescription.Text = "รหัสสินค้า"
        Me.lblItemDescription.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(13, 76)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(49, 18)
        Me.RadLabel5.TabIndex = 3
        Me.RadLabel5.Text = "ชื่อสินค้า:"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'lblReferNum
        '
        Me.lblReferNum.Location = New System.Drawing.Point(91, 100)
        Me.lblReferNum.Name = "lblReferNum"
        Me.lblReferNum.Size = New System.Drawing.Size(53, 18)
        Me.lblReferNum.TabIndex = 6
        Me.lblReferNum.Text = "รหัสสินค้า"
        Me.lblReferNum.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(13, 100)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(73, 18)
        Me.RadLabel7.TabIndex = 5
        Me.RadLabel7.Text = "เลือกที่เอกสาร:"
        Me.RadLabel7.ThemeName = "VisualStudio2012Light"
        '
        'lblIssueRunning
        '
        Me.lblIssueRunning.Location = New System.Drawing.Point(91, 124)
        Me.lblIssueRunning.Name = "lblIssueRunning"
        Me.lblIssueRunning.Size = New System.Drawing.Size(53, 18)
        Me.lblIssueRunning.TabIndex = 8
        Me.lblIssueRunning.Text = "รหัสสินค้า"
        Me.lblIssueRunning.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(13, 124)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(72, 18)
        Me.RadLabel9.TabIndex = 7
        Me.RadLabel9.Text = "เลขที่ในระบบ:"
        Me.RadLabel9.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(13, 162)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(89, 18)
        Me.RadLabel10.TabIndex = 8
        Me.RadLabel10.Text = "จำนวนที่ตัดสต๊อก:"
        Me.RadLabel10.ThemeName = "VisualStudio2012Light"
        '
        'lblActualQty
        '
        Me.lblActualQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblActualQty.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblActualQty.Location = New System.Drawing.Point(108, 150)
        Me.lblActualQty.Name = "lblActualQty"
        Me.lblActualQty.Size = New System.Drawing.Size(31, 30)
        Me.lblActualQty.TabIndex = 9
        Me.lblActualQty.Text = "60"
        Me.lblActualQty.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel12
        '
        Me.RadLabel12.Location = New System.Drawing.Point(13, 198)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(44, 18)
        Me.RadLabel12.TabIndex = 10
        Me.RadLabel12.Text = "ที่จัดเก็บ"
        Me.RadLabel12.ThemeName = "VisualStudio2012Light"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblTotal.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(108, 222)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(31, 30)
        Me.lblTotal.TabIndex = 12
        Me.lblTotal.Text = "60"
        Me.lblTotal.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel14
        '
        Me.RadLabel14.Location = New System.Drawing.Point(13, 231)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(58, 18)
        Me.RadLabel14.TabIndex = 11
        Me.RadLabel14.Text = "จำนวนเงิน:"
        Me.RadLabel14.ThemeName = "VisualStudio2012Light"
        '
        'lblDiscount
        '
        Me.lblDiscount.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblDiscount.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscount.Location = New System.Drawing.Point(108, 258)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Size = New System.Drawing.Size(31, 30)
        Me.lblDiscount.TabIndex = 14
        Me.lblDiscount.Text = "60"
        Me.lblDiscount.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel16
        '
        Me.RadLabel16.Location = New System.Drawing.Point(13, 267)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(70, 18)
        Me.RadLabel16.TabIndex = 13
        Me.RadLabel16.Text = "ส่วนลด/สินค้า"
        Me.RadLabel16.ThemeName = "VisualStudio2012Light"
        '
        'lblLocation
        '
        Me.lblLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.lblLocation.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.Location = New System.Drawing.Point(108, 186)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(31, 30)
        Me.lblLocation.TabIndex = 15
        Me.lblLocation.Text = "60"
        Me.lblLocation.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel18
        '
        Me.RadLabel18.Location = New System.Drawing.Point(13, 304)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(161, 18)
        Me.RadLabel18.TabIndex = 14
        Me.RadLabel18.Text = "ระบบเหตุผลที่ยกเลิก (400 อักษร):"
        Me.RadLabel18.ThemeName = "VisualStudio2012Light"
        '
        'txtReason
        '
        Me.txtReason.AutoSize = False
        Me.txtReason.Location = New System.Drawing.Point(16, 328)
        Me.txtReason.MaxLength = 400
        Me.txtReason.Multiline = True
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(508, 80)
        Me.txtReason.TabIndex = 16
        Me.txtReason.ThemeName = "VisualStudio2012Light"
        '
        'btnExit
        '
        Me.btnExit.Image = CType(resources.GetObject("btnExit.Image"), System.Drawing.Image)
        Me.btnExit.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnExit.Location = New System.Drawing.Point(293, 422)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 37)
        Me.btnExit.TabIndex = 1004
        Me.btnExit.Text = "ปิด"
        Me.btnExit.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExit.ThemeName = "VisualStudio2012Light"
        '
        'btnConfirm
        '
        Me.btnConfirm.Image = CType(resources.GetObject("btnConfirm.Image"), System.Drawing.Image)
        Me.btnConfirm.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnConfirm.Location = New System.Drawing.Point(156, 422)
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Size = New System.Drawing.Size(131, 37)
        Me.btnConfirm.TabIndex = 1005
        Me.btnConfirm.Text = "ยืนยัน"
        Me.btnConfirm.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnConfirm.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnConfirm.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RadLabel3.Location = New System.Drawing.Point(108, 466)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(320, 18)
        Me.RadLabel3.TabIndex = 1006
        Me.RadLabel3.Text = "การยกเลิกการเบิก/ขายสินค้า ระบบจะทำการคืนยอดคงเหลือให้ระบบ"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'FrmDialogCancelIssue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 490)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.RadLabel18)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblDiscount)
        Me.Controls.Add(Me.RadLabel16)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.RadLabel14)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.lblActualQty)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.lblIssueRunning)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.lblReferNum)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.lblItemDescription)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.lblItemCode)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmDialogCancelIssue"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ยืนยันการยกเลิกการเบิก/ขาย"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblItemDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReferNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblIssueRunning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblActualQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDiscount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblItemCode As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblItemDescription As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblReferNum As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblIssueRunning As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblActualQty As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblTotal As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblLocation As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtReason As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnExit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnConfirm As Telerik.WinControls.UI.RadButton
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
End Class
