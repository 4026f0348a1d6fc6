<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDI_WMS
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

    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RadDockMain As Telerik.WinControls.UI.Docking.RadDock
    Friend WithEvents ToolTabStrip2 As Telerik.WinControls.UI.Docking.ToolTabStrip
    Friend WithEvents ToolWindowFunction As Telerik.WinControls.UI.Docking.ToolWindow
    Friend WithEvents DocumentContainer1 As Telerik.WinControls.UI.Docking.DocumentContainer
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents ToolTabStrip1 As Telerik.WinControls.UI.Docking.ToolTabStrip
    Friend WithEvents DocumentTabStrip1 As Telerik.WinControls.UI.Docking.DocumentTabStrip
    Friend WithEvents radPageViewMainMenu As Telerik.WinControls.UI.RadPageView
    Friend WithEvents menuMaster As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents menuTask As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents menuOption As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents Rle_Name As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement4 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement2 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadListControlOption As Telerik.WinControls.UI.RadListControl
    Friend WithEvents RadWaitingBarElement1 As Telerik.WinControls.UI.RadWaitingBarElement
    Friend WithEvents object_ef34b60c_7e89_48d6_8cf4_1e7fc3bb4786 As Telerik.WinControls.RootRadElement
    Friend WithEvents RadListControlMaster As Telerik.WinControls.UI.RadListControl
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents lblCurrentWarhouse As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageListTask As System.Windows.Forms.ImageList
    Friend WithEvents btnLogout As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012DarkTheme1 As Telerik.WinControls.Themes.VisualStudio2012DarkTheme
    Friend WithEvents Office2013DarkTheme1 As Telerik.WinControls.Themes.Office2013DarkTheme
    Friend WithEvents lblCurrentEdition As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadListControlTask As Telerik.WinControls.UI.RadListControl
    Friend WithEvents lblCurrentDatbasePath As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ตำแหน่งฐานข้อมูล As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents split2 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents split1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents split3 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ผู้ใช้งาน As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadButtonElement1 As Telerik.WinControls.UI.RadButtonElement
End Class
