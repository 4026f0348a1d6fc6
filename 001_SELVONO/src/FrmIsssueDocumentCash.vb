Imports Telerik.WinControls
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI

''' <summary>
''' Controls, default check states and Cancel's DialogResult are set in the designer part.
''' </summary>
Public Class FrmIsssueDocumentCash
    Private Sub RadLabel5_Click(sender As Object, e As EventArgs) Handles RadLabel5.Click

    End Sub
End Class
