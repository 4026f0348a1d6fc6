Public Class frmMasterColor
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Set by a caller that shows this screen with ShowDialog to add a colour.
    ''' </summary>
    Public Property isOpenAsDialog As Boolean?
    ''' <summary>
    ''' The ColorCode saved in dialog mode, read by the caller after DialogResult.OK.
    ''' </summary>
    Public Property returnCodeDialog As String

    ''' <summary>
    ''' MDI_WMS.GetCurrentForm matches open screens by Name, so the screen carries its own name.
    ''' </summary>
    Public Sub New()
        Me.Name = "frmMasterColor"
    End Sub

End Class
