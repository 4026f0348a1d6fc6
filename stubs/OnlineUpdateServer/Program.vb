' Stands in for the online update server: hosts OnlineUpdateService on this machine over BasicHttpBinding.
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length <> 2 Then
            Console.Error.WriteLine("usage: mono SELVONO.OnlineUpdateServer.exe <release folder> <port | http://127.0.0.1:port/OnlineUpdateService.svc>")
            Console.Error.WriteLine("release folder: <ApplicationId>/<major>.<build>.<revision>/files..., optional info.txt there (line 1 release by, then details)")
            Return 2
        End If

        Dim releaseFolder As String = Path.GetFullPath(args(0))
        Dim port As Integer
        Dim address As String = If(Integer.TryParse(args(1), port), "http://127.0.0.1:" & port.ToString & "/OnlineUpdateService.svc", args(1))
        If Not Directory.Exists(releaseFolder) Then
            Console.Error.WriteLine("warning: release folder " & releaseFolder & " does not exist")
        End If

        ' The quotas of the updater's binding BasicHttpBinding_IOnlineUpdateService
        Dim binding As New BasicHttpBinding With {.MaxReceivedMessageSize = Integer.MaxValue, .MaxBufferSize = Integer.MaxValue,
                                                  .SendTimeout = TimeSpan.FromMinutes(10), .ReceiveTimeout = TimeSpan.FromMinutes(10)}
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        binding.ReaderQuotas.MaxBytesPerRead = Integer.MaxValue

        Dim host As New ServiceHost(New OnlineUpdateService(releaseFolder))
        host.AddServiceEndpoint(GetType(SELRETORControlService.IOnlineUpdateService), binding, address)
        host.Open()
        Console.WriteLine("Online update server at " & address & ", release folder " & releaseFolder)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Return 0
    End Function

End Module
