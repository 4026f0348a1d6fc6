' Builds the dashboard's best-seller charts and handles grid row numbering and manual refresh.
' getPieDataBestSeller_Item totals active issues from a cutoff date into up to ten
' quantity/description pairs. LoadPieBestSeller_ItemGroup binds m_piedata_seller_itemgroup to a
' pie chart, and LoadChartBestSeller_Item binds m_piedata_seller_item to a horizontal bar chart.
' Refresh calls init and then starts the background worker bw if it is idle.
' getLastTransaction_Date appends one date per day, up to today, to m_chart_DateTransaction.
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports System.Drawing.Drawing2D
Imports System.Data.Entity.Core.Objects
Partial Public Class FrmDashboard

    Function getPieDataBestSeller_Item() As List(Of KeyValuePair(Of Double, Object))

        ' The cutoff is today plus m_const_lastBestSellerDay, so it lies in the past only when
        ' that constant is negative; for example, -30 gives the date thirty days ago.
        Dim startdate = Now.Date.AddDays(m_const_lastBestSellerDay)
        ' Descriptions longer than m_itemdescription_length are cut to that length. Grouping uses
        ' the item code as well, so two items whose shortened descriptions match still keep
        ' separate totals. ToList runs before Take(10), so every group is fetched and the top ten
        ' are kept in memory.
        Dim queryLinq = (From element In m_issues
                         Let _ItemDescription1 = If(element.tbl_mas_items.ItemDescription1.Length <= m_itemdescription_length,
                                                    element.tbl_mas_items.ItemDescription1,
                                                    element.tbl_mas_items.ItemDescription1.Substring(0, m_itemdescription_length))
                         Where element.IsActive = True And EntityFunctions.TruncateTime(element.ActualDate.Value) >= startdate.Date
                         Group By element.tbl_mas_items.ItemCode, _ItemDescription1 Into TotalQty = Sum(element.ActualQty.Value)
                         Order By TotalQty Descending
                         Select _ItemDescription1, TotalQty).ToList().Take(10)

        ' Quantity becomes the Key and the description the Value, matching the ValueMember and
        ' DisplayMember names used when binding chart series.
        Dim result = queryLinq.Select(Function(elm) New KeyValuePair(Of Double, Object)(Convert.ToDouble(elm.TotalQty), elm._ItemDescription1)).ToList()

        ' The result is re-sorted ascending, so totals ranked 50, 30, 10 are returned as 10, 30,
        ' 50.
        result = result.OrderBy(Function(elm) elm.Key).ToList
        Return result
    End Function

    Private Sub LoadPieBestSeller_ItemGroup()
        Try
            Me.RadChartView_BestSellersGroup.AreaType = ChartAreaType.Pie

            Dim series As New PieSeries()
            series.LabelMode = PieLabelModes.Horizontal
            series.ShowLabels = True
            series.DrawLinesToLabels = True
            series.SyncLinesToLabelsColor = True
            series.SmoothingMode = SmoothingMode.AntiAlias
            series.LabelFormat = "{0:#,##0}"
            series.ForeColor = Color.Black
            ' Key sets each slice's size and Value supplies its label text.
            series.DisplayMember = "Value"
            series.ValueMember = "Key"
            series.DataSource = m_piedata_seller_itemgroup

            Me.RadChartView_BestSellersGroup.Series.Add(series)
            Me.RadChartView_BestSellersGroup.ShowTitle = True
            Me.RadChartView_BestSellersGroup.ChartElement.TitlePosition = TitlePosition.Top
            Me.RadChartView_BestSellersGroup.ChartElement.TitleElement.TextAlignment = Drawing.ContentAlignment.MiddleCenter
            ' SmartLabelsController repositions labels to reduce overlap between neighbouring
            ' slices.
            Me.RadChartView_BestSellersGroup.Controllers.Add(New SmartLabelsController())

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadChartBestSeller_Item()
        Try
            Me.RadChartView_BestSellersItem.Refresh()
            ' Clearing series and the data source first stops repeated loads from stacking
            ' duplicate series.
            Me.RadChartView_BestSellersItem.Series.Clear()

            Me.RadChartView_BestSellersItem.DataSource = Nothing

            ' With horizontal orientation the bars run sideways, so the axis objects are assigned
            ' crosswise: verticalAcix becomes each series' HorizontalAxis.
            Me.RadChartView_BestSellersItem.GetArea(Of CartesianArea).Orientation = Orientation.Horizontal
            Me.verticalAcix.AxisType = Telerik.Charting.AxisType.First

            Me.horizontalAxis.AxisType = Telerik.Charting.AxisType.Second

            ' One BarSeries is added per element, and each element is used as its own data source
            ' through "Key" and "Value".
            For Each item In m_piedata_seller_item
                Dim series As New BarSeries("Key", "Value")
                series.ForeColor = Color.Black
                series.ShowLabels = True
                series.HorizontalAxis = verticalAcix
                series.VerticalAxis = horizontalAxis
                series.HorizontalAxis.ForeColor = Color.Black
                series.VerticalAxis.ForeColor = Color.Black
                series.DataSource = item
                Me.RadChartView_BestSellersItem.Series.Add(series)
            Next

            Me.RadChartView_BestSellersItem.ShowTitle = True
            Me.RadChartView_BestSellersItem.ChartElement.TitlePosition = TitlePosition.Top
            Me.RadChartView_BestSellersItem.ChartElement.TitleElement.TextAlignment = Drawing.ContentAlignment.MiddleCenter
            Me.RadChartView_BestSellersItem.Controllers.Add(New SmartLabelsController())

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub rgvMinimum_Click(sender As Object, e As EventArgs) Handles rgvMinimum.Click

    End Sub

    Private Sub rgvIssue_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub rgvMinimum_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles rgvMinimum.ViewCellFormatting
        Try
            If TypeOf e.CellElement Is GridRowHeaderCellElement Then
                ' RowIndex -1 is the header row. Data rows show 1-based numbers, so index 0
                ' displays "1", and the image is removed to hide the row indicator.
                If e.CellElement.RowIndex <> -1 Then
                    e.CellElement.Text = (e.CellElement.RowIndex + 1).ToString()
                    e.CellElement.Image = Nothing
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmnRefresh_Click(sender As Object, e As EventArgs) Handles cmnRefresh.Click

        Try
            Me.init()

            ' init always runs, but a new background run starts only when bw is idle, because
            ' RunWorkerAsync throws while a run is in progress.
            If Not Me.bw.IsBusy Then
                Me.StartWaiting()
                Me.bw.RunWorkerAsync()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub getLastTransaction_Date()

        Try
            Dim timenow As DateTime = Now.Date
            ' With m_const_lastTransactionDay = -6, seven dates are added, from six days ago
            ' through today. A positive value adds none, and existing entries are never cleared.
            Dim dtime As DateTime = timenow.Date.AddDays(Me.m_const_lastTransactionDay).Date
            Do While dtime <= timenow
                Me.m_chart_DateTransaction.Add(dtime)
                dtime = dtime.AddDays(1)
            Loop
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

End Class
