Public Class tbl_sys_TransactionLicense
    Public Property RowId As Long
    ''' <summary>
    ''' Only the first row is used, as the trial's transaction counter.
    ''' </summary>
    Public Property TransactionCount As Nullable(Of Integer)

End Class
