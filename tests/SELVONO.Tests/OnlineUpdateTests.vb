Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq

''' <summary>
''' The updater's FrmDownUpdateFiles against the update server stand-in, for a program folder of its own.
''' Its namespace SELVONO.OnlineUpdate clashes here with SELVONO's module OnlineUpdate, so the form is
''' reached by its type name and its controls by their names.
''' </summary>
Public Class OnlineUpdateTests
    Implements IDisposable

    Private ReadOnly m_root As String = Path.Combine(Path.GetTempPath(), "selvono-update-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly m_program As String = Path.Combine(m_root, "program")
    ' This run's config, put back as it was after each test.
    Private ReadOnly m_configFile As String = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
    Private ReadOnly m_configText As String = File.ReadAllText(m_configFile)
    Private m_server As Process
    Private m_form As Form

    Public Sub New()
        Directory.CreateDirectory(m_program)
        File.WriteAllText(Path.Combine(m_program, "SELVONO.txt"), "old")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAllForms()
        If m_form IsNot Nothing Then m_form.Dispose()
        If m_server IsNot Nothing AndAlso Not m_server.HasExited Then m_server.Kill()
        Directory.Delete(m_root, True)
        File.WriteAllText(m_configFile, m_configText)
        ReloadAppSettings()
    End Sub

    <Fact>
    Public Sub ChecksAndDownloadsTheNewerVersion()
        Dim version = Release("1.0.1")
        File.WriteAllText(Path.Combine(version, "SELVONO.txt"), "new")
        File.WriteAllLines(Path.Combine(version, "info.txt"), {"tester", "แก้ไขรายงาน"})
        OpenUpdater()

        Assert.True(WaitUntil(Function() Ctl("btnUpdate").Enabled), Ctl("txtStatusConnect").Text)
        Assert.Equal("1.0.1", Ctl("lblNewVersion").Text)
        Assert.Equal("tester", Ctl("lblReleaseBy").Text)
        Assert.Equal("แก้ไขรายงาน", Ctl("lblUpdateInfo").Text)
        Dim result = Download()
        Assert.True(result.value, result.message)
        Assert.Equal("new", File.ReadAllText(Path.Combine(m_program, "SELVONO.txt")))
    End Sub

    <Fact>
    Public Sub NoNewerVersionIsSaidAndNothingToUpdate()
        File.WriteAllText(Path.Combine(Release("1.0.0"), "SELVONO.txt"), "same")
        ' After its box the updater clears its labels and exits.
        Dim boxes = Answering(Sub()
                                  OpenUpdater()
                                  WaitUntil(Function() Ctl("lblApplicationId").Text = "")
                              End Sub)

        Assert.Equal({"Not found: ไม่พบเวอร์ชั่นใหม่"}, boxes)
        Assert.False(Ctl("btnUpdate").Enabled)
        Assert.Equal("old", File.ReadAllText(Path.Combine(m_program, "SELVONO.txt")))
    End Sub

    <Fact>
    Public Sub FileThatWouldLeaveTheProgramFolderIsSkipped()
        Dim version = Release("1.0.1")
        File.WriteAllText(Path.Combine(version, "SELVONO.txt"), "new")
        ' A file named ..\outside.txt: the server sends the name as it is, the updater joins it with "\".
        Process.Start("touch", """" & version & "/..\outside.txt""").WaitForExit()
        OpenUpdater()

        Assert.True(WaitUntil(Function() Ctl("btnUpdate").Enabled), Ctl("txtStatusConnect").Text)
        Dim result = Download()
        Assert.True(result.value, result.message)
        Assert.Equal("new", File.ReadAllText(Path.Combine(m_program, "SELVONO.txt")))
        Assert.False(File.Exists(Path.Combine(m_root, "outside.txt")))
    End Sub

    <Fact>
    Public Sub FileThatCannotBeWrittenFailsTheUpdate()
        File.WriteAllText(Path.Combine(Release("1.0.1"), "SELVONO.exe"), "new")
        ' A folder where the file goes: the updater cannot create the file.
        Directory.CreateDirectory(Path.Combine(m_program, "SELVONO.exe"))
        OpenUpdater()

        Assert.True(WaitUntil(Function() Ctl("btnUpdate").Enabled), Ctl("txtStatusConnect").Text)
        Dim result = Download()
        Assert.False(result.value)
        Assert.NotEmpty(result.message)
    End Sub

    <Fact>
    Public Sub ShownUpdaterSetsItsProgressOnItsOwnThread()
        File.WriteAllText(Path.Combine(Release("1.0.1"), "SELVONO.txt"), "new")
        OpenUpdater()

        Assert.True(WaitUntil(Function() Ctl("btnUpdate").Enabled), Ctl("txtStatusConnect").Text)
        Dim result = DownloadShown()
        Assert.True(result.value, result.message)
        Assert.True(WaitUntil(Function() CObj(Ctl("rdProcess")).Value1 = 100))
    End Sub

    <Fact>
    Public Sub FileGoneFromTheServerFailsTheDownloadAndResetsTheForm()
        Dim file = Path.Combine(Release("1.0.1"), "SELVONO.txt")
        IO.File.WriteAllText(file, "new")
        OpenUpdater()

        Assert.True(WaitUntil(Function() Ctl("btnUpdate").Enabled), Ctl("txtStatusConnect").Text)
        IO.File.Delete(file)
        Dim result = DownloadShown()
        Assert.False(result.value)
        Assert.StartsWith("ไม่สามารถดาวน์โหลดไฟล์กับเซิร์ฟเวอร์ได้", result.message)
        Assert.True(WaitUntil(Function() Not Ctl("btnUpdate").Enabled))
    End Sub

    ' <release>/S-STOCK-COMPACT/<version>, as the stand-in reads it.
    Private Function Release(version As String) As String
        Return Directory.CreateDirectory(Path.Combine(m_root, "release", "S-STOCK-COMPACT", version)).FullName
    End Function

    ' DownloadAndUpdate on a worker thread, as bwDownloadAndInstall's DoWork runs it.
    Private Function Download() As Object
        Dim work = Threading.Tasks.Task.Run(Function() CObj(m_form).DownloadAndUpdate())
        Assert.True(WaitUntil(Function() work.IsCompleted, 60), "the download did not end")
        Return work.Result
    End Function

    ' Download with the form shown (without its Load, which reads the command line), its progress shown as
    ' btnUpdate shows it, and cross-thread calls checked: a shown control changed off the form's thread then throws.
    Private Function DownloadShown() As Object
        m_form.GetType.GetEvent("Load").RemoveEventHandler(m_form, [Delegate].CreateDelegate(GetType(EventHandler), m_form, "FrmDownUpdateFiles_Load"))
        m_form.Show()
        Ctl("rdProcess").Visible = True
        Ctl("lblProgresstext").Visible = True
        Dim checks = Control.CheckForIllegalCrossThreadCalls
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            Return Download()
        Finally
            Control.CheckForIllegalCrossThreadCalls = checks
        End Try
    End Function

    Private Function Ctl(name As String) As Control
        Return m_form.Controls.Find(name, True).Single
    End Function

    ' The stand-in on a free loopback port (its own file names as they are: no MONO_IOMAP), and
    ' OnlineUpdateServiceURL pointed at it. Then the updater as OnlineUpdate.checkingUpdate starts it for
    ' SELVONO 1.0.0.0 in m_program: its Load reads these seven arguments from My.Application.CommandLineArgs,
    ' which a test cannot set, so they go into the fields Load fills and the rest of Load is done here.
    Private Sub OpenUpdater()
        Dim port = FreePort()
        Dim exe = StandInExe("OnlineUpdateServer", "SELVONO.OnlineUpdateServer.exe")
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ """ & Path.Combine(m_root, "release") & """ " & port) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables.Remove("MONO_IOMAP")
        m_server = Process.Start(psi)
        Dim started = False
        AddHandler m_server.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing AndAlso e.Data.StartsWith("Online update server at") Then started = True
        m_server.BeginOutputReadLine()
        Assert.True(WaitUntil(Function() started, 20), "the update server stand-in did not start")

        ' The updater's own config (its client endpoint and binding) in this run's config, the address at the stand-in.
        Dim config = XDocument.Load(m_configFile)
        Dim updater = XDocument.Load(Path.Combine(Path.GetDirectoryName(m_configFile), "SELVONO.OnlineUpdate.exe.config"))
        config.Root.Element("system.serviceModel")?.Remove()
        config.Root.Add(updater.Root.Element("system.serviceModel"))
        config.Root.Element("appSettings").Elements("add").Where(Function(a) a.@key = "OnlineUpdateServiceURL").Remove()
        config.Root.Element("appSettings").Add(<add key="OnlineUpdateServiceURL" value=<%= "http://127.0.0.1:" & port & "/OnlineUpdateService.svc" %>/>)
        config.Save(m_configFile)
        ReloadAppSettings()

        m_form = Activator.CreateInstance(Type.GetType("SELVONO.OnlineUpdate.FrmDownUpdateFiles, SELVONO.OnlineUpdate", True))
        Dim args As Object() = {"S-STOCK-COMPACT", m_program, 1, 0, 0, "SELVONO.exe", 0}
        Dim fields = {"m_ApplicationId", "m_ApplicationPath", "m_currentMajor", "m_currentBuild", "m_currentRevision", "m_exeFileName", "m_currentProcessId"}
        For i = 0 To 6
            m_form.GetType.GetField(fields(i), BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(m_form, args(i))
        Next
        m_form.GetType.GetMethod("InitialDataControl", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m_form, Nothing)
        Ctl("lblApplicationId").Text = "S-STOCK-COMPACT"
        ' Load then starts the connection check, as btnRefresh does (a form never shown takes no clicks).
        m_form.GetType.GetMethod("btnRefresh_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(m_form, {Nothing, EventArgs.Empty})
    End Sub
End Class
