Public Class frmStockMovement
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' MDI_WMS.GetCurrentForm matches open screens by Name, so the screen carries its own name.
    ''' </summary>
    Public Sub New()
        Me.Name = "frmStockMovement"
    End Sub

End Class
