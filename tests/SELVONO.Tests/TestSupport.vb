Imports System.IO

''' <summary>
''' A fresh database from the shipped schema script for each test, and a way to run the forms' own code
''' while a WinForms timer answers every MessageBox (Mono shows it as a MessageBoxForm in OpenForms).
''' </summary>
Public Module TestSupport

    ''' <summary>
    ''' Builds a new database file with sqlite3 and points the program at it through ConfigurationLocal.
    ''' The path stays the same for the whole run: Mono keeps the appSettings it read first.
    ''' </summary>
    Public Function NewDatabase() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "selvono-tests", Process.GetCurrentProcess.Id.ToString)
        Directory.CreateDirectory(folder)
        Dim file = Path.Combine(folder, "DATABASE.sdf")
        IO.File.Delete(file)
        Dim script = Path.Combine(Path.GetDirectoryName(GetType(TestSupport).Assembly.Location), "schema.sql")
        Dim psi As New ProcessStartInfo("sqlite3", """" & file & """") With {
            .RedirectStandardInput = True, .RedirectStandardError = True, .UseShellExecute = False}
        Using p = Process.Start(psi)
            p.StandardInput.Write(IO.File.ReadAllText(script))
            p.StandardInput.Close()
            p.WaitForExit()
            If p.ExitCode <> 0 Then Throw New Exception(p.StandardError.ReadToEnd)
        End Using
        Dim config As New ConfigurationLocal
        config.database_path = file
        config.SaveConfigAndReload()
        setDatabasePath()
        setSQLConnection()
        Global.SELVONO.My.MySettings.Default.LastWarehouseLogin = ""
        Return file
    End Function

    ''' <summary>Stores the program's own trial key, as frmActivate does for it.</summary>
    Public Sub ActivateTrial()
        Call New ConfigurationLocal().SaveActivateKey(g_serialnumber_trial)
    End Sub

    ''' <summary>Pumps messages until the condition holds; False after the timeout.</summary>
    Public Function WaitUntil(condition As Func(Of Boolean), Optional seconds As Integer = 30) As Boolean
        Dim deadline = DateTime.Now.AddSeconds(seconds)
        While DateTime.Now < deadline
            Application.DoEvents()
            If condition() Then Return True
            Threading.Thread.Sleep(20)
        End While
        Return condition()
    End Function

    ''' <summary>
    ''' Runs the action; every MessageBox shown meanwhile is answered with the button whose text is
    ''' answer. Returns the texts of the boxes (caption and message) in order.
    ''' </summary>
    Public Function Answering(action As Action, Optional answer As String = "OK") As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                    If f.GetType.Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
                    Dim buttons = f.Controls.OfType(Of Button).ToList
                    Dim pick = If(buttons.FirstOrDefault(Function(b) b.Text.Replace("&", "") = answer), buttons.FirstOrDefault)
                    seen.Add(f.Text & ": " & MessageOf(f))
                    If pick IsNot Nothing Then pick.PerformClick() Else f.Close()
                Next
            End Sub
        timer.Start()
        Try
            action()
            WaitUntil(Function() False, 1)
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Logs in through frmLogin as a user does; returns the boxes shown.</summary>
    Public Function LoginAs(user As String, password As String) As List(Of String)
        Dim login As New frmLogin
        login.Show()
        Assert.True(WaitUntil(Function() login.btnLogon.Enabled), "the login never connected")
        login.txtuser.Text = user
        login.txtpassword.Text = password
        Return Answering(Sub() login.btnLogon.PerformClick())
    End Function

    ''' <summary>Picks entry index of the main window's task list and returns the form it opened.</summary>
    Public Function OpenTask(Of T As Form)(index As Integer) As T
        MOD_MDI_ACTIVE.RadListControlTask.SelectedIndex = index
        Assert.True(WaitUntil(Function() Application.OpenForms.OfType(Of T).Any), "task " & index & " opened nothing")
        Return Application.OpenForms.OfType(Of T).First
    End Function

    ''' <summary>Runs the action while a timer hands the first dialog of type T shown to handle.</summary>
    Public Sub OnDialog(Of T As Form)(action As Action, handle As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(x) x.Visible)
                                   If f Is Nothing Then Return
                                   timer.Stop()
                                   handle(f)
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
    End Sub

    ''' <summary>A loopback port free at this moment, for a stand-in server.</summary>
    Public Function FreePort() As Integer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Return port
    End Function

    ''' <summary>The built exe of the stand-in in stubs/folder.</summary>
    Public Function StandInExe(folder As String, exe As String) As String
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(GetType(TestSupport).Assembly.Location),
                                             "..", "..", "..", "stubs", folder, "bin", exe))
    End Function

    ''' <summary>Every control inside c, at any depth.</summary>
    Public Function Descendants(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(Descendants(x)))
    End Function

    Private Function MessageOf(box As Form) As String
        Dim field = box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(box))
        Return ""
    End Function

    ''' <summary>Closes every open form, so the next test starts with none.</summary>
    Public Sub CloseAllForms()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            Try
                f.Dispose()
            Catch
            End Try
        Next
    End Sub
End Module
