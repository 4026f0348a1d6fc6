<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivate))
        Me.VisualStudio2012DarkTheme1 = New Telerik.WinControls.Themes.VisualStudio2012DarkTheme()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtHardwareId = New Telerik.WinControls.UI.RadTextBox()
        Me.btnCopy = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtActivateKey = New Telerik.WinControls.UI.RadTextBox()
        Me.btnActivate = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCurrentEdition = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHardwareId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCopy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtActivateKey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentEdition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 7)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(127, 18)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "รหัสเครื่อง (Hardware ID)"
        Me.RadLabel1.ThemeName = "VisualStudio2012Dark"
        '
        'txtHardwareId
        '
        Me.txtHardwareId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHardwareId.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtHardwareId.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHardwareId.Location = New System.Drawing.Point(12, 31)
        Me.txtHardwareId.Name = "txtHardwareId"
        Me.txtHardwareId.ReadOnly = True
        Me.txtHardwareId.Size = New System.Drawing.Size(287, 38)
        Me.txtHardwareId.TabIndex = 1
        Me.txtHardwareId.Text = "F6CC367F774A2B79"
        Me.txtHardwareId.ThemeName = "VisualStudio2012Dark"
        '
        'btnCopy
        '
        Me.btnCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopy.Location = New System.Drawing.Point(234, 4)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(65, 24)
        Me.btnCopy.TabIndex = 2
        Me.btnCopy.Text = "คัดลอกรหัส"
        Me.btnCopy.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(12, 87)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(146, 18)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "รหัสเปิดใช้งาน (Activate Key)"
        Me.RadLabel2.ThemeName = "VisualStudio2012Dark"
        '
        'txtActivateKey
        '
        Me.txtActivateKey.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActivateKey.Location = New System.Drawing.Point(12, 118)
        Me.txtActivateKey.Name = "txtActivateKey"
        Me.txtActivateKey.Size = New System.Drawing.Size(287, 49)
        Me.txtActivateKey.TabIndex = 4
        Me.txtActivateKey.Text = "XXXXXX"
        Me.txtActivateKey.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtActivateKey.ThemeName = "VisualStudio2012Dark"
        '
        'btnActivate
        '
        Me.btnActivate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnActivate.Image = CType(resources.GetObject("btnActivate.Image"), System.Drawing.Image)
        Me.btnActivate.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnActivate.Location = New System.Drawing.Point(330, 118)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(165, 49)
        Me.btnActivate.TabIndex = 3
        Me.btnActivate.Text = "ลงทะเบียน (Acitvate)"
        Me.btnActivate.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnActivate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnActivate.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(12, 175)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(66, 18)
        Me.RadLabel5.TabIndex = 7
        Me.RadLabel5.Text = "รุ่นโปรแกรม"
        Me.RadLabel5.ThemeName = "VisualStudio2012Dark"
        '
        'lblCurrentEdition
        '
        Me.lblCurrentEdition.AutoSize = False
        Me.lblCurrentEdition.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblCurrentEdition.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentEdition.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentEdition.Location = New System.Drawing.Point(123, 173)
        Me.lblCurrentEdition.Name = "lblCurrentEdition"
        Me.lblCurrentEdition.Size = New System.Drawing.Size(176, 26)
        Me.lblCurrentEdition.TabIndex = 8
        Me.lblCurrentEdition.Text = "ทดลองใช้งาน"
        Me.lblCurrentEdition.ThemeName = "VisualStudio2012Dark"
        DirectCast(Me.lblCurrentEdition.GetChildAt(0), Telerik.WinControls.RadItem).Text = "ทดลองใช้งาน"
        CType(Me.lblCurrentEdition.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        CType(Me.lblCurrentEdition.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(8, 218)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(109, 18)
        Me.RadLabel4.TabIndex = 10
        Me.RadLabel4.Text = "ขั้นตอนการลงทะเบียน"
        Me.RadLabel4.ThemeName = "VisualStudio2012Dark"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(123, 239)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(192, 13)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.facebook.com/VendorPage"
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(123, 260)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(172, 18)
        Me.RadLabel6.TabIndex = 12
        Me.RadLabel6.Text = "โทร 080-0000000 , 080-000-0000"
        Me.RadLabel6.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(123, 280)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(101, 18)
        Me.RadLabel8.TabIndex = 13
        Me.RadLabel8.Text = "Line id: @vendorid"
        Me.RadLabel8.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(123, 218)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(381, 18)
        Me.RadLabel9.TabIndex = 14
        Me.RadLabel9.Text = "1. คัดลองรหัสเครื่อง (Hardware ID) ส่งข้อความ หรือ Email เพื่อขอรหัสเปิดใช้งาน"
        Me.RadLabel9.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(123, 317)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(367, 18)
        Me.RadLabel10.TabIndex = 15
        Me.RadLabel10.Text = "2. นำรหัสเปิดใช้งาน (Activate Key) ที่ได้มาใส่ในช่อง และคลิกปุ่ม ""ลงทะเบียน"""
        Me.RadLabel10.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RadLabel7.ForeColor = System.Drawing.Color.White
        Me.RadLabel7.Location = New System.Drawing.Point(12, 393)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(113, 18)
        Me.RadLabel7.TabIndex = 16
        Me.RadLabel7.Text = "Trial (รุ่นทดลองใช้งาน)"
        Me.RadLabel7.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel11
        '
        Me.RadLabel11.AutoSize = False
        Me.RadLabel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RadLabel11.ForeColor = System.Drawing.Color.White
        Me.RadLabel11.Location = New System.Drawing.Point(12, 417)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(113, 18)
        Me.RadLabel11.TabIndex = 17
        Me.RadLabel11.Text = "PRO (ลงทะเบียน)"
        Me.RadLabel11.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.Location = New System.Drawing.Point(12, 369)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(118, 18)
        Me.RadLabel12.TabIndex = 18
        Me.RadLabel12.Text = "รายละเอียดรุ่นโปรแกรม"
        Me.RadLabel12.ThemeName = "VisualStudio2012Dark"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.Location = New System.Drawing.Point(131, 393)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(226, 18)
        Me.RadLabel13.TabIndex = 19
        Me.RadLabel13.Text = "จำกัดจำนวนข้อมูลการทำงานรวมได้ 50 รายการ"
        Me.RadLabel13.ThemeName = "VisualStudio2012Dark"
        DirectCast(Me.RadLabel13.GetChildAt(0), Telerik.WinControls.RadItem).Text = "จำกัดจำนวนข้อมูลการทำงานรวมได้ 50 รายการ"
        CType(Me.RadLabel13.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(154, Byte), Integer))
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.Location = New System.Drawing.Point(131, 417)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(200, 18)
        Me.RadLabel14.TabIndex = 20
        Me.RadLabel14.Text = "ใช้งานได้ทุกฟังก์ชัน ไม่จำกัดจำนวนข้อมูล"
        Me.RadLabel14.ThemeName = "VisualStudio2012Dark"
        DirectCast(Me.RadLabel14.GetChildAt(0), Telerik.WinControls.RadItem).Text = "ใช้งานได้ทุกฟังก์ชัน ไม่จำกัดจำนวนข้อมูล"
        CType(Me.RadLabel14.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(154, Byte), Integer))
        '
        'frmActivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(507, 441)
        Me.Controls.Add(Me.RadLabel14)
        Me.Controls.Add(Me.RadLabel13)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.RadLabel11)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.lblCurrentEdition)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.txtActivateKey)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.btnCopy)
        Me.Controls.Add(Me.txtHardwareId)
        Me.Controls.Add(Me.RadLabel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivate"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ลงทะเบียนใช้งาน (Activate)"
        Me.ThemeName = "VisualStudio2012Dark"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHardwareId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCopy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtActivateKey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnActivate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentEdition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VisualStudio2012DarkTheme1 As Telerik.WinControls.Themes.VisualStudio2012DarkTheme
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtHardwareId As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnCopy As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtActivateKey As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnActivate As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblCurrentEdition As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
End Class
