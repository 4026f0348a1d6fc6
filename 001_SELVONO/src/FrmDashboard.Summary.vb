' Builds dashboard figures from collections already held in the form's fields: the five latest
' active receipts and issues, stock quantity, sale value and cost totals, and today's net sales.
' Results go into m_ fields, so m_receives, m_issues and m_inventories must be loaded before these
' methods run.
Imports System.Data.Entity.Core.Objects
Partial Public Class FrmDashboard


    Private Sub load_list_received()
        Try
            ' Only active receipts count, newest ActualDate first, cut to five rows.
            m_list_received = m_receives _
             .Where(Function(element) element.IsActive = True) _
              .OrderByDescending(Function(element) element.ActualDate).Take(5).ToList

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub load_list_issued()
        Try
            m_list_issued = m_issues _
             .Where(Function(element) element.IsActive = True) _
             .OrderByDescending(Function(element) element.ActualDate).Take(5).ToList

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub sum_invent()
        Try
            Dim timeNow = Now
            m_sum_invent_quantity = m_inventories.Select(Function(element) element.OnhandQty.Value).ToList.Sum

            ' Each row adds its on-hand quantity times the item's unit price or unit cost; 4 units
            ' at price 25 add 100.
            m_sum_invent_saleValue = m_inventories.Select(Function(element) element.tbl_mas_items.PriceUnit.Value * element.OnhandQty.Value).ToList.Sum
            m_sum_invnet_cost = m_inventories.Select(Function(element) element.tbl_mas_items.CostUnit.Value * element.OnhandQty.Value).ToList.Sum

            ' TruncateTime drops the time of day, so active issues from any hour of today match.
            Dim sumSale As Decimal = m_issues _
               .Where(Function(elemnt) _
                      EntityFunctions.TruncateTime(elemnt.ActualDate.Value) = timeNow.Date _
                      And elemnt.IsActive = True) _
               .Select(Function(elemnt) elemnt.ActualQty.Value * elemnt.tbl_mas_items.PriceUnit.Value).ToList.Sum

            Dim sumByDisItem As Decimal = m_issues _
               .Where(Function(elemnt) _
                      EntityFunctions.TruncateTime(elemnt.ActualDate.Value) = timeNow.Date _
                      And elemnt.IsActive = True) _
               .Select(Function(elemnt) elemnt.DiscountByItem.Value).ToList.Sum

            ' Grouping by ReferNumber and DiscountByDoc counts each document's discount once, even
            ' when it spans several issue lines.
            Dim sumByDiscDoc As Nullable(Of Decimal) = (From elemnt In m_issues _
               Where EntityFunctions.TruncateTime(elemnt.ActualDate.Value) = timeNow.Date _
                     And elemnt.IsActive = True _
               Group By elemnt.ReferNumber, elemnt.DiscountByDoc Into Group _
               Select DiscountByDoc).ToList.Sum


            m_sum_invent_discount = sumByDiscDoc + sumByDisItem

            ' Net sales today is gross minus both discounts; gross 500, item discount 20 and
            ' document discount 30 give 450.
            m_sum_invent_SaleToday = sumSale - m_sum_invent_discount
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


End Class
