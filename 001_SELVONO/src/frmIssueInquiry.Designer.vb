<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIssueInquiry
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
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.dtDateFrom = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.dtDateTo = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtReferNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtItemCode = New Telerik.WinControls.UI.RadTextBox()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.btnByDocument = New Telerik.WinControls.UI.RadButton()
        Me.rgvDetails = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel1.SuspendLayout()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.dtDateFrom)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.dtDateTo)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.txtReferNumber)
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.txtItemCode)
        Me.RadPanel1.Controls.Add(Me.btnSearch)
        Me.RadPanel1.Controls.Add(Me.btnByDocument)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1100, 44)
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 14)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Text = "วันที่"
        '
        'dtDateFrom
        '
        Me.dtDateFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateFrom.Location = New System.Drawing.Point(50, 10)
        Me.dtDateFrom.Name = "dtDateFrom"
        Me.dtDateFrom.Size = New System.Drawing.Size(110, 24)
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(168, 14)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Text = "ถึง"
        '
        'dtDateTo
        '
        Me.dtDateTo.CustomFormat = "dd/MM/yyyy"
        Me.dtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateTo.Location = New System.Drawing.Point(195, 10)
        Me.dtDateTo.Name = "dtDateTo"
        Me.dtDateTo.Size = New System.Drawing.Size(110, 24)
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(300, 14)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Text = "เลขที่เอกสาร"
        '
        'txtReferNumber
        '
        Me.txtReferNumber.Location = New System.Drawing.Point(370, 10)
        Me.txtReferNumber.Name = "txtReferNumber"
        Me.txtReferNumber.Size = New System.Drawing.Size(110, 24)
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(490, 14)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Text = "สินค้า"
        '
        'txtItemCode
        '
        Me.txtItemCode.Location = New System.Drawing.Point(525, 10)
        Me.txtItemCode.Name = "txtItemCode"
        Me.txtItemCode.Size = New System.Drawing.Size(110, 24)
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(645, 9)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(70, 26)
        Me.btnSearch.Text = "ค้นหา"
        '
        'btnByDocument
        '
        Me.btnByDocument.Location = New System.Drawing.Point(725, 9)
        Me.btnByDocument.Name = "btnByDocument"
        Me.btnByDocument.Size = New System.Drawing.Size(110, 26)
        Me.btnByDocument.Text = "สรุปตามเอกสาร"
        '
        'rgvDetails
        '
        Me.rgvDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgvDetails.MasterTemplate.AllowAddNewRow = False
        Me.rgvDetails.MasterTemplate.AutoGenerateColumns = False
        GridViewCommandColumn1.DefaultText = "ยกเลิก"
        GridViewCommandColumn1.HeaderText = "ยกเลิก"
        GridViewCommandColumn1.Name = "colCancel"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 60
        GridViewTextBoxColumn1.FieldName = "ReferNumber"
        GridViewTextBoxColumn1.HeaderText = "เลขที่เอกสาร"
        GridViewTextBoxColumn1.Name = "ReferNumber"
        GridViewTextBoxColumn1.Width = 120
        GridViewTextBoxColumn2.FieldName = "ActualDate"
        GridViewTextBoxColumn2.FormatString = "{0:dd/MM/yyyy HH:mm}"
        GridViewTextBoxColumn2.HeaderText = "วันที่/เวลา"
        GridViewTextBoxColumn2.Name = "ActualDate"
        GridViewTextBoxColumn2.Width = 120
        GridViewTextBoxColumn3.FieldName = "ItemCode"
        GridViewTextBoxColumn3.HeaderText = "รหัสสินค้า"
        GridViewTextBoxColumn3.Name = "ItemCode"
        GridViewTextBoxColumn3.Width = 110
        GridViewTextBoxColumn4.FieldName = "ItemDescription1"
        GridViewTextBoxColumn4.HeaderText = "รายละเอียดสินค้า"
        GridViewTextBoxColumn4.Name = "ItemDescription1"
        GridViewTextBoxColumn4.Width = 180
        GridViewTextBoxColumn5.FieldName = "LocationCode"
        GridViewTextBoxColumn5.HeaderText = "ที่จัดเก็บ"
        GridViewTextBoxColumn5.Name = "LocationCode"
        GridViewTextBoxColumn5.Width = 70
        GridViewDecimalColumn1.FieldName = "ActualQty"
        GridViewDecimalColumn1.FormatString = "{0:#,##0.##}"
        GridViewDecimalColumn1.HeaderText = "จำนวน"
        GridViewDecimalColumn1.Name = "ActualQty"
        GridViewDecimalColumn1.Width = 60
        GridViewDecimalColumn2.FieldName = "SalesValue"
        GridViewDecimalColumn2.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn2.HeaderText = "ราคาขาย"
        GridViewDecimalColumn2.Name = "SalesValue"
        GridViewDecimalColumn2.Width = 80
        GridViewDecimalColumn3.FieldName = "TotalPrice"
        GridViewDecimalColumn3.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn3.HeaderText = "ราคารวม"
        GridViewDecimalColumn3.Name = "TotalPrice"
        GridViewDecimalColumn3.Width = 80
        GridViewDecimalColumn4.FieldName = "DiscountByItem"
        GridViewDecimalColumn4.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn4.HeaderText = "ส่วนลด/สินค้า"
        GridViewDecimalColumn4.Name = "DiscountByItem"
        GridViewDecimalColumn4.Width = 80
        GridViewDecimalColumn5.FieldName = "DiscountByDoc"
        GridViewDecimalColumn5.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn5.HeaderText = "ส่วนลด/เอกสาร"
        GridViewDecimalColumn5.Name = "DiscountByDoc"
        GridViewDecimalColumn5.Width = 80
        GridViewDecimalColumn6.FieldName = "GrandTotal"
        GridViewDecimalColumn6.FormatString = "{0:#,##0.00}"
        GridViewDecimalColumn6.HeaderText = "ราคาสุทธิ"
        GridViewDecimalColumn6.Name = "GrandTotal"
        GridViewDecimalColumn6.Width = 80
        GridViewTextBoxColumn6.FieldName = "ActualBy"
        GridViewTextBoxColumn6.HeaderText = "ผู้บันทึกข้อมูล"
        GridViewTextBoxColumn6.Name = "ActualBy"
        GridViewTextBoxColumn6.Width = 90
        GridViewCheckBoxColumn1.FieldName = "IsActive"
        GridViewCheckBoxColumn1.HeaderText = "ใช้งาน"
        GridViewCheckBoxColumn1.Name = "IsActive"
        GridViewCheckBoxColumn1.Width = 50
        GridViewTextBoxColumn7.FieldName = "CancelReason"
        GridViewTextBoxColumn7.HeaderText = "เหตุผลที่ยกเลิก"
        GridViewTextBoxColumn7.Name = "CancelReason"
        GridViewTextBoxColumn7.Width = 180
        GridViewTextBoxColumn8.FieldName = "IssueObject"
        GridViewTextBoxColumn8.HeaderText = "IssueObject"
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.Name = "IssueObject"
        GridViewTextBoxColumn8.Width = 50
        Me.rgvDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewDecimalColumn5, GridViewDecimalColumn6, GridViewTextBoxColumn6, GridViewCheckBoxColumn1, GridViewTextBoxColumn7, GridViewTextBoxColumn8})
        Me.rgvDetails.Name = "rgvDetails"
        Me.rgvDetails.ReadOnly = True
        '
        'frmIssueInquiry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.rgvDetails)
        Me.Controls.Add(Me.RadPanel1)
        Me.Name = "frmIssueInquiry"
        Me.Text = "รายงานการเบิก/ขายสินค้า"
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtDateFrom As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtDateTo As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtReferNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtItemCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnByDocument As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgvDetails As Telerik.WinControls.UI.RadGridView
End Class
