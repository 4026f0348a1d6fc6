Public Class frmPreviewReportA4
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The products to print on the A4 sheet, set before the form is shown.
    ''' </summary>
    Public Property ItemProducts As List(Of tbl_mas_items)

    Public Sub New()
        Me.Name = "frmPreviewReportA4"
    End Sub

End Class
