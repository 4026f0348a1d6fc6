' Collects the dashboard's low-stock warning list for FrmDashboard from the inventory rows already
' held in m_inventories, and stores the result in m_list_minimun for other parts of the form to
' use.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Telerik.WinControls.UI.Export
Imports Telerik.WinControls.Data

Partial Public Class FrmDashboard


#Region "ITEM LISTOF WARNING TO MINIMUM"
    ''' <summary>
    ''' Rebuilds m_list_minimun from scratch on each call, so m_inventories must be filled before
    ''' this runs; only items flagged IsAlert are considered.
    ''' </summary>
    Private Sub get_item_minimum()
        Try
            ' Inventory rows are grouped per item and its item attributes, and OnhandQty is summed
            ' across the group. A group is kept only when the total is positive, MinStock is
            ' positive and the total is below MinStock. For example, rows of 3 and 2 against
            ' MinStock 10 give Quantity 5 and are listed. A total of 0 is dropped, so items fully
            ' out of stock never appear, and MinStock 0 turns the warning off. ItemGroupName is
            ' formed as the group code, then ") ", then the group description.
            m_list_minimun = (From elm In m_inventories
                              Let _itm = elm.tbl_mas_items
                              Where _itm.IsAlert = True
                              Group By ItemCode = elm.ItemCode,
                                       Barcode = _itm.Barcode,
                                       ItemDescription = _itm.ItemDescription1,
                                       UnitCode = _itm.UnitCode,
                                       UnitCost = _itm.CostUnit,
                                       UnitPrice = _itm.PriceUnit,
                                       ItemGroupName = String.Concat(_itm.ItemGroupCode, ") ", _itm.tbl_mas_ItemGroup.Desciption),
                                       _itm.MinStock,
                                       _itm.MaxStock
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
                             ).Where(Function(elm) elm.Quantity > 0 And elm.MinStock > 0 And elm.Quantity < elm.MinStock).Select(Function(elm) New DashboadItemMinimun With _
                                                                                                             {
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
            ' The assignment happens only after ToList completes, so any failure leaves the
            ' previous m_list_minimun in place and passes the exception to the caller.
            Throw ex
        End Try
    End Sub
#End Region

End Class
