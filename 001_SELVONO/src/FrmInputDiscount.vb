' A modal dialog that collects one discount amount. The caller may preset return_discount_value;
' Load clears the text box and refills it with that value, and Shown selects the text so typing
' replaces it. Confirm, by button or by Enter in txtBaht, checks that the text is non-empty and
' numeric, stores it and sets DialogResult to OK. Cancel sets DialogResult to Cancel and leaves
' the stored value unchanged, so read the property only after OK.
Partial Public Class FrmInputDiscount

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Serves as both the preset input and the confirmed output.
    ''' </summary>
    Dim _return_discount_value As Decimal
    Public Property return_discount_value() As Decimal
        Get
            Return _return_discount_value
        End Get
        Set(ByVal value As Decimal)
            _return_discount_value = value
        End Set
    End Property
    Private Sub FrmInputDiscount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Cursor.Current = Cursors.WaitCursor
            Call initialDataControl()
            ' The box is cleared first and then given the preset, so a preset of 0 shows as "0".
            txtBaht.Text = _return_discount_value.ToString

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub initialDataControl()
        Try

            txtBaht.Text = ""

        Catch ex As Exception
            ' Rethrows to Load's catch block, which shows the error message.
            Throw ex
        End Try
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        Try
            Cursor.Current = Cursors.WaitCursor

            ' Whitespace-only text counts as empty. Each failed check exits without setting
            ' DialogResult, so the dialog stays open.
            If txtBaht.Text.Trim = "" Then

                MessageBox.Show("กรุณาป้อนส่วนลด", "Not found discount value", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                txtBaht.Focus()
                Exit Sub
            Else
                If Not IsNumeric(txtBaht.Text) Then
                    MessageBox.Show("ข้อมูลส่วนลดต้องเป็นตัวเลขเท่านั้น", "invalid discount.", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    txtBaht.Focus()
                    Exit Sub
                End If

            End If

            ' CDec reads what IsNumeric accepted above, e.g. "1,250.50" gives 1250.5.
            _return_discount_value = CDec(txtBaht.Text)
            ' The value is stored before OK is set, so the caller reads the confirmed amount.
            Me.DialogResult = Windows.Forms.DialogResult.OK


        Catch ex As Exception
            ' Text that IsNumeric accepts but that is outside the Decimal range ends here, and
            ' DialogResult stays unset.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub txtPercent_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Try

            If Asc(e.KeyChar) = 13 Then
                btnConfirm_Click(Nothing, Nothing)
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtBaht_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBaht.KeyPress
        Try

            ' Character code 13 is Enter. The Nothing arguments are fine because btnConfirm_Click
            ' never reads them.
            If Asc(e.KeyChar) = 13 Then
                btnConfirm_Click(Nothing, Nothing)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub txtBaht_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBaht.TextChanged

    End Sub
    Private Sub FrmInputDiscount_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' The preset is selected before focusing, so the first keystroke replaces it.
        txtBaht.SelectAll()
        txtBaht.Focus()
    End Sub
End Class
