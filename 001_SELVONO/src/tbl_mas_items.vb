''' <summary>
''' Holds one item master record: codes and descriptions, unit, group and colour codes, cost and
''' price figures, stock limits and flags, and audit fields. Navigation members link it to its
''' colour, its item group and the collections of transaction records that refer to it. The class
''' only carries data; nothing in it computes, derives or checks a value.
''' </summary>
Public Class tbl_mas_items
    Public Property ItemCode As String
    Public Property Barcode As String
    Public Property ItemDescription1 As String
    Public Property ItemDescription2 As String
    Public Property UnitCode As String
    Public Property ItemGroupCode As String
    Public Property ColorCode As String
    ''' <summary>
    ''' Cost, price and stock figures are Nullable(Of Decimal), so an unset value is Nothing rather
    ''' than zero; VB arithmetic on them yields Nothing when either side is Nothing, so use
    ''' GetValueOrDefault where zero is wanted.
    ''' </summary>
    Public Property CostUnit As Nullable(Of Decimal)
    Public Property PriceUnit As Nullable(Of Decimal)
    Public Property IsActive As Nullable(Of Boolean)
    ''' <summary>
    ''' The thumbnail is a raw byte array with no size or format check here, and it may be Nothing.
    ''' </summary>
    Public Property ThumbnailImage As Byte()
    Public Property Other1 As String
    Public Property Other2 As String
    Public Property Other3 As String
    Public Property Other4 As String
    Public Property Other5 As String
    Public Property Remark As String
    Public Property CreateBy As String
    Public Property CreateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    ''' <summary>
    ''' Nothing in this class ties MinStock to MaxStock, so any ordering between them is left to the
    ''' code that fills them.
    ''' </summary>
    Public Property MinStock As Nullable(Of Decimal)
    Public Property MaxStock As Nullable(Of Decimal)
    Public Property IsAlert As Nullable(Of Boolean)
    Public Property CostAvg As Nullable(Of Decimal)
    Public Property PriceWholesale1 As Nullable(Of Decimal)
    Public Property PriceWholesale2 As Nullable(Of Decimal)
    Public Property PriceWholesale3 As Nullable(Of Decimal)
    Public Property PriceWholesale4 As Nullable(Of Decimal)
    Public Property IsSerialNumber As Nullable(Of Boolean)
    Public Property IsLotNumber As Nullable(Of Boolean)

    Public Overridable Property tbl_mas_Color As tbl_mas_Color
    Public Overridable Property tbl_mas_ItemGroup As tbl_mas_ItemGroup
    ''' <summary>
    ''' As with locations, each collection begins as an empty HashSet, so it can be added to right
    ''' after construction without a null check.
    ''' </summary>
    Public Overridable Property tbl_trx_Adjustment As ICollection(Of tbl_trx_Adjustment) = New HashSet(Of tbl_trx_Adjustment)
    Public Overridable Property tbl_trx_Inventory As ICollection(Of tbl_trx_Inventory) = New HashSet(Of tbl_trx_Inventory)
    Public Overridable Property tbl_trx_Issue As ICollection(Of tbl_trx_Issue) = New HashSet(Of tbl_trx_Issue)
    Public Overridable Property tbl_trx_Receive As ICollection(Of tbl_trx_Receive) = New HashSet(Of tbl_trx_Receive)
    Public Overridable Property tbl_trx_TransactionHistory As ICollection(Of tbl_trx_TransactionHistory) = New HashSet(Of tbl_trx_TransactionHistory)
    Public Overridable Property tbl_trx_TransferInDetails As ICollection(Of tbl_trx_TransferInDetails) = New HashSet(Of tbl_trx_TransferInDetails)
    Public Overridable Property tbl_trx_TransferOutDetails As ICollection(Of tbl_trx_TransferOutDetails) = New HashSet(Of tbl_trx_TransferOutDetails)

End Class
