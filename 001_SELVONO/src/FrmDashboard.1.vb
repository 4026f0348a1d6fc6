Imports Telerik.WinControls.UI

Partial Public Class FrmDashboard
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Opens a fresh context, so a reload reads what other screens saved since the last one, and
    ''' rebuilds the queries of the current warehouse and the lists the dashboard routines fill.
    ''' The queries run only when the routines enumerate them. The worker is kept across calls, so
    ''' a refresh while it is busy finds it still busy.
    ''' </summary>
    Private Sub init()
        Try
            ' Offsets are added to today: -30 looks back thirty days, -6 gives seven dates.
            m_const_lastBestSellerDay = -30
            m_const_lastTransactionDay = -6
            m_itemdescription_length = 20

            m_context = New DataEntities
            Dim whouseCode As String = g_current_warehouse.WhouseCode

            m_items = m_context.tbl_mas_items
            m_inventories = m_context.tbl_trx_Inventory.Where(Function(element) element.WhouseCode = whouseCode)
            m_issues = m_context.tbl_trx_Issue.Where(Function(element) element.WhouseCode = whouseCode)
            m_receives = m_context.tbl_trx_Receive.Where(Function(element) element.WhouseCode = whouseCode)

            m_list_minimun = New List(Of DashboadItemMinimun)
            m_list_maximum = New List(Of DashboardItemMaximum)
            m_piedata_seller_itemgroup = New List(Of KeyValuePair(Of Double, Object))
            m_piedata_seller_item = New List(Of KeyValuePair(Of Double, Object))
            m_list_received = New List(Of tbl_trx_Receive)
            m_list_issued = New List(Of tbl_trx_Issue)
            m_chart_DateTransaction = New List(Of DateTime)
            m_chart_IssuedTransaction = New List(Of KeyValuePair(Of DateTime, Decimal))
            m_chart_ReceivedTransaction = New List(Of KeyValuePair(Of DateTime, Decimal))

            horizontalAxis = New CategoricalAxis
            verticalAcix = New LinearAxis

            If bw Is Nothing Then
                bw = New System.ComponentModel.BackgroundWorker
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Shows the four waiting rings while the worker loads.
    ''' </summary>
    Private Sub StartWaiting()
        Try
            For Each wb As RadWaitingBar In {RadWaitingBar1, RadWaitingBar2, RadWaitingBar3, RadWaitingBar4}
                wb.Visible = True
                wb.StartWaiting()
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub StopWaiting()
        Try
            For Each wb As RadWaitingBar In {RadWaitingBar1, RadWaitingBar2, RadWaitingBar3, RadWaitingBar4}
                wb.StopWaiting()
                wb.Visible = False
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
