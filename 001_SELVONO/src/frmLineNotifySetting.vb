' Form for viewing and storing the LINE notification token kept on the company record, and for
' sending a test message with the typed token. On load it clears the controls, binds the first
' tbl_mas_Company row from a fresh context, and then applies the user's permissions, which may
' close the form or hide the modify panel. Save validates, asks for confirmation, writes the
' trimmed token through the shared m_context and rebinds. Refresh rebinds without saving.
Imports Telerik.WinControls

Partial Public Class frmLineNotifySetting

    ''' <summary>
    ''' Shared by BindingData and btnSave_Click, and replaced on every bind, so a save always goes
    ''' through the context of the most recent bind.
    ''' </summary>
    Dim m_context As New DataEntities
    ''' <summary>
    ''' Set by BindingData when a company row exists and left Nothing otherwise; btnSave_Click
    ''' refuses to save while it is Nothing.
    ''' </summary>
    Dim m_currentCompany As tbl_mas_Company

    Public Sub New()
        InitializeComponent()
    End Sub

#Region "CheckPermission"
    Private Sub checkPermission()
        Try
            ' Users in the admin group skip every check below, so the modify panel keeps the visibility
            ' set in the designer.
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then
                Exit Sub
            End If

            ' The permission row is matched by comparing its function ID with this form's Name,
            ' trimmed and case-insensitive.
            Dim checkUserPermFunc = From elem In SELRETORCurrentUserPerssmion
                         Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim Select elem

            ' If several permission rows share the ID, only the first one counts.
            Dim checkThisFunc = checkUserPermFunc.Select(Function(elem) elem).FirstOrDefault()

            If checkThisFunc Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
                Exit Sub
            End If

            If checkThisFunc.IsAccess <> True Then
                MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                Me.Close()
                Exit Sub
            End If

            ' Access without modify rights leaves the form readable but hides the panel that holds
            ' the editing controls.
            If checkThisFunc.IsModify <> True Then
                Me.RadPanelModify.Visible = False
            Else
                Me.RadPanelModify.Visible = True
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region


    Private Sub frmLineNotifySetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The controls are reset before binding, so an empty company table leaves placeholders
            ' rather than stale values. Permissions are checked last, after the token is already
            ' loaded.
            Call InitialControlData()

            Call BindingData()

            Me.txtLINEToken.Focus()

            checkPermission()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub InitialControlData()
        Try
            txtLINEToken.Text = ""
            Me.lblLineTokenEndDigit.Text = "...xxx"
            Me.m_currentCompany = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub BindingData()

        Try
            ' A fresh context on every bind makes Refresh read current database values instead of
            ' entities cached by the old context, which is disposed first.
            If m_context IsNot Nothing Then m_context.Dispose()
            m_context = New DataEntities

            ' No ordering is applied, so with several company rows the one bound is whichever the
            ' database returns first.
            Dim _currentCompany = (From element In m_context.tbl_mas_Company
                                       Select element).FirstOrDefault()

            If _currentCompany Is Nothing Then
                Call InitialControlData()
            Else
                txtLINEToken.Text = _currentCompany.LineToken
                Me.lblLineTokenEndDigit.Text = "...xxx"

                If _currentCompany.LineToken IsNot Nothing Then
                    ' Only the last three characters are shown. For example, "abcdef12" has length
                    ' 8, so Substring(5, 3) gives "...f12". Tokens of three characters or fewer
                    ' keep "...xxx".
                    If _currentCompany.LineToken.Length > 3 Then
                        Dim _pos As Integer = _currentCompany.LineToken.Length
                        Me.lblLineTokenEndDigit.Text = "..." & _currentCompany.LineToken.Substring(_pos - 3, 3)
                    End If
                End If
                Me.m_currentCompany = _currentCompany
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSaveUser.Click

        Me.Cursor = Cursors.Default
        Try


            ' ValidateDataSave returns True when validation fails, so True here means stop.
            If ValidateDataSave() Then
                Exit Sub
            End If

            If MessageBox.Show("คุณต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            If Me.m_currentCompany Is Nothing Then
                MessageBox.Show("ไม่พบข้อมูล Master Company กรุณาติดต่อผู้พัฒนา", "Not found Master Company", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If

            ' The row is read again through m_context, the same context that SaveChanges commits.
            Dim _currentCompany = (From element In m_context.tbl_mas_Company
                                       Select element).FirstOrDefault()


            _currentCompany.LineToken = Me.txtLINEToken.Text.Trim
            m_context.SaveChanges()

            ' Rebinding creates a new context and refreshes the end-digit label from the stored
            ' value.
            BindingData()

            MessageBox.Show("บันทึกข้อมูลเรียบร้อย", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' The result is inverted: True means the token box is blank and a warning was shown, and False
    ''' means saving may go ahead.
    ''' </summary>
    Private Function ValidateDataSave() As Boolean
        Try
            If Me.txtLINEToken.Text.Trim = "" Then
                MessageBox.Show("ไม่พบข้อมูล Line Token", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Return True
            End If

            Return False

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Rebinding reloads from the database and discards any unsaved text in the token box.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            Call BindingData()

            Me.txtLINEToken.Focus()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub RadLabel4_Click(sender As Object, e As EventArgs) Handles RadLabel4.Click

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub lblHowCreateToken_Click(sender As Object, e As EventArgs) Handles lblHowCreateToken.Click
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnTestPushMessage_Click(sender As Object, e As EventArgs) Handles btnTestPushMessage.Click
        Try
            Cursor.Current = Cursors.Default
            ' The text box value is sent untrimmed and unsaved, so a token can be tested before it
            ' is stored.
            PushLINENofity.pushNotify(Me.txtLINEToken.Text, "ข้อความทดสอบจากโปรแกรม" & vbNewLine & "S-Stock Compact")
            MessageBox.Show("ส่งข้อความเรียบร้อย", "สำเร็จ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
End Class
