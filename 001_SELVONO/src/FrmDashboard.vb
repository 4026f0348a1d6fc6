Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmDashboard
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' disposing is False when called from the finalizer, so managed components are left
            ' alone then. components stays Nothing when no designer component was registered.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel5 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel6 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel7 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel8 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblInventSumSaleValue As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblInventSumQuantity As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblInventSumCostUnit As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblInventSumSaleToday As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblDiscount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadChartView_BestSellersGroup As Telerik.WinControls.UI.RadChartView
    Friend WithEvents RadPanel9 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgvMinimum As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPanel10 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel11 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents cmnRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadWaitingBar1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement1 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents RadWaitingBar2 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement2 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents RadWaitingBar3 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement3 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents RadWaitingBar4 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents RotatingRingsWaitingBarIndicatorElement4 As Telerik.WinControls.UI.RotatingRingsWaitingBarIndicatorElement
    Friend WithEvents lblMessage As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel13 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VisualStudio2012DarkTheme1 As Telerik.WinControls.Themes.VisualStudio2012DarkTheme
    Friend WithEvents Office2013DarkTheme1 As Telerik.WinControls.Themes.Office2013DarkTheme
    Friend WithEvents rgvMaximun As Telerik.WinControls.UI.RadGridView
    Friend WithEvents VisualStudio2012LightTheme1 As Telerik.WinControls.Themes.VisualStudio2012LightTheme
    Friend WithEvents RadChartView_BestSellersItem As Telerik.WinControls.UI.RadChartView

    ''' <summary>
    ''' An Entity Framework context is not thread-safe. The worker and the UI thread must not query
    ''' it at the same time.
    ''' </summary>
    Private m_context As DataEntities
    ''' <summary>
    ''' DoWork runs on a thread-pool thread. Controls on this form may only be touched from
    ''' ProgressChanged or RunWorkerCompleted, which return to the UI thread.
    ''' </summary>
    Private bw As System.ComponentModel.BackgroundWorker


    'Summary ==============================================================================
    Private m_sum_invent_quantity As Nullable(Of Decimal)   'Quantity
    Private m_sum_invent_saleValue As Nullable(Of Decimal)  'sale value
    Private m_sum_invnet_cost As Nullable(Of Decimal)   'cost unit
    Private m_sum_invent_SaleToday As Nullable(Of Decimal)  'sale today
    Private m_sum_invent_discount As Nullable(Of Decimal)   'discount
    '====================================================================================

    'Alert Items Minimum/Maximum =======================================================
    Private m_list_minimun As List(Of DashboadItemMinimun)
    Private m_list_maximum As List(Of DashboardItemMaximum)
    '====================================================================================

    'Item by group Chart ================================================================
    Private m_piedata_seller_itemgroup As List(Of KeyValuePair(Of Double, Object))
    Private m_piedata_seller_item As List(Of KeyValuePair(Of Double, Object))
    'item daily =========================================================================
    Private m_list_received As List(Of tbl_trx_Receive)
    Private m_list_issued As List(Of tbl_trx_Issue)
    Private m_chart_DateTransaction As List(Of DateTime)
    ''' <summary>
    ''' Each pair links a transaction date to a decimal amount for that date.
    ''' </summary>
    Private m_chart_IssuedTransaction As List(Of KeyValuePair(Of DateTime, Decimal))
    Private m_chart_ReceivedTransaction As List(Of KeyValuePair(Of DateTime, Decimal))

    'Const =========================================
    Private m_prefix_BTH As String
    Private m_const_lastBestSellerDay As Integer
    Private m_const_lastTransactionDay As Integer
    Private m_itemdescription_length As Integer
    '================================================

    'Context ====== Dashboard routine ===============
    Private m_items As IQueryable(Of tbl_mas_items)
    Private m_inventories As IQueryable(Of tbl_trx_Inventory)
    Private m_issues As IQueryable(Of tbl_trx_Issue)
    Private m_receives As IQueryable(Of tbl_trx_Receive)
    Private horizontalAxis As CategoricalAxis
    Private verticalAcix As LinearAxis
    Private m_Series1 As AreaSeries
    Private m_Series2 As LineSeries

    ''' <summary>
    ''' These colors are kept as fields so both series can be styled the same way each time the
    ''' chart is rebuilt.
    ''' </summary>
    Private m_const_series1_color As Color
    Private m_const_series2_color As Color


End Class
