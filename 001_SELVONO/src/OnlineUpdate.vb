''' <summary>
''' Starts the separate SELVONO.OnlineUpdate.exe from the startup folder and passes it a
''' space-separated command line.
''' </summary>
Module OnlineUpdate
    Public Sub checkingUpdate()
        Try


            Dim vSTARTUP_PATH As String
            Dim vAppmajor As Integer = 0
            Dim vAppbuild As Integer = 0
            Dim vApprevision As Integer = 0
            Dim vAppFilename As String = ""
            Dim vLocalIdProcess As Integer = 0

            ' The $# replacement keeps a startup path that contains spaces as a single argument
            ' when the arguments are split on spaces.
            vSTARTUP_PATH = System.Windows.Forms.Application.StartupPath.Replace(" ", "$#")
            vAppmajor = My.Application.Info.Version.Major
            vAppbuild = My.Application.Info.Version.Build
            vApprevision = My.Application.Info.Version.Revision
            Dim fn As String = System.Environment.GetCommandLineArgs(0)
            vAppFilename = System.IO.Path.GetFileName(fn)
            vLocalIdProcess = Process.GetCurrentProcess.Id

            ' Arguments go in the order application id, path, major, build, revision, file name,
            ' process id; the Minor version is not sent.
            System.Diagnostics.Process.Start(System.IO.Path.Combine(System.Windows.Forms.Application.StartupPath, "SELVONO.OnlineUpdate.exe"), modUtils.SELRETORCurrentApplicationId & " " & vSTARTUP_PATH & " " & vAppmajor & " " & vAppbuild & " " & vApprevision & " " & vAppFilename & " " & vLocalIdProcess)
        Catch ex As Exception
            Throw ex
        End Try

    End Sub


End Module
