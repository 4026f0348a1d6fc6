' Shows and activates the program's license in a dialog. On load it clears the fields and puts the
' saved activation key into the key box. It then passes that box's text to
' SELVONOLicense.checkEdition, whose result sets the edition label, the hardware ID box, the key
' box and the shared g_current_license. Activation, from the button or Enter in the key box,
' reruns the same check on the typed key. Only when that check passes does it save the key through
' globalConfig, set isRefresh and close the dialog with OK, while Escape closes it with Cancel.
Imports System.Management
Imports System.Security.Cryptography
Imports Telerik.WinControls.UI

Public Class frmActivate
    ''' <summary>
    ''' Starts False and is set True only after a successful activation, so code holding the form
    ''' can tell whether the license changed.
    ''' </summary>
    Public Property isRefresh As Boolean
    Private Sub frmActivate_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Order matters: init blanks every field first, getCurrentSerilNumber then fills the
            ' key box, and getStatusActivate reads that box, so swapping the last two would check
            ' an empty key.
            init()

            getCurrentSerilNumber()
            getStatusActivate()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    'ดึง Serial number ปัจจุบัน
    Private Sub getCurrentSerilNumber()
        Try
            Dim cur_Activate_key = globalConfig.GetCurrentActivateKey()
            If cur_Activate_key IsNot Nothing Then
                ' The stored key is trimmed and upper-cased, the same form checkEdition receives
                ' later.
                Me.txtActivateKey.Text = cur_Activate_key.Trim.ToUpper
            Else
                Me.txtActivateKey.Text = ""
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub init()
        Try
            Me.txtHardwareId.Text = ""
            Me.txtActivateKey.Text = ""
            Me.btnActivate.Enabled = True
            Me.lblCurrentEdition.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Verifies whatever is in the key box, shows the outcome on screen and returns the result so
    ''' the caller can act on it. On a pass both boxes are overwritten with the hardware ID and key
    ''' that the checker reports, so the key box may differ from what was typed. On failure only the
    ''' hardware ID is shown and the key box is emptied.
    ''' </summary>
    Private Function getStatusActivate() As LicenseResult
        Try
            Dim selvoNoLicense As New SELVONOLicense
            Dim ret = selvoNoLicense.checkEdition(Me.txtActivateKey.Text.Trim.ToUpper)
            ' A passing result is either trial or full: trial sets LICENSE.TRIAL and anything else
            ' sets LICENSE.PRO.
            If ret.VerifyPass Then
                If ret.TrialVersion Then
                    g_current_license = LICENSE.TRIAL

                    Me.lblCurrentEdition.Text = "ทดลองใช้งาน"
                    Me.lblCurrentEdition.BackColor = System.Drawing.Color.FromArgb(252, 199, 0)

                    Me.txtHardwareId.Text = ret.HardwareId
                    Me.txtActivateKey.Text = ret.CurrentActivateKey
                Else
                    g_current_license = LICENSE.PRO
                    Me.lblCurrentEdition.Text = "PRO"
                    Me.lblCurrentEdition.BackColor = System.Drawing.Color.FromArgb(45, 178, 69)

                    Me.txtHardwareId.Text = ret.HardwareId
                    Me.txtActivateKey.Text = ret.CurrentActivateKey
                End If

            Else
                Me.lblCurrentEdition.BackColor = System.Drawing.Color.FromArgb(207, 70, 60)
                Me.lblCurrentEdition.Text = "ยังไม่ได้ลงทะเบียน"
                Me.txtHardwareId.Text = ret.HardwareId
                Me.txtActivateKey.Text = ""
            End If

            Return ret

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Private Sub frmActivate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.txtHardwareId.Focus()
        Me.txtHardwareId.SelectAll()
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' Whitespace-only input counts as empty and stops before any check or save.
            If Me.txtActivateKey.Text.Trim = "" Then
                MessageBox.Show("กรุณาป้อน Activate key", "ป้อนข้อมูล", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.txtActivateKey.Focus()
                Me.txtActivateKey.SelectAll()
                Exit Sub
            End If

            Dim ret = getStatusActivate()

            If ret.VerifyPass Then
                ' By now getStatusActivate has replaced the key box with the checker's
                ' CurrentActivateKey, so the stored value is that key in upper case.
                globalConfig.SaveActivateKey(Me.txtActivateKey.Text.ToUpper)
                isRefresh = True
                MessageBox.Show("ลงทะเบียนเรียบร้อย", "Activate เรียบร้อย", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                If ret.TrialVersion Then
                    g_current_license = LICENSE.TRIAL
                Else
                    g_current_license = LICENSE.PRO
                End If
                ' Setting DialogResult on a modally shown form closes it with OK.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MessageBox.Show(ret.warningMessage, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' getStatusActivate has already emptied the key box here, so focus returns to a
                ' blank field.
                Me.txtActivateKey.Focus()
                Me.txtActivateKey.SelectAll()
                Exit Sub
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub txtActivateKey_TextChanged(sender As Object, e As EventArgs) Handles txtActivateKey.TextChanged

    End Sub

    Private Sub txtActivateKey_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtActivateKey.KeyPress
        Try

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


            ' KeyChar 13 is the carriage return, so pressing Enter in the key box runs the same
            ' activation path as the button.
            If (Asc(e.KeyChar) = Keys.Enter) Then
                Call btnActivate_Click(Nothing, Nothing)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub frmActivate_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Try
            If (e.KeyCode = Keys.Escape) Then

                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub btnCopy_Click(sender As Object, e As EventArgs) Handles btnCopy.Click

        Try
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Me.txtHardwareId.Focus()
            Me.txtHardwareId.SelectAll()

            ' The ID is copied trimmed and upper-cased, matching how keys are handled elsewhere on
            ' this form.
            Clipboard.SetText(Me.txtHardwareId.Text.Trim.ToUpper)
            MessageBox.Show("คัดลอก Hardware ID แล้ว", "Copy", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            Dim url As String = "https://www.facebook.com/VendorPage/"
            System.Diagnostics.Process.Start(url)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub
End Class
