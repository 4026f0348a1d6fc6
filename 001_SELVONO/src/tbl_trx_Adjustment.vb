''' <summary>
''' One stock adjustment line for an item at a location in a warehouse, holding LastOnhandQty beside
''' ActualQty, the same pair the movement screen lists from history, with the unit cost and the
''' operation code. Its links to item, location and operation are Overridable so Entity Framework
''' can load them on first access. IsActive is nullable, so Nothing is a third state beside True and
''' False.
''' </summary>
Public Class tbl_trx_Adjustment
    ''' <summary>
    ''' Numbered by the database when the row is saved; 0 until then.
    ''' </summary>
    Public Property AdjustmentRunning As Long
    Public Property WhouseCode As String
    Public Property ReferNumber As String
    Public Property ItemCode As String
    Public Property LocationCode As String
    Public Property OperationCode As String
    Public Property LastOnhandQty As Nullable(Of Decimal)
    Public Property ActualQty As Nullable(Of Decimal)
    Public Property CostUnit As Nullable(Of Decimal)
    Public Property Remark As String
    Public Property ActualBy As String
    Public Property ActualDate As Nullable(Of Date)
    Public Property IsActive As Nullable(Of Boolean)
    Public Property CreateDate As Nullable(Of Date)
    Public Property CreateBy As String
    Public Property LastUpdateDate As Nullable(Of Date)
    Public Property LastUpdateBy As String

    Public Overridable Property tbl_mas_items As tbl_mas_items
    Public Overridable Property tbl_mas_Locations As tbl_mas_Locations
    Public Overridable Property tbl_mas_Operations As tbl_mas_Operations

End Class
