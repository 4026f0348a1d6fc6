<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDownUpdateFiles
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
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtStatusConnect = New Telerik.WinControls.UI.RadLabel()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblApplicationId = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.lblCurrentVersion = New Telerik.WinControls.UI.RadLabel()
        Me.btnCheckUpdate = New Telerik.WinControls.UI.RadButton()
        Me.lblShowTextNewVersion = New Telerik.WinControls.UI.RadLabel()
        Me.lbl4 = New Telerik.WinControls.UI.RadLabel()
        Me.lblNewVersion = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblReleaseDate = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.lblFileSize = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.lblReleaseBy = New Telerik.WinControls.UI.RadLabel()
        Me.lblUpdateInfo = New Telerik.WinControls.UI.RadLabel()
        Me.rdProcess = New Telerik.WinControls.UI.RadProgressBar()
        Me.lblProgresstext = New Telerik.WinControls.UI.RadLabel()
        Me.RadWaitingBar1 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.btnUpdate = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.PictureBox1)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.txtStatusConnect)
        Me.RadPanel1.Controls.Add(Me.btnRefresh)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(520, 56)
        Me.RadPanel1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(60, 18)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel3.TabIndex = 1
        Me.RadLabel3.Text = "สถานะการเชื่อมต่อ :"
        '
        'txtStatusConnect
        '
        Me.txtStatusConnect.AutoSize = False
        Me.txtStatusConnect.Location = New System.Drawing.Point(176, 16)
        Me.txtStatusConnect.Name = "txtStatusConnect"
        Me.txtStatusConnect.Size = New System.Drawing.Size(240, 24)
        Me.txtStatusConnect.TabIndex = 2
        Me.txtStatusConnect.Text = "Conneting....."
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(424, 14)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(84, 28)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "เชื่อมต่อใหม่"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(12, 68)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "รหัสโปรแกรม :"
        '
        'lblApplicationId
        '
        Me.lblApplicationId.Location = New System.Drawing.Point(130, 68)
        Me.lblApplicationId.Name = "lblApplicationId"
        Me.lblApplicationId.Size = New System.Drawing.Size(200, 20)
        Me.lblApplicationId.TabIndex = 2
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(12, 94)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel4.TabIndex = 3
        Me.RadLabel4.Text = "เวอร์ชั่นปัจจุบัน :"
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.Location = New System.Drawing.Point(130, 94)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(200, 20)
        Me.lblCurrentVersion.TabIndex = 4
        '
        'btnCheckUpdate
        '
        Me.btnCheckUpdate.Location = New System.Drawing.Point(380, 78)
        Me.btnCheckUpdate.Name = "btnCheckUpdate"
        Me.btnCheckUpdate.Size = New System.Drawing.Size(128, 30)
        Me.btnCheckUpdate.TabIndex = 5
        Me.btnCheckUpdate.Text = "ตรวจสอบอัพเดต"
        '
        'lblShowTextNewVersion
        '
        Me.lblShowTextNewVersion.Location = New System.Drawing.Point(12, 124)
        Me.lblShowTextNewVersion.Name = "lblShowTextNewVersion"
        Me.lblShowTextNewVersion.Size = New System.Drawing.Size(300, 20)
        Me.lblShowTextNewVersion.TabIndex = 6
        Me.lblShowTextNewVersion.Text = "พบเวอร์ชั่นใหม่"
        '
        'lbl4
        '
        Me.lbl4.Location = New System.Drawing.Point(12, 150)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(110, 20)
        Me.lbl4.TabIndex = 7
        Me.lbl4.Text = "เวอร์ชั่นใหม่ :"
        '
        'lblNewVersion
        '
        Me.lblNewVersion.Location = New System.Drawing.Point(130, 150)
        Me.lblNewVersion.Name = "lblNewVersion"
        Me.lblNewVersion.Size = New System.Drawing.Size(120, 20)
        Me.lblNewVersion.TabIndex = 8
        Me.lblNewVersion.Text = "-"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(260, 150)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(100, 20)
        Me.RadLabel5.TabIndex = 9
        Me.RadLabel5.Text = "วันที่ออก :"
        '
        'lblReleaseDate
        '
        Me.lblReleaseDate.Location = New System.Drawing.Point(366, 150)
        Me.lblReleaseDate.Name = "lblReleaseDate"
        Me.lblReleaseDate.Size = New System.Drawing.Size(140, 20)
        Me.lblReleaseDate.TabIndex = 10
        Me.lblReleaseDate.Text = "-"
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(12, 176)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel6.TabIndex = 11
        Me.RadLabel6.Text = "ขนาดไฟล์ :"
        '
        'lblFileSize
        '
        Me.lblFileSize.Location = New System.Drawing.Point(130, 176)
        Me.lblFileSize.Name = "lblFileSize"
        Me.lblFileSize.Size = New System.Drawing.Size(120, 20)
        Me.lblFileSize.TabIndex = 12
        Me.lblFileSize.Text = "-"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(260, 176)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(100, 20)
        Me.RadLabel9.TabIndex = 13
        Me.RadLabel9.Text = "ออกโดย :"
        '
        'lblReleaseBy
        '
        Me.lblReleaseBy.Location = New System.Drawing.Point(366, 176)
        Me.lblReleaseBy.Name = "lblReleaseBy"
        Me.lblReleaseBy.Size = New System.Drawing.Size(140, 20)
        Me.lblReleaseBy.TabIndex = 14
        Me.lblReleaseBy.Text = "-"
        '
        'lblUpdateInfo
        '
        Me.lblUpdateInfo.AutoSize = False
        Me.lblUpdateInfo.Location = New System.Drawing.Point(12, 204)
        Me.lblUpdateInfo.Name = "lblUpdateInfo"
        Me.lblUpdateInfo.Size = New System.Drawing.Size(496, 96)
        Me.lblUpdateInfo.TabIndex = 15
        '
        'rdProcess
        '
        Me.rdProcess.Location = New System.Drawing.Point(12, 310)
        Me.rdProcess.Name = "rdProcess"
        Me.rdProcess.Size = New System.Drawing.Size(496, 20)
        Me.rdProcess.TabIndex = 16
        '
        'lblProgresstext
        '
        Me.lblProgresstext.Location = New System.Drawing.Point(12, 334)
        Me.lblProgresstext.Name = "lblProgresstext"
        Me.lblProgresstext.Size = New System.Drawing.Size(300, 20)
        Me.lblProgresstext.TabIndex = 17
        '
        'RadWaitingBar1
        '
        Me.RadWaitingBar1.Location = New System.Drawing.Point(12, 362)
        Me.RadWaitingBar1.Name = "RadWaitingBar1"
        Me.RadWaitingBar1.Size = New System.Drawing.Size(260, 24)
        Me.RadWaitingBar1.TabIndex = 18
        '
        'btnUpdate
        '
        Me.btnUpdate.Location = New System.Drawing.Point(290, 358)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(104, 32)
        Me.btnUpdate.TabIndex = 19
        Me.btnUpdate.Text = "อัพเดต"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(404, 358)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "ยกเลิก"
        '
        'FrmDownUpdateFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 400)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.RadWaitingBar1)
        Me.Controls.Add(Me.lblProgresstext)
        Me.Controls.Add(Me.rdProcess)
        Me.Controls.Add(Me.lblUpdateInfo)
        Me.Controls.Add(Me.lblReleaseBy)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.lblFileSize)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.lblReleaseDate)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.lblNewVersion)
        Me.Controls.Add(Me.lbl4)
        Me.Controls.Add(Me.lblShowTextNewVersion)
        Me.Controls.Add(Me.btnCheckUpdate)
        Me.Controls.Add(Me.lblCurrentVersion)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.lblApplicationId)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmDownUpdateFiles"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "อัพเดตโปรแกรมออนไลน์"
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lbl4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblNewVersion As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblReleaseDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblFileSize As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblReleaseBy As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnUpdate As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblUpdateInfo As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblApplicationId As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rdProcess As Telerik.WinControls.UI.RadProgressBar
    Friend WithEvents RadWaitingBar1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents lblShowTextNewVersion As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblProgresstext As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblCurrentVersion As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnCheckUpdate As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtStatusConnect As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
End Class
