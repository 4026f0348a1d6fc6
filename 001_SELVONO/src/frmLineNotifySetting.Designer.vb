<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLineNotifySetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLineNotifySetting))
        Me.GridViewTemplate1 = New Telerik.WinControls.UI.GridViewTemplate()
        Me.object_3c503fa5_a694_4769_b51b_2a0352ff89cf = New Telerik.WinControls.RootRadElement()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLINEToken = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblLineTokenEndDigit = New Telerik.WinControls.UI.RadLabel()
        Me.lblHowCreateToken = New Telerik.WinControls.UI.RadLabel()
        Me.btnTestPushMessage = New Telerik.WinControls.UI.RadButton()
        Me.RadPanelModify = New Telerik.WinControls.UI.RadPanel()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.btnSaveUser = New Telerik.WinControls.UI.RadButton()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLINEToken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLineTokenEndDigit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHowCreateToken, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnTestPushMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanelModify.SuspendLayout()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSaveUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'object_3c503fa5_a694_4769_b51b_2a0352ff89cf
        '
        Me.object_3c503fa5_a694_4769_b51b_2a0352ff89cf.Name = "object_3c503fa5_a694_4769_b51b_2a0352ff89cf"
        '
        'RadPanel4
        '
        Me.RadPanel4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.RadPanel4.Controls.Add(Me.RadLabel19)
        Me.RadPanel4.Location = New System.Drawing.Point(350, 12)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(278, 31)
        Me.RadPanel4.TabIndex = 1011
        Me.RadPanel4.ThemeName = "Office2013Dark"
        '
        'RadLabel19
        '
        Me.RadLabel19.AutoSize = False
        Me.RadLabel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(133, Byte), Integer))
        Me.RadLabel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel19.ForeColor = System.Drawing.Color.White
        Me.RadLabel19.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(278, 31)
        Me.RadLabel19.TabIndex = 28
        Me.RadLabel19.Text = "ตั้งค่า LINE Notify"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadLabel19.ThemeName = "VisualStudio2012Light"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(66, 24)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(160, 25)
        Me.RadLabel2.TabIndex = 11
        Me.RadLabel2.Text = "แจ้งเตือนผ่าน LINE"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Location = New System.Drawing.Point(12, 66)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(616, 36)
        Me.RadLabel5.TabIndex = 12
        Me.RadLabel5.Text = "ระบบจะส่งข้อความแจ้งเตือนไปยังผู้ใช้หรือกลุ่ม LINE ตาม LINE Token ที่กำหนด" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "กดทดสอบส่งข้อความก่อน แล้วจึงบันทึกข้อมูล"
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(12, 110)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(66, 18)
        Me.RadLabel4.TabIndex = 13
        Me.RadLabel4.Text = "LINE Token"
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'txtLINEToken
        '
        Me.txtLINEToken.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLINEToken.Location = New System.Drawing.Point(110, 106)
        Me.txtLINEToken.MaxLength = 200
        Me.txtLINEToken.Name = "txtLINEToken"
        Me.txtLINEToken.Size = New System.Drawing.Size(518, 24)
        Me.txtLINEToken.TabIndex = 0
        Me.txtLINEToken.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 140)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(77, 18)
        Me.RadLabel1.TabIndex = 14
        Me.RadLabel1.Text = "Token ปัจจุบัน"
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'lblLineTokenEndDigit
        '
        Me.lblLineTokenEndDigit.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLineTokenEndDigit.Location = New System.Drawing.Point(110, 140)
        Me.lblLineTokenEndDigit.Name = "lblLineTokenEndDigit"
        Me.lblLineTokenEndDigit.Size = New System.Drawing.Size(38, 18)
        Me.lblLineTokenEndDigit.TabIndex = 15
        Me.lblLineTokenEndDigit.Text = "...xxx"
        Me.lblLineTokenEndDigit.ThemeName = "VisualStudio2012Light"
        '
        'lblHowCreateToken
        '
        Me.lblHowCreateToken.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblHowCreateToken.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHowCreateToken.ForeColor = System.Drawing.Color.Blue
        Me.lblHowCreateToken.Location = New System.Drawing.Point(110, 166)
        Me.lblHowCreateToken.Name = "lblHowCreateToken"
        Me.lblHowCreateToken.Size = New System.Drawing.Size(126, 18)
        Me.lblHowCreateToken.TabIndex = 16
        Me.lblHowCreateToken.Text = "วิธีการสร้าง LINE Token"
        Me.lblHowCreateToken.ThemeName = "VisualStudio2012Light"
        '
        'btnTestPushMessage
        '
        Me.btnTestPushMessage.Location = New System.Drawing.Point(110, 196)
        Me.btnTestPushMessage.Name = "btnTestPushMessage"
        Me.btnTestPushMessage.Size = New System.Drawing.Size(180, 30)
        Me.btnTestPushMessage.TabIndex = 1
        Me.btnTestPushMessage.Text = "ทดสอบส่งข้อความ"
        Me.btnTestPushMessage.ThemeName = "VisualStudio2012Light"
        '
        'RadPanelModify
        '
        Me.RadPanelModify.Controls.Add(Me.btnRefresh)
        Me.RadPanelModify.Controls.Add(Me.btnSaveUser)
        Me.RadPanelModify.Location = New System.Drawing.Point(12, 250)
        Me.RadPanelModify.Name = "RadPanelModify"
        Me.RadPanelModify.Size = New System.Drawing.Size(313, 69)
        Me.RadPanelModify.TabIndex = 2
        Me.RadPanelModify.ThemeName = "VisualStudio2012Light"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(7, 5)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(90, 58)
        Me.btnRefresh.TabIndex = 1
        Me.btnRefresh.Text = "รีเฟรช"
        Me.btnRefresh.ThemeName = "VisualStudio2012Light"
        '
        'btnSaveUser
        '
        Me.btnSaveUser.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveUser.Location = New System.Drawing.Point(103, 5)
        Me.btnSaveUser.Name = "btnSaveUser"
        Me.btnSaveUser.Size = New System.Drawing.Size(203, 58)
        Me.btnSaveUser.TabIndex = 0
        Me.btnSaveUser.Text = "บันทึก"
        Me.btnSaveUser.ThemeName = "VisualStudio2012Light"
        '
        'frmLineNotifySetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 332)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.txtLINEToken)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.lblLineTokenEndDigit)
        Me.Controls.Add(Me.lblHowCreateToken)
        Me.Controls.Add(Me.btnTestPushMessage)
        Me.Controls.Add(Me.RadPanelModify)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLineNotifySetting"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ตั้งค่าแจ้งเตือน LINE Notify"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLINEToken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLineTokenEndDigit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHowCreateToken, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnTestPushMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanelModify, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanelModify.ResumeLayout(False)
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSaveUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridViewTemplate1 As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents object_3c503fa5_a694_4769_b51b_2a0352ff89cf As Telerik.WinControls.RootRadElement
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSaveUser As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtLINEToken As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHowCreateToken As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblLineTokenEndDigit As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnTestPushMessage As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
End Class
