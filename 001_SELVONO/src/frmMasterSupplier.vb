Public Class frmMasterSupplier
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' MDI_WMS.GetCurrentForm matches open screens by Name, so the screen carries its own name.
    ''' </summary>
    Public Sub New()
        Me.Name = "frmMasterSupplier"
    End Sub

End Class
