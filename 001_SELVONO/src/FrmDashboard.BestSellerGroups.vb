' Builds pie-chart data for best-selling item groups by summing quantities of active issues dated
' on or after a cutoff day, then pairing each group's total with a label.
Imports System.Data.Entity
Imports System.Data.Entity.Core.Objects
Imports Telerik.WinControls.UI
Imports Telerik.WinControls

Partial Public Class FrmDashboard

#Region "Data Getter for Graph"


#Region "Best Seller Category"
    'getPieDataBestSeller_ItemGroup
    Function getPieDataBestSeller_ItemGroup() As List(Of KeyValuePair(Of Double, Object))
        ' The cutoff is today plus m_const_lastBestSellerDay days, so a negative value such as -7
        ' reaches a week back.
        Dim lastBestSellerDay = Date.Now.Date.AddDays(m_const_lastBestSellerDay)
        ' TruncateTime drops the time of day so the whole cutoff day counts; descriptions longer
        ' than m_itemdescription_length are cut to that length.
        Dim t = (From element In m_issues
                 Select element, t_actualQty = CInt(element.ActualQty)
                 Select element, t_actualQty,
                     _ItemGroupDescription = If(element.tbl_mas_items.tbl_mas_ItemGroup.Desciption.Length <= m_itemdescription_length,
                                                element.tbl_mas_items.tbl_mas_ItemGroup.Desciption,
                                                element.tbl_mas_items.tbl_mas_ItemGroup.Desciption.Substring(0, m_itemdescription_length))
                 Where element.IsActive = True And EntityFunctions.TruncateTime(element.ActualDate.Value) >= lastBestSellerDay.Date
                 Group By ItemGroupCode = element.tbl_mas_items.tbl_mas_ItemGroup.ItemGroupCode,
                     ItemGroupName = _ItemGroupDescription
                     Into TotalQty = Sum(t_actualQty)
                 Select ItemGroupCode, ItemGroupName, TotalQty).ToList()

        ' For a group "Drinks" totalling 12, the key is 12.0 and the label is "Drinks", a line
        ' break, then "(12)".
        Return (From elm In t
                Select New KeyValuePair(Of Double, Object)(
                    elm.TotalQty, String.Join(vbCrLf, elm.ItemGroupName, "(" & elm.TotalQty & ")")
                )).ToList()
    End Function
#End Region

#End Region

End Class
