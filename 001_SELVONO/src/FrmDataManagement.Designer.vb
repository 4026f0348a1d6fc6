<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDataManagement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDataManagement))
        Me.VisualStudio2012LightTheme1 = New Telerik.WinControls.Themes.VisualStudio2012LightTheme()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.btnBrowseLocation = New Telerik.WinControls.UI.RadButton()
        Me.btnResetTransactionOnly = New Telerik.WinControls.UI.RadButton()
        Me.btnResetAllData = New Telerik.WinControls.UI.RadButton()
        Me.btnResetTransactionAndStock = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnResetTransactionOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnResetAllData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnResetTransactionAndStock, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.ForeColor = System.Drawing.Color.Black
        Me.RadLabel5.Location = New System.Drawing.Point(364, 260)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(485, 100)
        Me.RadLabel5.TabIndex = 9
        Me.RadLabel5.Text = resources.GetString("RadLabel5.Text")
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel5.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.ForeColor = System.Drawing.Color.Black
        Me.RadLabel1.Location = New System.Drawing.Point(364, 394)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(471, 81)
        Me.RadLabel1.TabIndex = 11
        Me.RadLabel1.Text = resources.GetString("RadLabel1.Text")
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel1.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel2
        '
        Me.RadLabel2.BackColor = System.Drawing.Color.Maroon
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.ForeColor = System.Drawing.Color.White
        Me.RadLabel2.Location = New System.Drawing.Point(12, 52)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(627, 25)
        Me.RadLabel2.TabIndex = 12
        Me.RadLabel2.Text = "โปรดใช้ความระมัดระวังในการลบข้อมูล เนื่องจากเมื่อลบแล้วจะไม่สามารถข้อมูลกลับมาได้อีก"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel2.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RadLabel3.Location = New System.Drawing.Point(12, 18)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(190, 33)
        Me.RadLabel3.TabIndex = 13
        Me.RadLabel3.Text = "โปรดอ่านคำเตือน..."
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel3.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.ForeColor = System.Drawing.Color.Black
        Me.RadLabel4.Location = New System.Drawing.Point(364, 130)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(485, 102)
        Me.RadLabel4.TabIndex = 15
        Me.RadLabel4.Text = resources.GetString("RadLabel4.Text")
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel4.ThemeName = "VisualStudio2012Light"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.ForeColor = System.Drawing.Color.Black
        Me.RadLabel6.Location = New System.Drawing.Point(12, 83)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(259, 21)
        Me.RadLabel6.TabIndex = 16
        Me.RadLabel6.Text = "แนะนำให้ทำการสำรองข้อมูลก่อนลบข้อมูล >>"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadLabel6.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RadLabel6.ThemeName = "VisualStudio2012Light"
        '
        'btnBrowseLocation
        '
        Me.btnBrowseLocation.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnBrowseLocation.Location = New System.Drawing.Point(273, 83)
        Me.btnBrowseLocation.Name = "btnBrowseLocation"
        Me.btnBrowseLocation.Size = New System.Drawing.Size(72, 24)
        Me.btnBrowseLocation.TabIndex = 115
        Me.btnBrowseLocation.Text = "สำรองข้อมูล"
        Me.btnBrowseLocation.ThemeName = "VisualStudio2012Light"
        '
        'btnResetTransactionOnly
        '
        Me.btnResetTransactionOnly.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetTransactionOnly.Image = CType(resources.GetObject("btnResetTransactionOnly.Image"), System.Drawing.Image)
        Me.btnResetTransactionOnly.Location = New System.Drawing.Point(12, 142)
        Me.btnResetTransactionOnly.Name = "btnResetTransactionOnly"
        Me.btnResetTransactionOnly.Size = New System.Drawing.Size(327, 77)
        Me.btnResetTransactionOnly.TabIndex = 14
        Me.btnResetTransactionOnly.Text = "<html><p><span style=""font-size: 10pt""><strong>ล้างข้อมูลการเคลื่อนไหว</strong></sp" & _
    "an> </p><p>(Reset Transaction Data)</p></html>"
        Me.btnResetTransactionOnly.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetTransactionOnly.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnResetTransactionOnly.ThemeName = "VisualStudio2012Light"
        '
        'btnResetAllData
        '
        Me.btnResetAllData.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetAllData.Image = CType(resources.GetObject("btnResetAllData.Image"), System.Drawing.Image)
        Me.btnResetAllData.Location = New System.Drawing.Point(12, 394)
        Me.btnResetAllData.Name = "btnResetAllData"
        Me.btnResetAllData.Size = New System.Drawing.Size(327, 81)
        Me.btnResetAllData.TabIndex = 10
        Me.btnResetAllData.Text = "<html><p><strong><span style=""font-size: 10pt"">ลบข้อมูลทั้งหมดในระบบ</span></stron" & _
    "g></p><p>(Rest All Data)</p></html>"
        Me.btnResetAllData.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetAllData.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnResetAllData.ThemeName = "VisualStudio2012Light"
        '
        'btnResetTransactionAndStock
        '
        Me.btnResetTransactionAndStock.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResetTransactionAndStock.Image = CType(resources.GetObject("btnResetTransactionAndStock.Image"), System.Drawing.Image)
        Me.btnResetTransactionAndStock.Location = New System.Drawing.Point(12, 260)
        Me.btnResetTransactionAndStock.Name = "btnResetTransactionAndStock"
        Me.btnResetTransactionAndStock.Size = New System.Drawing.Size(327, 81)
        Me.btnResetTransactionAndStock.TabIndex = 1
        Me.btnResetTransactionAndStock.Text = "<html><p><strong><span style=""font-size: 10pt"">ล้างข้อมูลการเคลื่อไหว และจำนวนค" & _
    "งเหลือ</span></strong></p><p>(Reset Transaction and Invenoty)</p></html>"
        Me.btnResetTransactionAndStock.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResetTransactionAndStock.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnResetTransactionAndStock.TextWrap = True
        Me.btnResetTransactionAndStock.ThemeName = "VisualStudio2012Light"
        '
        'FrmDataManagement
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(976, 533)
        Me.Controls.Add(Me.btnBrowseLocation)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.btnResetTransactionOnly)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.btnResetAllData)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.btnResetTransactionAndStock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmDataManagement"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "การจัดการข้อมูล/ล้างข้อมูล"
        Me.ThemeName = "VisualStudio2012Light"
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnBrowseLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnResetTransactionOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnResetAllData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnResetTransactionAndStock, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents btnResetTransactionAndStock As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnResetAllData As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnResetTransactionOnly As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnBrowseLocation As Telerik.WinControls.UI.RadButton
End Class
