' Builds the dashboard's over-stock list from the inventory records held in m_inventories and
' stores it in m_list_maximum. It totals on-hand quantity per alert-flagged item, then keeps only
' items whose total is above a positive maximum stock.
Partial Public Class FrmDashboard

    Private Sub get_item_maximum()
        Try
            ' Grouping by item code along with the item's descriptive fields gives one row per
            ' distinct combination, with Quantity summing OnhandQty across those records. For
            ' example, rows holding 30 and 25 give a Quantity of 55. ItemGroupName reads as "code)
            ' description".
            Dim query_items = From elm In m_inventories
                              Let _itm = elm.tbl_mas_items
                              Where _itm.IsAlert = True
                              Group By ItemCode = elm.ItemCode,
                                       Barcode = _itm.Barcode,
                                       ItemDescription = _itm.ItemDescription1,
                                       UnitCode = _itm.UnitCode,
                                       UnitCost = _itm.CostUnit,
                                       UnitPrice = _itm.PriceUnit,
                                       ItemGroupName = String.Concat(_itm.ItemGroupCode, ") ", _
                                                           _itm.tbl_mas_ItemGroup.Desciption),
                                       MinStock = _itm.MinStock,
                                       MaxStock = _itm.MaxStock
                              Into Quantity = Sum(elm.OnhandQty)
                              Select ItemCode,
                                     Barcode,
                                     ItemDescription,
                                     Quantity,
                                     UnitCode,
                                     UnitCost,
                                     UnitPrice,
                                     ItemGroupName,
                                     MinStock,
                                     MaxStock

            ' A MaxStock of 0 means no maximum is set, so that item is skipped. With Quantity 55
            ' and MaxStock 50, the item is kept. ToList runs the query now, so the list is a fixed
            ' snapshot.
            m_list_maximum = (From elm In query_items
                              Where elm.Quantity > 0 And elm.MaxStock > 0 And elm.Quantity > elm.MaxStock
                              Select New DashboardItemMaximum() With {
                                      .ItemCode = elm.ItemCode,
                                      .Barcode = elm.Barcode,
                                      .ItemDescription = elm.ItemDescription,
                                      .Quantity = elm.Quantity,
                                      .UnitCode = elm.UnitCode,
                                      .UnitCost = elm.UnitCost,
                                      .UnitPrice = elm.UnitPrice,
                                      .ItemGroupName = elm.ItemGroupName,
                                      .MinStock = elm.MinStock,
                                      .MaxStock = elm.MaxStock
                                  }).ToList()

        Catch ex As Exception
            ' Any failure goes back to the caller. If the query throws, m_list_maximum keeps its
            ' earlier value, because the assignment only happens after ToList completes.
            Throw ex
        End Try
    End Sub
End Class
