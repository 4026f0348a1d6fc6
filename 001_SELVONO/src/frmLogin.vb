Imports System.Data.SqlClient
Imports System.Security.AccessControl
Imports System.Security.Principal

Public Class frmLogin
    ''' <summary>
    ''' Entity context shared by the form's handlers. It is replaced in the constructor, again in
    ''' bw_DoWork on the worker thread, and again on each login attempt, so the login queries and
    ''' the permission loads below always run on a fresh context.
    ''' </summary>
    Private m_context As DataEntities
    ''' <summary>
    ''' Runs every time the form becomes active, so any credentials typed earlier are wiped and
    ''' focus returns to the user box. Exceptions here are ignored.
    ''' </summary>
    Private Sub frmLogin_Activated(sender As Object, e As EventArgs) Handles Me.Activated

        Try
            txtuser.Text = ""
            txtpassword.Text = ""
            txtuser.Focus()
        Catch ex As Exception

        End Try
       
    End Sub

    ''' <summary>
    ''' Preselects in the dropdown the warehouse whose code was saved by the last successful login.
    ''' It is called from bw_RunWorkerCompleted after the dropdown is bound to this same list, so a
    ''' match is an item the dropdown already holds.
    ''' </summary>
    Private Sub LoadLastWarehouseLogin(pListWarehouses As List(Of tbl_mas_Warehouse))
        Try

            Dim WarehouseCode As String = My.Settings.LastWarehouseLogin
            ' A Nothing or empty setting means no earlier login stored a code, so the dropdown
            ' keeps whatever item it selected by default.
            If WarehouseCode Is Nothing Then Exit Sub
            If WarehouseCode = "" Then Exit Sub

            ' The list holds only active warehouses, so a saved code whose warehouse is no longer
            ' active finds nothing and the default selection stays.
            Dim LastWarehouse = pListWarehouses.Where(Function(elm) elm.WhouseCode = WarehouseCode).Select(Function(elm) elm).FirstOrDefault

            If LastWarehouse IsNot Nothing Then
                ' The entity itself is assigned, which matches how btnLogin_Click reads
                ' SelectedValue back into g_current_warehouse.
                rdWarhouse.SelectedValue = LastWarehouse
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Registers this form in MOD_LOGIN_ACTIVE, keeps login disabled, shows the connecting state
    ''' and starts the worker that loads warehouses and checks the license. Only
    ''' bw_RunWorkerCompleted can enable the login button after this.
    ''' </summary>
    Private Sub FrmLoing_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            MOD_LOGIN_ACTIVE = Me

            btnReconnect.Visible = False
            btnLogon.Enabled = False
            txtVersion.Text = g_current_verstion

            ' Nothing selects the "connecting" state of DisplayStatusConnect. True and False are
            ' used later for the result.
            Call DisplayStatusConnect(Nothing)

            radWaiting.Visible = True
            radWaiting.ResetWaiting()
            radWaiting.StartWaiting()

            ' RunWorkerAsync throws if the worker is already running, so it is only started when
            ' idle. btnReconnect_Click uses the same guard.
            If bw.IsBusy <> True Then
                bw.RunWorkerAsync()
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
           
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Try
            Me.Close()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Validates input, then looks up the user by trimmed code, rejects inactive users, compares
    ''' the password, records the chosen warehouse, loads permissions and opens the main window.
    ''' Each failed check shows a warning and exits with focus on the box to correct. The Finally
    ''' block restores the cursor on every path, including those early exits.
    ''' </summary>
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogon.Click

        Try
            Cursor.Current = Cursors.WaitCursor

            ' Validation tests the raw text, while the lookup below uses trimmed text. A user code
            ' of only spaces passes here and is searched as an empty string.
            If Me.DataValidation = False Then Exit Sub
            m_context = New DataEntities

            Dim pUserCode = txtuser.Text.Trim
            Dim pPassword = txtpassword.Text.Trim

            ' SingleOrDefault gives Nothing when no row has this code and throws when more than
            ' one does. That exception reaches the Catch and is shown as an error box.
            Dim User = m_context.tbl_mas_Users.Where(Function(elm) elm.UserCode = pUserCode).Select(Function(elm) elm).SingleOrDefault

            If (User Is Nothing) Then
                MessageBox.Show("ชื่อผู้ใช้งานไม่ถูกต้อง กรุณาตรวจสอบ", "ชื่อไม่ถูกต้อง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)


                Me.txtuser.Focus()
                Me.txtuser.SelectAll()
                Exit Sub
            End If

            ' The active check comes before the password check, so an inactive user sees the
            ' expiry warning whatever password was typed.
            If User.IsActive <> True Then
                MessageBox.Show("ชื่อผู้ใช้งานนี้หมดอายุ ไม่สามารถใช้งานได้ กรุณาตรวจสอบ", "หมดอายุ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                Me.txtuser.Focus()
                Me.txtuser.SelectAll()
                Exit Sub
            End If

            ' String.Compare without an ignore-case flag is case-sensitive. The typed password is
            ' trimmed but the stored one is compared as it is, so for "Abc" typed as " abc " the
            ' result is not 0 and login is refused.
            If String.Compare(User.Password, pPassword) <> 0 Then

                MessageBox.Show("รหัสผ่านไม่ถูกต้อง กรุณาตรวจสอบ", "รหัสผ่านไม่ถูกต้อง", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                Me.txtpassword.Focus()
                Me.txtpassword.SelectAll()
                Exit Sub
            End If

            'REFRESH WAREHOUSE
            Call RefreshSystemConfig()
            ' If no warehouse is selected this value is Nothing, and reading WhouseCode on the
            ' next line throws. The Catch then shows the message and the main window is not
            ' opened.
            g_current_warehouse = rdWarhouse.SelectedValue

            ' Persisting the code lets LoadLastWarehouseLogin preselect the same warehouse on the
            ' next start.
            My.Settings.LastWarehouseLogin = g_current_warehouse.WhouseCode
            My.Settings.Save()


            ' These globals are set only after every check has passed. They are all filled before
            ' Showfrmmain creates the main window.
            SELRETORCurrentUser = User
            SELRETORCurrentUserPerssmion = New List(Of tbl_mas_PermissionUser)
            SELRETORCurrentUserPerssmion = m_context.tbl_mas_PermissionUser.Where(Function(element) element.UserCode = SELRETORCurrentUser.UserCode).Select(Function(element) element).ToList

            SELRETORCurrentFunctionList = New List(Of tbl_mas_PermissionFunction)
            SELRETORCurrentFunctionList = m_context.tbl_mas_PermissionFunction.Select(Function(element) element).ToList

            Call Showfrmmain()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

        Finally

            Cursor.Current = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' The login form is hidden rather than closed, so it stays alive. If it is activated again,
    ''' its Activated handler clears the credentials.
    ''' </summary>
    Private Sub Showfrmmain()
        Try
            Dim frm As New MDI_WMS
            frm.WindowState = FormWindowState.Maximized
            frm.Show()
            Me.Hide()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when both boxes are non-empty. The warning branches reach End Function
    ''' with no Return, so the function yields the default False. The user box is checked first, so
    ''' only one warning appears at a time.
    ''' </summary>
    Private Function DataValidation() As Boolean
        Try
            If String.Compare(txtuser.Text, String.Empty) = 0 Then

                MessageBox.Show("กรุณาป้อนข้อมูลชื่อผู้ใช้งาน!", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                txtuser.Focus()
                txtuser.SelectAll()
            ElseIf String.Compare(txtpassword.Text, String.Empty) = 0 Then

                MessageBox.Show("กรุณาป้อนข้อมูลรหัสผ่าน!", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                txtpassword.Focus()
                txtpassword.SelectAll()
            Else
                Return True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Enter (character 13) moves focus to the password box only when the user box has non-blank
    ''' text. Otherwise focus stays where it is.
    ''' </summary>
    Private Sub txtuser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtuser.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then
                If txtuser.Text.Trim = "" Then
                    txtuser.Focus()
                Else
                    txtpassword.Focus()
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Enter sends focus to the first blank box. When both boxes are filled it calls the login
    ''' handler directly, but only while btnLogon is enabled, so pressing Enter cannot get past the
    ''' connection and license checks that disable the button.
    ''' </summary>
    Private Sub txtpassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtpassword.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then
                If txtuser.Text.Trim = "" Then
                    txtuser.Focus()
                ElseIf txtpassword.Text.Trim = "" Then
                    txtpassword.Focus()
                Else

                    If btnLogon.Enabled Then
                        btnLogin_Click(Nothing, Nothing)
                    End If

                End If

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnConfig_Click(sender As Object, e As EventArgs)

    End Sub

    Private _objConfig As ConfigurationLocal
    ''' <summary>
    ''' Loads warehouses and license state off the UI thread. Its handlers are attached once in the
    ''' constructor and it is reused by Load and btnReconnect_Click.
    ''' </summary>
    Private bw As New System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' After designer setup, it configures the database path and connection, tries to widen folder
    ''' rights, runs DatabaseChecking.Optimize, creates the context and wires the worker. A failure
    ''' shows a message, but the form is still built and Load still runs.
    ''' </summary>
    Public Sub New()

        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Both of these run before this constructor creates DatabaseChecking and the
            ' DataEntities context.
            setDatabasePath()
            setSQLConnection()

            ' The inner Try keeps a failed permission change from skipping the database setup that
            ' follows.
            Try
                AllowPermmissionFolder()
            Catch ex As Exception

            End Try

            Dim db As New DatabaseChecking
            db.Optimize()

            m_context = New DataEntities

            ' Add any initialization after the InitializeComponent() call.
            bw.WorkerReportsProgress = True
            bw.WorkerSupportsCancellation = True

            ' Handlers are added only here, so restarting the worker never attaches them twice.
            AddHandler bw.DoWork, AddressOf bw_DoWork
            AddHandler bw.ProgressChanged, AddressOf bw_ProgressChanged
            AddHandler bw.RunWorkerCompleted, AddressOf bw_RunWorkerCompleted
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


    ''' <summary>
    ''' Builds a DirectorySecurity with one rule that grants the current Windows account Modify on
    ''' the startup folder, inherited by its subfolders and files, and applies it. Any error, such
    ''' as lacking rights to change the folder's access control, is ignored.
    ''' </summary>
    Private Sub AllowPermmissionFolder()
        Try
            Dim _path As String = Application.StartupPath
            Dim _UserID As String = WindowsIdentity.GetCurrent().Name.ToString()

            Dim _DInfo As IO.DirectoryInfo = New IO.DirectoryInfo(_path)
            Dim _DSecurity As DirectorySecurity = New DirectorySecurity()

            _DSecurity.AddAccessRule(New FileSystemAccessRule(_UserID,
             FileSystemRights.Modify,
             InheritanceFlags.ContainerInherit Or InheritanceFlags.ObjectInherit,
             PropagationFlags.None,
             AccessControlType.Allow))

            _DInfo.SetAccessControl(_DSecurity)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches no controls. It packs the active warehouses and the
    ''' license check into a ModelLoginResult stored in e.Result. An exception here, such as an
    ''' unreachable server, arrives in bw_RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub bw_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            Dim worker As System.ComponentModel.BackgroundWorker
            worker = CType(sender, System.ComponentModel.BackgroundWorker)

            Dim _ModelLoginResult As New ModelLoginResult

            m_context = New DataEntities

            Dim listWarehouses = m_context.tbl_mas_Warehouse.Where(Function(element) element.IsActive = True).Select(Function(element) element).ToList

            Dim _licenseControl As New SELVONOLicense
            Dim licenseResult As New LicenseResult
            ' A missing key is checked as an empty string. A present key is trimmed and
            ' upper-cased first, so " abc-12 " is checked as "ABC-12".
            Dim e_key = globalConfig.GetCurrentActivateKey

            If Not e_key Is Nothing Then
                licenseResult = _licenseControl.checkEdition(e_key.Trim.ToUpper)
            Else
                licenseResult = _licenseControl.checkEdition("")
            End If


            _ModelLoginResult.ListWarehouse = listWarehouses
            _ModelLoginResult.LicenseResult = licenseResult

            e.Result = _ModelLoginResult

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Three states: Nothing shows connecting, True shows connected and enables login, and False
    ''' shows disconnected and disables it. bw_RunWorkerCompleted passes True before the license
    ''' check and may then disable login again.
    ''' </summary>
    Private Sub DisplayStatusConnect(pValue As Boolean?)
        Try
            ' The spinner is reset for every state, including connecting. Load starts it again
            ' right after this call.
            Call radWaiting.ResetWaiting()
            If pValue Is Nothing Then

                lblStatusConnect.BackColor = Color.DarkCyan
                lblStatusConnect.Text = "Conneting....."
                Return
            End If
            Select Case pValue
                Case True
                    lblStatusConnect.BackColor = Color.DarkGreen
                    lblStatusConnect.Text = "Connected server."
                    btnLogon.Enabled = True
                Case False

                    lblStatusConnect.BackColor = Color.DarkRed
                    lblStatusConnect.Text = "Disconnected server."
                    btnLogon.Enabled = False
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once the worker ends. A cancelled run does nothing. An error shows the
    ''' disconnected state and the reconnect button. Success binds the warehouses, restores the last
    ''' choice, stores the hardware id and applies the license result.
    ''' </summary>
    Private Sub bw_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        Try
            If e.Cancelled = True Then
            ElseIf e.Error IsNot Nothing Then

                Me.radWaiting.StopWaiting()

                btnReconnect.Visible = True

                DisplayStatusConnect(False)

                MessageBox.Show(e.Error.Message & vbCrLf & "เชื่อมต่อเซิร์ฟเวอร์ไม่ได้!", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

            Else

                btnReconnect.Visible = False

                Me.radWaiting.StopWaiting()
                DisplayStatusConnect(True)

                ' A Nothing result leaves the status showing connected but the dropdown unbound.
                If e.Result IsNot Nothing Then
                    Dim result As ModelLoginResult = e.Result

                    Dim listWarehouses = result.ListWarehouse

                    ' DisplayMember is set before binding so each item shows its WhouseName.
                    Me.rdWarhouse.DisplayMember = "WhouseName"
                    Me.rdWarhouse.DataSource = listWarehouses

                    ' This must come after binding, so that the entity being selected is already
                    ' among the dropdown's items.
                    Call LoadLastWarehouseLogin(listWarehouses)
                    '#Check license
                    Dim licenseResult = result.LicenseResult

                    g_hardwareid = licenseResult.HardwareId


                    ' When verification passes but the result is neither trial nor pro, the label
                    ' and g_current_license keep their earlier values and login is still enabled.
                    If licenseResult.VerifyPass = True Then

                        If licenseResult.TrialVersion Then
                            ' ระบบ Trial
                            ' Label Edition

                            g_current_license = LICENSE.TRIAL
                           
                           
                            lblCurrentEdition.Text = "Trial (ทดลองใช้งาน)"
                            lblCurrentEdition.BackColor = Color.FromArgb(252, 199, 0)
                            lblCurrentEdition.ForeColor = Color.Black

                        ElseIf licenseResult.ProVersion Then

                            g_current_license = LICENSE.PRO

                            ' ระบบ PRO
                        
                            lblCurrentEdition.Text = "PRO (ลงทะเบียนแล้ว)"
                            lblCurrentEdition.BackColor = Color.FromArgb(45, 178, 69)
                            lblCurrentEdition.ForeColor = Color.Black

                        
                        End If

                        btnLogon.Enabled = True
                       
                        txtuser.Focus()


                    Else

                        ' When the license fails, login stays disabled until a rerun succeeds. The
                        ' modal activation dialog triggers that rerun only when its isRefresh flag
                        ' is set.
                        g_current_license = LICENSE.NONE
                        btnLogon.Enabled = False
                       
                        ' Update Label Edition
                        lblCurrentEdition.Text = "ยังไม่ลงทะเบียน"
                        lblCurrentEdition.BackColor = Color.FromArgb(207, 70, 60)
                        lblCurrentEdition.ForeColor = Color.Black

                        MessageBox.Show(licenseResult.warningMessage, "ติดต่อผู้พัฒนาระบบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)


                        Dim activation = New frmActivate
                        activation.ShowDialog()

                        If activation.isRefresh Then

                            btnReconnect_Click(Nothing, Nothing)

                        End If

                    End If
                End If

            End If
        Catch ex As Exception
            ' Any failure while applying the result is shown as disconnected with the reconnect
            ' button, just like a worker error.
            btnReconnect.Visible = True
            DisplayStatusConnect(False)
            MessageBox.Show(ex.Message, "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

        End Try
    End Sub

    Private Sub bw_ProgressChanged(ByVal sender As Object, _
   ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Only an OK dialog result reruns the worker, so the license is checked again. The automatic
    ''' path in bw_RunWorkerCompleted tests isRefresh instead.
    ''' </summary>
    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim f As New frmActivate
            If f.ShowDialog = DialogResult.OK Then
                btnReconnect_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MsgBox(ex)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try

            txtuser.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the address through the shell. Failures are ignored, and the cursor is restored in
    ''' Finally.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        Try
            Me.Cursor = Cursors.AppStarting
            System.Diagnostics.Process.Start("http://www.vendor-site.example")
        Catch ex As Exception

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub rdWarhouse_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles rdWarhouse.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter in the warehouse dropdown moves to the user box with its text selected.
    ''' </summary>
    Private Sub rdWarhouse_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rdWarhouse.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then
                Cursor.Current = Cursors.WaitCursor

                Me.txtuser.SelectAll()
                Me.txtuser.Focus()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RadLabel1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub linkCheckVersion_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Try
            ' Any error raised by the update check is shown in an error box rather than ignored.
            OnlineUpdate.checkingUpdate()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
           
        End Try
    End Sub

    ''' <summary>
    ''' Reruns the same worker path as Load. The IsBusy guard makes repeated clicks during a run
    ''' harmless. The status label keeps its last state until the run completes.
    ''' </summary>
    Private Sub btnReconnect_Click(sender As Object, e As EventArgs) Handles btnReconnect.Click
        Try
            ' The wait cursor covers only the start of the run. The Finally block restores it at
            ' once because the worker continues asynchronously.
            Me.Cursor = Cursors.WaitCursor
            radWaiting.Visible = True

            Me.radWaiting.StartWaiting()
           
            If bw.IsBusy <> True Then
                bw.RunWorkerAsync()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
           
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    Private Sub RadLabel5_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub RadLabel4_Click(sender As System.Object, e As System.EventArgs) Handles RadLabel4.Click

    End Sub

    Private Sub lblStatusConnect_Click(sender As System.Object, e As System.EventArgs) Handles lblStatusConnect.Click

    End Sub

    Private Sub txtpassword_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtpassword.TextChanged

    End Sub

    Private Sub txtuser_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtuser.TextChanged

    End Sub

    Private Sub RadLabel3_Click(sender As System.Object, e As System.EventArgs) Handles RadLabel3.Click

    End Sub

    Private Sub RadLabel2_Click(sender As System.Object, e As System.EventArgs) Handles RadLabel2.Click

    End Sub

    Private Sub txtVersion_Click(sender As System.Object, e As System.EventArgs) Handles txtVersion.Click

    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub radWaiting_WaitingStarted(sender As System.Object, e As System.EventArgs) Handles radWaiting.WaitingStarted

    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' The setup form is shown non-modally and on top, so this handler returns immediately. It
    ''' neither waits for that form nor reruns the connection check.
    ''' </summary>
    Private Sub btnSetDatabase_Click(sender As System.Object, e As System.EventArgs) Handles btnSetDatabase.Click
        Try
            Cursor.Current = Cursors.WaitCursor


            Dim frm = New FrmDatabaseSetup
            frm.TopMost = True
            frm.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
           
        Finally
            Cursor.Current = Cursors.Default

        End Try
    End Sub

 
End Class
