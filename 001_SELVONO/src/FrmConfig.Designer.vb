<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfig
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
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.cboPrinterBarcode = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.cboPrinterSlip = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPaperSize50x25 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPaperSize85x60 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPaperSize32x25 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.cboDefaultIssuePrint = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.txtVatValue = New Telerik.WinControls.UI.RadTextBox()
        Me.chkVatSelected = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.SuspendLayout()
        'RadLabel1
        Me.RadLabel1.Location = New System.Drawing.Point(12, 15)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "เครื่องพิมพ์บาร์โค้ด"
        'cboPrinterBarcode
        Me.cboPrinterBarcode.Location = New System.Drawing.Point(200, 12)
        Me.cboPrinterBarcode.Name = "cboPrinterBarcode"
        Me.cboPrinterBarcode.Size = New System.Drawing.Size(320, 24)
        Me.cboPrinterBarcode.TabIndex = 0
        'RadLabel2
        Me.RadLabel2.Location = New System.Drawing.Point(12, 47)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Text = "เครื่องพิมพ์ใบเสร็จ (Slip)"
        'cboPrinterSlip
        Me.cboPrinterSlip.Location = New System.Drawing.Point(200, 44)
        Me.cboPrinterSlip.Name = "cboPrinterSlip"
        Me.cboPrinterSlip.Size = New System.Drawing.Size(320, 24)
        Me.cboPrinterSlip.TabIndex = 1
        'RadLabel3
        Me.RadLabel3.Location = New System.Drawing.Point(12, 79)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "ชื่อกระดาษ 50x25"
        'txtPaperSize50x25
        Me.txtPaperSize50x25.Location = New System.Drawing.Point(200, 76)
        Me.txtPaperSize50x25.Name = "txtPaperSize50x25"
        Me.txtPaperSize50x25.Size = New System.Drawing.Size(160, 24)
        Me.txtPaperSize50x25.TabIndex = 2
        'RadLabel4
        Me.RadLabel4.Location = New System.Drawing.Point(12, 111)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Text = "ชื่อกระดาษ 85x60"
        'txtPaperSize85x60
        Me.txtPaperSize85x60.Location = New System.Drawing.Point(200, 108)
        Me.txtPaperSize85x60.Name = "txtPaperSize85x60"
        Me.txtPaperSize85x60.Size = New System.Drawing.Size(160, 24)
        Me.txtPaperSize85x60.TabIndex = 3
        'RadLabel5
        Me.RadLabel5.Location = New System.Drawing.Point(12, 143)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Text = "ชื่อกระดาษ 32x25"
        'txtPaperSize32x25
        Me.txtPaperSize32x25.Location = New System.Drawing.Point(200, 140)
        Me.txtPaperSize32x25.Name = "txtPaperSize32x25"
        Me.txtPaperSize32x25.Size = New System.Drawing.Size(160, 24)
        Me.txtPaperSize32x25.TabIndex = 4
        'RadLabel6
        Me.RadLabel6.Location = New System.Drawing.Point(12, 175)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Text = "พิมพ์เมื่อบันทึกการเบิก/ขาย"
        'cboDefaultIssuePrint
        Me.cboDefaultIssuePrint.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        RadListDataItem1.Text = "พิมพ์ใบเสร็จ (Slip)"
        RadListDataItem2.Text = "พิมพ์ที่อยู่ลูกค้า"
        RadListDataItem3.Text = "ไม่พิมพ์"
        Me.cboDefaultIssuePrint.Items.Add(RadListDataItem1)
        Me.cboDefaultIssuePrint.Items.Add(RadListDataItem2)
        Me.cboDefaultIssuePrint.Items.Add(RadListDataItem3)
        Me.cboDefaultIssuePrint.Location = New System.Drawing.Point(200, 172)
        Me.cboDefaultIssuePrint.Name = "cboDefaultIssuePrint"
        Me.cboDefaultIssuePrint.Size = New System.Drawing.Size(200, 24)
        Me.cboDefaultIssuePrint.TabIndex = 5
        'RadLabel7
        Me.RadLabel7.Location = New System.Drawing.Point(12, 215)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Text = "ภาษีมูลค่าเพิ่ม (VAT %)"
        'txtVatValue
        Me.txtVatValue.Location = New System.Drawing.Point(200, 212)
        Me.txtVatValue.Name = "txtVatValue"
        Me.txtVatValue.Size = New System.Drawing.Size(80, 24)
        Me.txtVatValue.TabIndex = 6
        'chkVatSelected
        Me.chkVatSelected.Location = New System.Drawing.Point(300, 213)
        Me.chkVatSelected.Name = "chkVatSelected"
        Me.chkVatSelected.Size = New System.Drawing.Size(220, 22)
        Me.chkVatSelected.TabIndex = 7
        Me.chkVatSelected.Text = "คิดภาษีมูลค่าเพิ่มในเอกสาร"
        'btnSave
        Me.btnSave.Location = New System.Drawing.Point(200, 260)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 40)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "บันทึก"
        'btnRefresh
        Me.btnRefresh.Location = New System.Drawing.Point(330, 260)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(120, 40)
        Me.btnRefresh.TabIndex = 9
        Me.btnRefresh.Text = "โหลดใหม่"
        'FrmConfig
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 320)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.cboPrinterBarcode)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.cboPrinterSlip)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.txtPaperSize50x25)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.txtPaperSize85x60)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.txtPaperSize32x25)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.cboDefaultIssuePrint)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.txtVatValue)
        Me.Controls.Add(Me.chkVatSelected)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnRefresh)
        Me.Name = "FrmConfig"
        Me.Text = "ตั้งค่าระบบ"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cboPrinterBarcode As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cboPrinterSlip As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPaperSize50x25 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPaperSize85x60 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPaperSize32x25 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cboDefaultIssuePrint As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtVatValue As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents chkVatSelected As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
End Class
