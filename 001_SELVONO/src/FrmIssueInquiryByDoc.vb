Public Class FrmIssueInquiryByDoc
    Private Sub FrmIssueInquiryByDoc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            Call init()
        Catch ex As Exception
            ' Load failures end here as a message box.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' Restored in Finally, so the wait cursor clears even when init throws.
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub init()
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
