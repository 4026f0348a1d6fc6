<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmConfirmResetData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmConfirmResetData))
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTextCompare = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtTextConfirm = New Telerik.WinControls.UI.RadTextBox()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.btnSelect = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTextCompare, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTextConfirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'RadLabel11
        Me.RadLabel11.Location = New System.Drawing.Point(43, 15)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(30, 18)
        Me.RadLabel11.TabIndex = 58
        Me.RadLabel11.Text = "พิมพ์"
        Me.RadLabel11.ThemeName = "VisualStudio2012Light"
        'lblTextCompare
        Me.lblTextCompare.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTextCompare.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.lblTextCompare.Location = New System.Drawing.Point(79, 12)
        Me.lblTextCompare.Name = "lblTextCompare"
        Me.lblTextCompare.Size = New System.Drawing.Size(60, 21)
        Me.lblTextCompare.TabIndex = 59
        Me.lblTextCompare.Text = "ล้างข้อมูล"
        Me.lblTextCompare.ThemeName = "VisualStudio2012Light"
        'RadLabel2
        Me.RadLabel2.Location = New System.Drawing.Point(145, 15)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(111, 18)
        Me.RadLabel2.TabIndex = 60
        Me.RadLabel2.Text = "เพื่อยืนยันการลบข้อมูล"
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        'txtTextConfirm
        Me.txtTextConfirm.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTextConfirm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(118, Byte), Integer))
        Me.txtTextConfirm.Location = New System.Drawing.Point(43, 39)
        Me.txtTextConfirm.MinimumSize = New System.Drawing.Size(0, 24)
        Me.txtTextConfirm.Name = "txtTextConfirm"
        Me.txtTextConfirm.RootElement.MinSize = New System.Drawing.Size(0, 24)
        Me.txtTextConfirm.Size = New System.Drawing.Size(213, 44)
        Me.txtTextConfirm.TabIndex = 67
        Me.txtTextConfirm.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtTextConfirm.ThemeName = "VisualStudio2012Light"
        'btnCancel
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCancel.Location = New System.Drawing.Point(190, 117)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(82, 50)
        Me.btnCancel.TabIndex = 69
        Me.btnCancel.Text = "ยกเลิก"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnCancel.ThemeName = "VisualStudio2012Light"
        'btnSelect
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.btnSelect.Image = CType(resources.GetObject("btnSelect.Image"), System.Drawing.Image)
        Me.btnSelect.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnSelect.Location = New System.Drawing.Point(43, 117)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(141, 50)
        Me.btnSelect.TabIndex = 68
        Me.btnSelect.Text = "ยืนยัน"
        Me.btnSelect.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSelect.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSelect.ThemeName = "VisualStudio2012Light"
        'FrmConfirmResetData
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(305, 190)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtTextConfirm)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.lblTextCompare)
        Me.Controls.Add(Me.RadLabel11)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmConfirmResetData"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ยืนยันการล้างข้อมูล"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTextCompare, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTextConfirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblTextCompare As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTextConfirm As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSelect As Telerik.WinControls.UI.RadButton
End Class
