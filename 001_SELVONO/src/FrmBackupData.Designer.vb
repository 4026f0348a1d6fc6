<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBackupData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmBackupData))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.btnBackUp = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        CType(Me.btnBackUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBackUp
        '
        Me.btnBackUp.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackUp.Image = CType(resources.GetObject("btnBackUp.Image"), System.Drawing.Image)
        Me.btnBackUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBackUp.Location = New System.Drawing.Point(12, 137)
        Me.btnBackUp.Name = "btnBackUp"
        Me.btnBackUp.Size = New System.Drawing.Size(264, 82)
        Me.btnBackUp.TabIndex = 0
        Me.btnBackUp.Text = "สำรองข้อมูล (Backup Data)"
        Me.btnBackUp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBackUp.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.ForeColor = System.Drawing.Color.Black
        Me.RadLabel5.Location = New System.Drawing.Point(12, 12)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(471, 72)
        Me.RadLabel5.TabIndex = 8
        Me.RadLabel5.Text = "ควรทำการสำรองข้อมูลบันทึกใส่อุปกรณ์บันทึกข้อมูลภายนอก หรือ Sync ผ่านบริการเก็บข้อมูลบนอ" & _
    "ินเตอร์เน็ต เช่น Google Drive, Microsoft One drive, Apple iCloud , Dropbox เป็นต้น"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.ForeColor = System.Drawing.Color.Black
        Me.RadLabel1.Location = New System.Drawing.Point(12, 113)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(501, 21)
        Me.RadLabel1.TabIndex = 9
        Me.RadLabel1.Text = "หลีกเลี่ยงการเลือก Drive C:\ (Drive Windows) เนื่องจากอาจมีปัญหาเรื่องสิทธิการเขียนไฟล์ "
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'FrmBackupData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 407)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.btnBackUp)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmBackupData"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "สำรองข้อมูล"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.btnBackUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBackUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
End Class
