''' <summary>
''' Looks up an item by its code and expands its stored prices into a fixed list of labelled
''' entries.
''' </summary>
Module ModItem
    ''' <summary>
    ''' This is the label of the zero-priced free entry, which getAllPrice appends last; it is
    ''' public so callers can match that entry by label.
    ''' </summary>
    Public g_priceType_Free As String = "ของแถม"
    Public Function getAllPrice(pItemCode As String) As List(Of ItemPrice)
        Try
            Dim _DataEntities As New DataEntities


            Dim _item = _DataEntities.tbl_mas_items.Where(Function(elm) elm.ItemCode = pItemCode).
                Select(Function(elm) elm).
                FirstOrDefault

            ' An unknown item code yields an empty list rather than Nothing; otherwise the list
            ' has six entries in the order PriceUnit, PriceWholesale1 to 4, then the free entry.
            If _item Is Nothing Then
                Return New List(Of ItemPrice)
            End If
            Dim vReuturn As New List(Of ItemPrice)
            Dim vItemPrice As ItemPrice
            vItemPrice = New ItemPrice
            vItemPrice.PriceType = "ราคาขายปกติ"
            ' Prices that are not set become 0, so a PriceValue of 0 cannot tell an unset price
            ' from a real zero.
            vItemPrice.PriceValue = _item.PriceUnit.GetValueOrDefault(0)
            vReuturn.Add(vItemPrice)

            vItemPrice = New ItemPrice
            vItemPrice.PriceType = "ราคาขายส่ง 1"
            vItemPrice.PriceValue = _item.PriceWholesale1.GetValueOrDefault(0)
            vReuturn.Add(vItemPrice)

            vItemPrice = New ItemPrice
            vItemPrice.PriceType = "ราคาขายส่ง 2"
            vItemPrice.PriceValue = _item.PriceWholesale2.GetValueOrDefault(0)
            vReuturn.Add(vItemPrice)

            vItemPrice = New ItemPrice
            vItemPrice.PriceType = "ราคาขายส่ง 3"
            vItemPrice.PriceValue = _item.PriceWholesale3.GetValueOrDefault(0)
            vReuturn.Add(vItemPrice)

            vItemPrice = New ItemPrice
            vItemPrice.PriceType = "ราคาขายส่ง 4"
            vItemPrice.PriceValue = _item.PriceWholesale4.GetValueOrDefault(0)
            vReuturn.Add(vItemPrice)

            vItemPrice = New ItemPrice
            vItemPrice.PriceType = g_priceType_Free
            vItemPrice.PriceValue = 0
            vReuturn.Add(vItemPrice)
            _DataEntities.Dispose()
            Return vReuturn
        Catch ex As Exception
            Throw ex
        End Try


    End Function


End Module
''' <summary>
''' Holds one label and price pair; PriceValue is nullable, but getAllPrice always fills it.
''' </summary>
Public Class ItemPrice
    Public Property PriceType As String
    Public Property PriceValue As Decimal?
End Class
