' Confirmation dialog that closes with OK only when the typed text matches the label's text,
' ignoring leading and trailing spaces. Cancel closes it with Cancel. Pressing Enter in the text
' box runs the same check as the select button.
Imports Telerik.WinControls.UI

Public Class FrmConfirmResetData

    Private Sub FrmConfirmResetData_Load(sender As Object, e As EventArgs) Handles Me.Load
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Focus is set here rather than in Load because a control cannot take focus before the form is
    ''' visible.
    ''' </summary>
    Private Sub FrmConfirmResetData_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.txtTextConfirm.Focus()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Setting DialogResult closes a form shown with ShowDialog and returns that value to
            ' the caller.
            If Me.txtTextConfirm.Text.Trim() = lblTextCompare.Text.Trim() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show("พิมพ์ข้อความยืนยันไม่ถูกต้อง!", "ลองอีกครั้ง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                ' Selecting the wrong text lets the user overwrite it at once.
                Me.txtTextConfirm.SelectAll()
                Me.txtTextConfirm.Focus()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    Private Sub txtTextConfirm_TextChanged(sender As Object, e As EventArgs) Handles txtTextConfirm.TextChanged

    End Sub

    Private Sub txtTextConfirm_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtTextConfirm.KeyPress
        Try
            ' Character code 13 is the Enter key. Passing Nothing is harmless because
            ' btnSelect_Click never reads its arguments.
            If Asc(e.KeyChar) = 13 Then
                Cursor.Current = Cursors.WaitCursor
                btnSelect_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
