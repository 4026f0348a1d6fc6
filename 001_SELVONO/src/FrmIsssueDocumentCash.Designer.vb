<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIsssueDocumentCash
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmIsssueDocumentCash))
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadCheckBox1 = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnPrintCustomer = New Telerik.WinControls.UI.RadButton()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton3 = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadCheckBox2 = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadCheckBox3 = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadCheckBox4 = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadCheckBox5 = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadCheckBox6 = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCheckBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrintCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadCheckBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCheckBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCheckBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCheckBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCheckBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel11
        '
        Me.RadLabel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.Location = New System.Drawing.Point(12, 12)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(138, 30)
        Me.RadLabel11.TabIndex = 77
        Me.RadLabel11.Text = "การชำระเงินสด"
        Me.RadLabel11.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        '
        'RadCheckBox1
        '
        Me.RadCheckBox1.AutoSize = False
        Me.RadCheckBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadCheckBox1.Location = New System.Drawing.Point(8, 91)
        Me.RadCheckBox1.Name = "RadCheckBox1"
        Me.RadCheckBox1.Size = New System.Drawing.Size(130, 42)
        Me.RadCheckBox1.TabIndex = 140
        Me.RadCheckBox1.Text = "แสดงตัวอย่างก่อนพิมพ์"
        Me.RadCheckBox1.ThemeName = "VisualStudio2012Light"
        '
        'btnPrintCustomer
        '
        Me.btnPrintCustomer.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.btnPrintCustomer.Image = CType(resources.GetObject("btnPrintCustomer.Image"), System.Drawing.Image)
        Me.btnPrintCustomer.Location = New System.Drawing.Point(8, 30)
        Me.btnPrintCustomer.Name = "btnPrintCustomer"
        Me.btnPrintCustomer.Size = New System.Drawing.Size(210, 42)
        Me.btnPrintCustomer.TabIndex = 1027
        Me.btnPrintCustomer.TabStop = False
        Me.btnPrintCustomer.Text = "พิมพ์สติ๊กเกอร์ที่อยู่ลูกค้า (8.5x6 ซม.)"
        Me.btnPrintCustomer.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintCustomer.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPrintCustomer.ThemeName = "VisualStudio2012Light"
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadButton1.Image = CType(resources.GetObject("RadButton1.Image"), System.Drawing.Image)
        Me.RadButton1.Location = New System.Drawing.Point(8, 78)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(210, 42)
        Me.RadButton1.TabIndex = 1029
        Me.RadButton1.TabStop = False
        Me.RadButton1.Text = "พิมพ์ที่อยู่ลูกค้า (A4)"
        Me.RadButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadButton1.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(8, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(60, 21)
        Me.RadLabel1.TabIndex = 1028
        Me.RadLabel1.Text = "พิมพ์ที่อยู่"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(8, 4)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(115, 21)
        Me.RadLabel2.TabIndex = 1030
        Me.RadLabel2.Text = "พิมพ์ใบเสร็จรับเงิน"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'RadButton2
        '
        Me.RadButton2.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadButton2.Image = CType(resources.GetObject("RadButton2.Image"), System.Drawing.Image)
        Me.RadButton2.Location = New System.Drawing.Point(8, 43)
        Me.RadButton2.Name = "RadButton2"
        Me.RadButton2.Size = New System.Drawing.Size(294, 42)
        Me.RadButton2.TabIndex = 1031
        Me.RadButton2.TabStop = False
        Me.RadButton2.Text = "พิมพ์สลิป (ใบเสร็จขนาดย่อ)"
        Me.RadButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadButton2.ThemeName = "VisualStudio2012Light"
        '
        'RadButton3
        '
        Me.RadButton3.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.RadButton3.Image = CType(resources.GetObject("RadButton3.Image"), System.Drawing.Image)
        Me.RadButton3.Location = New System.Drawing.Point(327, 43)
        Me.RadButton3.Name = "RadButton3"
        Me.RadButton3.Size = New System.Drawing.Size(294, 42)
        Me.RadButton3.TabIndex = 1032
        Me.RadButton3.TabStop = False
        Me.RadButton3.Text = "ใบกำกับภาษี / ใบส่งสินค้า / ใบเสร็จรับเงิน (ขนาด A4)"
        Me.RadButton3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadButton3.ThemeName = "VisualStudio2012Light"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(269, 527)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(170, 50)
        Me.btnCancel.TabIndex = 1034
        Me.btnCancel.Text = "ปิดหน้าต่าง (Esc)"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel1
        '
        Me.RadPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel1.Controls.Add(Me.RadLabel7)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Controls.Add(Me.RadLabel5)
        Me.RadPanel1.Controls.Add(Me.RadCheckBox6)
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.RadCheckBox5)
        Me.RadPanel1.Controls.Add(Me.RadCheckBox4)
        Me.RadPanel1.Controls.Add(Me.RadCheckBox3)
        Me.RadPanel1.Controls.Add(Me.RadCheckBox2)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.RadCheckBox1)
        Me.RadPanel1.Controls.Add(Me.RadButton2)
        Me.RadPanel1.Controls.Add(Me.RadButton3)
        Me.RadPanel1.Location = New System.Drawing.Point(12, 54)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(676, 259)
        Me.RadPanel1.TabIndex = 1035
        Me.RadPanel1.ThemeName = "VisualStudio2012Light"
        '
        'RadPanel2
        '
        Me.RadPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel2.Controls.Add(Me.RadLabel1)
        Me.RadPanel2.Controls.Add(Me.btnPrintCustomer)
        Me.RadPanel2.Controls.Add(Me.RadButton1)
        Me.RadPanel2.Location = New System.Drawing.Point(12, 333)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(676, 172)
        Me.RadPanel2.TabIndex = 1036
        Me.RadPanel2.ThemeName = "VisualStudio2012Light"
        '
        'RadCheckBox2
        '
        Me.RadCheckBox2.AutoSize = False
        Me.RadCheckBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadCheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadCheckBox2.Location = New System.Drawing.Point(327, 91)
        Me.RadCheckBox2.Name = "RadCheckBox2"
        Me.RadCheckBox2.Size = New System.Drawing.Size(241, 24)
        Me.RadCheckBox2.TabIndex = 1033
        Me.RadCheckBox2.Text = "ต้นฉบับใบกำกับภาษี / ใบส่งสินค้า"
        Me.RadCheckBox2.ThemeName = "VisualStudio2012Light"
        Me.RadCheckBox2.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadCheckBox3
        '
        Me.RadCheckBox3.AutoSize = False
        Me.RadCheckBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadCheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadCheckBox3.Location = New System.Drawing.Point(327, 121)
        Me.RadCheckBox3.Name = "RadCheckBox3"
        Me.RadCheckBox3.Size = New System.Drawing.Size(241, 24)
        Me.RadCheckBox3.TabIndex = 1034
        Me.RadCheckBox3.Text = "สำเนาใบกำกับภาษี / ใบส่งสินค้า"
        Me.RadCheckBox3.ThemeName = "VisualStudio2012Light"
        Me.RadCheckBox3.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadCheckBox4
        '
        Me.RadCheckBox4.AutoSize = False
        Me.RadCheckBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadCheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadCheckBox4.Location = New System.Drawing.Point(327, 181)
        Me.RadCheckBox4.Name = "RadCheckBox4"
        Me.RadCheckBox4.Size = New System.Drawing.Size(241, 24)
        Me.RadCheckBox4.TabIndex = 1035
        Me.RadCheckBox4.Text = "ต้นฉบับใบเสร็จรับเงิน"
        Me.RadCheckBox4.ThemeName = "VisualStudio2012Light"
        Me.RadCheckBox4.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadCheckBox5
        '
        Me.RadCheckBox5.AutoSize = False
        Me.RadCheckBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadCheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadCheckBox5.Location = New System.Drawing.Point(327, 211)
        Me.RadCheckBox5.Name = "RadCheckBox5"
        Me.RadCheckBox5.Size = New System.Drawing.Size(241, 24)
        Me.RadCheckBox5.TabIndex = 1034
        Me.RadCheckBox5.Text = "สำเนาใบเสร็จรับเงิน"
        Me.RadCheckBox5.ThemeName = "VisualStudio2012Light"
        Me.RadCheckBox5.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadLabel3
        '
        Me.RadLabel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.ForeColor = System.Drawing.Color.White
        Me.RadLabel3.Location = New System.Drawing.Point(574, 94)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(64, 18)
        Me.RadLabel3.TabIndex = 1036
        Me.RadLabel3.Text = "สำหรับลูกค้า"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.ForeColor = System.Drawing.Color.White
        Me.RadLabel4.Location = New System.Drawing.Point(574, 124)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(62, 18)
        Me.RadLabel4.TabIndex = 1037
        Me.RadLabel4.Text = "สำหรับบัญชี"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.ForeColor = System.Drawing.Color.White
        Me.RadLabel5.Location = New System.Drawing.Point(574, 154)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(67, 18)
        Me.RadLabel5.TabIndex = 1039
        Me.RadLabel5.Text = "สำหรับบริษัท"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'RadCheckBox6
        '
        Me.RadCheckBox6.AutoSize = False
        Me.RadCheckBox6.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(221, Byte), Integer))
        Me.RadCheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.RadCheckBox6.Location = New System.Drawing.Point(327, 151)
        Me.RadCheckBox6.Name = "RadCheckBox6"
        Me.RadCheckBox6.Size = New System.Drawing.Size(241, 24)
        Me.RadCheckBox6.TabIndex = 1038
        Me.RadCheckBox6.Text = "สำเนาใบกำกับภาษี / ใบส่งสินค้า"
        Me.RadCheckBox6.ThemeName = "VisualStudio2012Light"
        Me.RadCheckBox6.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadLabel6
        '
        Me.RadLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(577, 187)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(64, 18)
        Me.RadLabel6.TabIndex = 1040
        Me.RadLabel6.Text = "สำหรับลูกค้า"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel7
        '
        Me.RadLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(577, 214)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(67, 18)
        Me.RadLabel7.TabIndex = 1041
        Me.RadLabel7.Text = "สำหรับบริษัท"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadLabel7.ThemeName = "VisualStudio2012Light"
        '
        'FrmIsssueDocumentCash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 589)
        Me.Controls.Add(Me.RadPanel2)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.RadLabel11)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmIsssueDocumentCash"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "เลือกการพิมพ์เอกสาร (แบบเงินสด)"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCheckBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrintCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.RadCheckBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCheckBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCheckBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCheckBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCheckBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadCheckBox1 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnPrintCustomer As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton3 As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadCheckBox2 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadCheckBox5 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadCheckBox4 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadCheckBox3 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadCheckBox6 As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
End Class
