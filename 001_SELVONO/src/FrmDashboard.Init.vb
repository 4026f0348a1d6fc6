Imports Telerik.WinControls.UI

Partial Public Class FrmDashboard

    ' Empties the lists the routines fill (getLastTransaction_Date only appends) and makes new axes
    ' for the bar chart. The worker is made once and kept, so a refresh while it runs finds it busy.
    Private Sub init()
        Try
            m_list_minimun = New List(Of DashboadItemMinimun)
            m_list_maximum = New List(Of DashboardItemMaximum)
            m_piedata_seller_itemgroup = New List(Of KeyValuePair(Of Double, Object))
            m_piedata_seller_item = New List(Of KeyValuePair(Of Double, Object))
            m_list_received = New List(Of tbl_trx_Receive)
            m_list_issued = New List(Of tbl_trx_Issue)
            m_chart_DateTransaction = New List(Of DateTime)
            m_chart_IssuedTransaction = New List(Of KeyValuePair(Of DateTime, Decimal))
            m_chart_ReceivedTransaction = New List(Of KeyValuePair(Of DateTime, Decimal))

            ' LoadChartBestSeller_Item sets AxisType on these two axes and gives them to every bar
            ' series it builds.
            horizontalAxis = New CategoricalAxis
            verticalAcix = New LinearAxis

            ' The handlers are attached only when the worker is made, so bw_DoWork runs once per
            ' RunWorkerAsync; attaching them on every call would run it once more for each
            ' refresh.
            If bw Is Nothing Then
                bw = New System.ComponentModel.BackgroundWorker
                AddHandler bw.DoWork, AddressOf bw_DoWork
                AddHandler bw.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub StartWaiting()
        Try
            ' The four bars are shown and started together; StopWaiting stops and hides the same
            ' four.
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
