Imports System.Data.Entity
Imports Microsoft.Office.Interop
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIssue
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Each form instance creates its own context at construction, so entities this form loads are
    ''' tracked separately from other forms.
    ''' </summary>
    Private m_context As New DataEntities
    Private m_currentDate As DateTime
    Private currentCheckEditor As Telerik.WinControls.UI.RadCheckBoxEditor
    ''' <summary>
    ''' Stays Nothing until assigned, so readers must handle Nothing.
    ''' </summary>
    Private m_defaultPayment As String = Nothing

    ''' <summary>
    ''' Every control field below is Nothing until InitializeComponent runs, so no code may touch
    ''' them before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base RadForm still releases its handle and controls even if
        ' disposing the component container throws.
        Try
            ' Only on an explicit Dispose call. On the finalizer path (disposing False), managed
            ' objects may already be finalized. components stays Nothing when the designer added
            ' no non-visual components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, assigning a new control instance to one of these fields moves its
    ''' Handles-bound event handlers to the new instance.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanelModify As Telerik.WinControls.UI.RadPanel
    Friend WithEvents txtScanBarcode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lblReaderStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rgvDetails As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnAddItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRemoveItem As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblGrandTotal As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnAddDiscount As Telerik.WinControls.UI.RadButton
    Friend WithEvents label4333 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents lblTotalPrice As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscountSummary As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscountByItem As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscountByDoc As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblMessageStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblSumQuantity As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents chkAutoSelectLocation As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtDefaultLocation As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnBrowseLocation As Telerik.WinControls.UI.RadButton
    Friend WithEvents panelLocation As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnChooseSource As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents btbAddNewSource As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
End Class
