<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDatabaseSetup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatabaseSetup))
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCurrentPath = New Telerik.WinControls.UI.RadLabel()
        Me.txtNewPath = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.btnBrowsePath = New Telerik.WinControls.UI.RadButton()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.btnSetDefault = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCurrentIpAddress = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowsePath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSetDefault, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentIpAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(12, 43)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(101, 18)
        Me.RadLabel2.TabIndex = 143
        Me.RadLabel2.Text = "ตำแหน่งไฟล์ปัจจุบัน"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'lblCurrentPath
        '
        Me.lblCurrentPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCurrentPath.AutoSize = False
        Me.lblCurrentPath.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentPath.Location = New System.Drawing.Point(121, 25)
        Me.lblCurrentPath.Name = "lblCurrentPath"
        Me.lblCurrentPath.Size = New System.Drawing.Size(603, 52)
        Me.lblCurrentPath.TabIndex = 144
        Me.lblCurrentPath.Text = "C:\Program Files (x86)\BranoRen\S-STOCK Compact\Database"
        Me.lblCurrentPath.ThemeName = "VisualStudio2012Light"
        CType(Me.lblCurrentPath.GetChildAt(0), Telerik.WinControls.RadItem).Text = "C:\Program Files (x86)\BranoRen\S-STOCK Compact\Database"
        CType(Me.lblCurrentPath.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.lblCurrentPath.GetChildAt(0).GetChildAt(2).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = True
        '
        'txtNewPath
        '
        Me.txtNewPath.Location = New System.Drawing.Point(175, 84)
        Me.txtNewPath.Name = "txtNewPath"
        Me.txtNewPath.Size = New System.Drawing.Size(549, 24)
        Me.txtNewPath.TabIndex = 145
        Me.txtNewPath.Text = "\\192.168.1.10\Stock Database"
        Me.txtNewPath.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(12, 86)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(97, 18)
        Me.RadLabel5.TabIndex = 146
        Me.RadLabel5.Text = "เปลี่ยนตำแหน่งไฟล์"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowsePath
        '
        Me.btnBrowsePath.Location = New System.Drawing.Point(121, 84)
        Me.btnBrowsePath.Name = "btnBrowsePath"
        Me.btnBrowsePath.Size = New System.Drawing.Size(48, 24)
        Me.btnBrowsePath.TabIndex = 147
        Me.btnBrowsePath.Text = "เลือก"
        Me.btnBrowsePath.ThemeName = "VisualStudio2012Light"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSave.Location = New System.Drawing.Point(121, 155)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(152, 50)
        Me.btnSave.TabIndex = 149
        Me.btnSave.Text = "บันทึก"
        Me.btnSave.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.ThemeName = "VisualStudio2012Light"
        CType(Me.btnSave.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.btnSave.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        CType(Me.btnSave.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnSave.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.btnSave.GetChildAt(0), Telerik.WinControls.RadItem).Text = "บันทึก"
        CType(Me.btnSave.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.btnSave.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = False
        CType(Me.btnSave.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.btnSave.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.RadElement).Alignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSetDefault
        '
        Me.btnSetDefault.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetDefault.Image = CType(resources.GetObject("btnSetDefault.Image"), System.Drawing.Image)
        Me.btnSetDefault.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSetDefault.Location = New System.Drawing.Point(12, 155)
        Me.btnSetDefault.Name = "btnSetDefault"
        Me.btnSetDefault.Size = New System.Drawing.Size(103, 50)
        Me.btnSetDefault.TabIndex = 150
        Me.btnSetDefault.Text = "ค่าเริ่มต้น"
        Me.btnSetDefault.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSetDefault.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSetDefault.ThemeName = "VisualStudio2012Light"
        CType(Me.btnSetDefault.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        CType(Me.btnSetDefault.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        CType(Me.btnSetDefault.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnSetDefault.GetChildAt(0), Telerik.WinControls.UI.RadButtonItem).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.btnSetDefault.GetChildAt(0), Telerik.WinControls.RadItem).Text = "ค่าเริ่มต้น"
        CType(Me.btnSetDefault.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.btnSetDefault.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.Primitives.TextPrimitive).LineLimit = False
        CType(Me.btnSetDefault.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.btnSetDefault.GetChildAt(0).GetChildAt(1).GetChildAt(1), Telerik.WinControls.RadElement).Alignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadLabel6.Location = New System.Drawing.Point(14, 234)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel6.TabIndex = 151
        Me.RadLabel6.Text = "คำแนะนำ"
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel7
        '
        Me.RadLabel7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadLabel7.Location = New System.Drawing.Point(44, 261)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(352, 18)
        Me.RadLabel7.TabIndex = 152
        Me.RadLabel7.Text = "- แนะนำเลือกตำแหน่งการเก็บไฟล์ไว้ใน Drive: ที่แยกจาก Drive: Windows"
        Me.RadLabel7.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel8
        '
        Me.RadLabel8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadLabel8.Location = New System.Drawing.Point(44, 285)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(317, 91)
        Me.RadLabel8.TabIndex = 153
        Me.RadLabel8.Text = "- การเชื่อมต่อไปยัง Server บนระบบ Network สามาระบบได้ ดังนี้ " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\\IP Add" & _
    "ress หรือ ชื่อเครื่อง\ตำแหน่งโฟลเดอร์ที่แชร์" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ตัวอย่าง" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\\" & _
    "192.168.1.100\StockDatabase"
        Me.RadLabel8.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 422)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(129, 18)
        Me.RadLabel1.TabIndex = 154
        Me.RadLabel1.Text = "ไอพีปัจจุบัน (IP Address) :"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'lblCurrentIpAddress
        '
        Me.lblCurrentIpAddress.AutoSize = False
        Me.lblCurrentIpAddress.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCurrentIpAddress.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentIpAddress.ForeColor = System.Drawing.Color.White
        Me.lblCurrentIpAddress.Location = New System.Drawing.Point(147, 414)
        Me.lblCurrentIpAddress.Name = "lblCurrentIpAddress"
        Me.lblCurrentIpAddress.Size = New System.Drawing.Size(284, 30)
        Me.lblCurrentIpAddress.TabIndex = 155
        Me.lblCurrentIpAddress.Text = "192.168.0.0"
        Me.lblCurrentIpAddress.ThemeName = "VisualStudio2012Light"
        '
        'FrmDatabaseSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(736, 469)
        Me.Controls.Add(Me.lblCurrentIpAddress)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.btnSetDefault)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnBrowsePath)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.lblCurrentPath)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.txtNewPath)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmDatabaseSetup"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ตั้งค่าฐานข้อมูล"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowsePath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSetDefault, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentIpAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblCurrentPath As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtNewPath As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnBrowsePath As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSetDefault As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblCurrentIpAddress As Telerik.WinControls.UI.RadLabel
End Class
