Public Class tbl_mas_itemsImageFullSize
    Public Property ItemCode As String
    ''' <summary>
    ''' The item's picture at full size; tbl_mas_items.ThumbnailImage holds the small copy.
    ''' </summary>
    Public Property FullSizeImage As Byte()
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

End Class
