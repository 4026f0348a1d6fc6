<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCurrentEdition = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.rdWarhouse = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtuser = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtpassword = New Telerik.WinControls.UI.RadTextBox()
        Me.btnLogon = New Telerik.WinControls.UI.RadButton()
        Me.btnExit = New Telerik.WinControls.UI.RadButton()
        Me.lblStatusConnect = New Telerik.WinControls.UI.RadLabel()
        Me.radWaiting = New Telerik.WinControls.UI.RadWaitingBar()
        Me.btnReconnect = New Telerik.WinControls.UI.RadButton()
        Me.btnActivate = New Telerik.WinControls.UI.RadButton()
        Me.btnSetDatabase = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtVersion = New System.Windows.Forms.Label()
        Me.VisualStudio2012DarkTheme1 = New Telerik.WinControls.Themes.VisualStudio2012DarkTheme()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCurrentEdition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdWarhouse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtuser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtpassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnLogon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatusConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radWaiting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReconnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnActivate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSetDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(420, 5)
        Me.PictureBox2.TabIndex = 20
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.SELVONO.My.Resources.Resources.lock_open
        Me.PictureBox1.Location = New System.Drawing.Point(12, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(86, 16)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(119, 33)
        Me.RadLabel6.TabIndex = 22
        Me.RadLabel6.Text = "เข้าสู่ระบบ"
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(86, 58)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(68, 18)
        Me.RadLabel1.TabIndex = 23
        Me.RadLabel1.Text = "รุ่นโปรแกรม :"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'lblCurrentEdition
        '
        Me.lblCurrentEdition.AutoSize = False
        Me.lblCurrentEdition.BackColor = System.Drawing.Color.Silver
        Me.lblCurrentEdition.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentEdition.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentEdition.Location = New System.Drawing.Point(160, 55)
        Me.lblCurrentEdition.Name = "lblCurrentEdition"
        Me.lblCurrentEdition.Size = New System.Drawing.Size(230, 24)
        Me.lblCurrentEdition.TabIndex = 24
        Me.lblCurrentEdition.Text = "กำลังตรวจสอบ..."
        Me.lblCurrentEdition.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblCurrentEdition.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(30, 102)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel4.TabIndex = 25
        Me.RadLabel4.Text = "คลังสินค้า"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'rdWarhouse
        '
        Me.rdWarhouse.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.rdWarhouse.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdWarhouse.Location = New System.Drawing.Point(140, 100)
        Me.rdWarhouse.Name = "rdWarhouse"
        Me.rdWarhouse.Size = New System.Drawing.Size(250, 24)
        Me.rdWarhouse.TabIndex = 0
        Me.rdWarhouse.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(30, 136)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(80, 21)
        Me.RadLabel2.TabIndex = 26
        Me.RadLabel2.Text = "ชื่อผู้ใช้งาน"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'txtuser
        '
        Me.txtuser.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtuser.Location = New System.Drawing.Point(140, 134)
        Me.txtuser.MaxLength = 50
        Me.txtuser.Name = "txtuser"
        Me.txtuser.Size = New System.Drawing.Size(250, 24)
        Me.txtuser.TabIndex = 1
        Me.txtuser.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(30, 170)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel3.TabIndex = 27
        Me.RadLabel3.Text = "รหัสผ่าน"
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'txtpassword
        '
        Me.txtpassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtpassword.Location = New System.Drawing.Point(140, 168)
        Me.txtpassword.MaxLength = 50
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtpassword.Size = New System.Drawing.Size(250, 24)
        Me.txtpassword.TabIndex = 2
        Me.txtpassword.ThemeName = "VisualStudio2012Light"
        '
        'btnLogon
        '
        Me.btnLogon.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogon.Location = New System.Drawing.Point(140, 206)
        Me.btnLogon.Name = "btnLogon"
        Me.btnLogon.Size = New System.Drawing.Size(122, 36)
        Me.btnLogon.TabIndex = 3
        Me.btnLogon.Text = "เข้าสู่ระบบ"
        Me.btnLogon.ThemeName = "VisualStudio2012Light"
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(268, 206)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(122, 36)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "ออกจากโปรแกรม"
        Me.btnExit.ThemeName = "VisualStudio2012Light"
        '
        'lblStatusConnect
        '
        Me.lblStatusConnect.AutoSize = False
        Me.lblStatusConnect.BackColor = System.Drawing.Color.DarkCyan
        Me.lblStatusConnect.ForeColor = System.Drawing.Color.White
        Me.lblStatusConnect.Location = New System.Drawing.Point(12, 256)
        Me.lblStatusConnect.Name = "lblStatusConnect"
        Me.lblStatusConnect.Size = New System.Drawing.Size(396, 24)
        Me.lblStatusConnect.TabIndex = 28
        Me.lblStatusConnect.Text = "กำลังเชื่อมต่อฐานข้อมูล..."
        Me.lblStatusConnect.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblStatusConnect.ThemeName = "VisualStudio2012Light"
        '
        'radWaiting
        '
        Me.radWaiting.Location = New System.Drawing.Point(12, 284)
        Me.radWaiting.Name = "radWaiting"
        Me.radWaiting.Size = New System.Drawing.Size(396, 14)
        Me.radWaiting.TabIndex = 29
        Me.radWaiting.TabStop = False
        Me.radWaiting.Text = "radWaiting"
        Me.radWaiting.ThemeName = "VisualStudio2012Light"
        '
        'btnReconnect
        '
        Me.btnReconnect.Location = New System.Drawing.Point(268, 304)
        Me.btnReconnect.Name = "btnReconnect"
        Me.btnReconnect.Size = New System.Drawing.Size(140, 28)
        Me.btnReconnect.TabIndex = 5
        Me.btnReconnect.Text = "เชื่อมต่อใหม่"
        Me.btnReconnect.ThemeName = "VisualStudio2012Light"
        Me.btnReconnect.Visible = False
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(12, 340)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(150, 28)
        Me.btnActivate.TabIndex = 6
        Me.btnActivate.Text = "ลงทะเบียน (Activate)"
        Me.btnActivate.ThemeName = "VisualStudio2012Light"
        '
        'btnSetDatabase
        '
        Me.btnSetDatabase.Location = New System.Drawing.Point(168, 340)
        Me.btnSetDatabase.Name = "btnSetDatabase"
        Me.btnSetDatabase.Size = New System.Drawing.Size(150, 28)
        Me.btnSetDatabase.TabIndex = 7
        Me.btnSetDatabase.Text = "ตั้งค่าฐานข้อมูล"
        Me.btnSetDatabase.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(12, 376)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(52, 18)
        Me.RadLabel5.TabIndex = 30
        Me.RadLabel5.Text = "เวอร์ชัน :"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'txtVersion
        '
        Me.txtVersion.AutoSize = True
        Me.txtVersion.Location = New System.Drawing.Point(70, 378)
        Me.txtVersion.Name = "txtVersion"
        Me.txtVersion.Size = New System.Drawing.Size(40, 13)
        Me.txtVersion.TabIndex = 31
        Me.txtVersion.Text = "v. 1.0.0"
        '
        'frmLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 402)
        Me.Controls.Add(Me.txtVersion)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.btnSetDatabase)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnReconnect)
        Me.Controls.Add(Me.radWaiting)
        Me.Controls.Add(Me.lblStatusConnect)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnLogon)
        Me.Controls.Add(Me.txtpassword)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.txtuser)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.rdWarhouse)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.lblCurrentEdition)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "เข้าสู่ระบบ"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCurrentEdition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdWarhouse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtuser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtpassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnLogon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatusConnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radWaiting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReconnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnActivate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSetDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtVersion As Label
    Friend WithEvents btnLogon As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnExit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnActivate As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtuser As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtpassword As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents radWaiting As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents lblStatusConnect As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rdWarhouse As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnReconnect As Telerik.WinControls.UI.RadButton
    Friend WithEvents VisualStudio2012DarkTheme1 As Telerik.WinControls.Themes.VisualStudio2012DarkTheme
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblCurrentEdition As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents btnSetDatabase As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
End Class
