<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIssueInquiryByDoc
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
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn10 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn11 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition13 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIssueInquiryByDoc))
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.rgvDetails = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.dtDateTo = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.dtDateFrom = New Telerik.WinControls.UI.RadDateTimePicker()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel4
        '
        Me.RadPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(33, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.RadPanel4.Controls.Add(Me.RadLabel16)
        Me.RadPanel4.Location = New System.Drawing.Point(813, 12)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(278, 31)
        Me.RadPanel4.TabIndex = 126
        Me.RadPanel4.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel16
        '
        Me.RadLabel16.AutoSize = False
        Me.RadLabel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.RadLabel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel16.ForeColor = System.Drawing.Color.Black
        Me.RadLabel16.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(278, 31)
        Me.RadLabel16.TabIndex = 28
        Me.RadLabel16.Text = "สรุปข้อมูลตามเอกสาร"
        Me.RadLabel16.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel16.ThemeName = "Office2013Dark"
        CType(Me.RadLabel16.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0), Telerik.WinControls.RadItem).Text = "สรุปข้อมูลตามเอกสาร"
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Layouts.ImageAndTextLayoutPanel).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadLabel16.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'rgvDetails
        '
        Me.rgvDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.rgvDetails.AutoScroll = True
        Me.rgvDetails.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.rgvDetails.Cursor = System.Windows.Forms.Cursors.Default
        Me.rgvDetails.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.rgvDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.rgvDetails.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rgvDetails.Location = New System.Drawing.Point(12, 49)
        '
        '
        '
        Me.rgvDetails.MasterTemplate.AllowAddNewRow = False
        Me.rgvDetails.MasterTemplate.AllowRowResize = False
        Me.rgvDetails.MasterTemplate.AutoGenerateColumns = False
        GridViewCommandColumn3.DefaultText = "พิมพ์ใบเสร็จ"
        GridViewCommandColumn3.EnableExpressionEditor = False
        GridViewCommandColumn3.HeaderText = "รายละเอียด"
        GridViewCommandColumn3.IsPinned = True
        GridViewCommandColumn3.Name = "colViewDetail"
        GridViewCommandColumn3.PinPosition = Telerik.WinControls.UI.PinnedColumnPosition.Left
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 74
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "ReferNumber"
        GridViewTextBoxColumn8.HeaderText = "เลขที่เอกสาร"
        GridViewTextBoxColumn8.Name = "ReferNumber"
        GridViewTextBoxColumn8.Width = 115
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "OperationCode"
        GridViewTextBoxColumn9.HeaderText = "รหัสประเภท"
        GridViewTextBoxColumn9.IsVisible = False
        GridViewTextBoxColumn9.Name = "OperationCode"
        GridViewTextBoxColumn9.Width = 80
        GridViewTextBoxColumn10.EnableExpressionEditor = False
        GridViewTextBoxColumn10.FieldName = "OperationName"
        GridViewTextBoxColumn10.HeaderText = "ประเภทการทำงาน"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "OperationName"
        GridViewTextBoxColumn10.Width = 153
        GridViewTextBoxColumn11.EnableExpressionEditor = False
        GridViewTextBoxColumn11.FieldName = "Customer"
        GridViewTextBoxColumn11.HeaderText = "ลูกค้า"
        GridViewTextBoxColumn11.Name = "Customer"
        GridViewTextBoxColumn11.Width = 229
        GridViewDecimalColumn9.EnableExpressionEditor = False
        GridViewDecimalColumn9.FieldName = "TotalPrice"
        GridViewDecimalColumn9.HeaderText = "ราคาสินค้ารวม"
        GridViewDecimalColumn9.Name = "TotalPrice"
        GridViewDecimalColumn9.Width = 115
        GridViewDecimalColumn10.EnableExpressionEditor = False
        GridViewDecimalColumn10.FieldName = "DiscountTotal"
        GridViewDecimalColumn10.HeaderText = "ส่วนลดทั้งหมด"
        GridViewDecimalColumn10.Name = "DiscountTotal"
        GridViewDecimalColumn10.Width = 94
        GridViewDecimalColumn11.EnableExpressionEditor = False
        GridViewDecimalColumn11.FieldName = "GrandTotal"
        GridViewDecimalColumn11.HeaderText = "ราคาสุทธิ"
        GridViewDecimalColumn11.Name = "GrandTotal"
        GridViewDecimalColumn11.Width = 101
        GridViewTextBoxColumn12.EnableExpressionEditor = False
        GridViewTextBoxColumn12.FieldName = "ActualDate"
        GridViewTextBoxColumn12.HeaderText = "วันที่/เวลา"
        GridViewTextBoxColumn12.Name = "ActualDate"
        GridViewTextBoxColumn12.Width = 142
        GridViewTextBoxColumn13.EnableExpressionEditor = False
        GridViewTextBoxColumn13.FieldName = "ActualBy"
        GridViewTextBoxColumn13.HeaderText = "ผู้บันทึกข้อมูล"
        GridViewTextBoxColumn13.Name = "ActualBy"
        GridViewTextBoxColumn13.Width = 124
        GridViewTextBoxColumn14.EnableExpressionEditor = False
        GridViewTextBoxColumn14.FieldName = "IssueObject"
        GridViewTextBoxColumn14.HeaderText = "IssueObject"
        GridViewTextBoxColumn14.IsVisible = False
        GridViewTextBoxColumn14.Name = "IssueObject"
        Me.rgvDetails.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn3, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewDecimalColumn9, GridViewDecimalColumn10, GridViewDecimalColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14})
        Me.rgvDetails.MasterTemplate.EnableFiltering = True
        Me.rgvDetails.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.rgvDetails.MasterTemplate.ViewDefinition = TableViewDefinition13
        Me.rgvDetails.Name = "rgvDetails"
        Me.rgvDetails.ReadOnly = True
        Me.rgvDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rgvDetails.Size = New System.Drawing.Size(1079, 596)
        Me.rgvDetails.TabIndex = 127
        Me.rgvDetails.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(160, 23)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(18, 18)
        Me.RadLabel2.TabIndex = 131
        Me.RadLabel2.Text = "ถึง"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 22)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(27, 18)
        Me.RadLabel1.TabIndex = 129
        Me.RadLabel1.Text = "วันที่"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'dtDateTo
        '
        Me.dtDateTo.CustomFormat = "dd/MM/yyyy"
        Me.dtDateTo.Enabled = False
        Me.dtDateTo.ForeColor = System.Drawing.Color.Black
        Me.dtDateTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateTo.Location = New System.Drawing.Point(184, 21)
        Me.dtDateTo.MinimumSize = New System.Drawing.Size(0, 24)
        Me.dtDateTo.Name = "dtDateTo"
        Me.dtDateTo.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.dtDateTo.Size = New System.Drawing.Size(109, 24)
        Me.dtDateTo.TabIndex = 130
        Me.dtDateTo.TabStop = False
        Me.dtDateTo.Text = "16/07/2017"
        Me.dtDateTo.ThemeName = "VisualStudio2012Light"
        Me.dtDateTo.Value = New Date(2017, 7, 16, 17, 0, 31, 141)
        '
        'dtDateFrom
        '
        Me.dtDateFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtDateFrom.Enabled = False
        Me.dtDateFrom.ForeColor = System.Drawing.Color.Black
        Me.dtDateFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDateFrom.Location = New System.Drawing.Point(45, 21)
        Me.dtDateFrom.MinimumSize = New System.Drawing.Size(0, 24)
        Me.dtDateFrom.Name = "dtDateFrom"
        Me.dtDateFrom.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.dtDateFrom.Size = New System.Drawing.Size(109, 24)
        Me.dtDateFrom.TabIndex = 128
        Me.dtDateFrom.TabStop = False
        Me.dtDateFrom.Text = "16/07/2017"
        Me.dtDateFrom.ThemeName = "VisualStudio2012Light"
        Me.dtDateFrom.Value = New Date(2017, 7, 16, 17, 0, 31, 141)
        '
        'FrmIssueInquiryByDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1103, 657)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.dtDateTo)
        Me.Controls.Add(Me.dtDateFrom)
        Me.Controls.Add(Me.rgvDetails)
        Me.Controls.Add(Me.RadPanel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmIssueInquiryByDoc"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "รายงานสรุปการเบิก/ขายสินค้า (ตามเอกสาร)"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgvDetails As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents dtDateTo As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents dtDateFrom As Telerik.WinControls.UI.RadDateTimePicker
End Class
