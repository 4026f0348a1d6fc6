' Stands in for the online update server: answers IOnlineUpdateService from a release folder laid out as
' <release>/<ApplicationId>/<major>.<build>.<revision>/files..., with an optional info.txt in the version
' folder (line 1: released by, the other lines: update details).
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, ConcurrencyMode:=ConcurrencyMode.Multiple, IncludeExceptionDetailInFaults:=True)>
Public Class OnlineUpdateService
    Implements SELRETORControlService.IOnlineUpdateService

    Private Const InfoFileName As String = "info.txt"
    Private Const ChunkSize As Integer = 1048576

    Private ReadOnly m_releaseFolder As String
    ' Files handed out in ListFileRowId; a file's id is its index + 1, kept while the server runs
    Private ReadOnly m_files As New List(Of String)

    Public Sub New(ByVal releaseFolder As String)
        m_releaseFolder = releaseFolder.TrimEnd(Path.DirectorySeparatorChar)
    End Sub

    Public Function CheckConnectionServer() As SELRETORControlService.resultDataContract Implements SELRETORControlService.IOnlineUpdateService.CheckConnectionServer
        Dim ready As Boolean = Directory.Exists(m_releaseFolder)
        Console.WriteLine("CheckConnectionServer -> " & ready.ToString)
        Return New SELRETORControlService.resultDataContract With {.value = ready,
            .message = If(ready, "Connected to update server " & Environment.MachineName, "Update server has no release folder")}
    End Function

    Public Function CheckNewUpdate(ByVal pApplicationId As String, ByVal pMajor As Integer, ByVal pBuild As Integer, ByVal pRevision As Integer) As SELRETORControlService.resultCheckNewUpdate Implements SELRETORControlService.IOnlineUpdateService.CheckNewUpdate
        Console.WriteLine("CheckNewUpdate " & pApplicationId & " " & pMajor & "." & pBuild & "." & pRevision)
        Try
            Dim appFolder As String = Nothing
            If Directory.Exists(m_releaseFolder) Then
                appFolder = Directory.GetDirectories(m_releaseFolder).FirstOrDefault(Function(d) String.Equals(Path.GetFileName(d), pApplicationId, StringComparison.OrdinalIgnoreCase))
            End If
            If appFolder Is Nothing Then
                Return New SELRETORControlService.resultCheckNewUpdate With {.isSuccess = False, .message = "No release of application " & pApplicationId}
            End If

            ' Version(major, build, revision): the folder name parses to the same three parts
            Dim current As New Version(pMajor, pBuild, pRevision)
            Dim newest As Version = Nothing
            Dim newestFolder As String = Nothing
            For Each versionFolder As String In Directory.GetDirectories(appFolder)
                Dim v As Version = Nothing
                If Path.GetFileName(versionFolder).Split("."c).Length = 3 AndAlso Version.TryParse(Path.GetFileName(versionFolder), v) _
                   AndAlso v > current AndAlso (newest Is Nothing OrElse v > newest) Then
                    newest = v
                    newestFolder = versionFolder
                End If
            Next
            If newestFolder Is Nothing Then
                Return New SELRETORControlService.resultCheckNewUpdate With {.isSuccess = True, .message = "No version newer than " & current.ToString}
            End If

            Dim infoPath As String = Path.Combine(newestFolder, InfoFileName)
            Dim info As String() = If(File.Exists(infoPath), File.ReadAllLines(infoPath), New String() {})
            Dim files As List(Of String) = Directory.GetFiles(newestFolder, "*", SearchOption.AllDirectories) _
                .Where(Function(f) Not String.Equals(f, infoPath, StringComparison.Ordinal)).OrderBy(Function(f) f, StringComparer.Ordinal).ToList()

            Dim header As New SELRETORControlService.VersionUpdateInfoDataContract With {
                .ApplicationId = Path.GetFileName(appFolder), .ApplicationName = Path.GetFileName(appFolder), .IsActive = True,
                .MajorVersion = newest.Major, .BuildVersion = newest.Minor, .RevisionVersion = newest.Build,
                .ReleaseDate = Directory.GetLastWriteTime(newestFolder),
                .TotalSize = files.Sum(Function(f) New FileInfo(f).Length),
                .ReleaseBy = info.FirstOrDefault(),
                .UpdateDetails = String.Join(vbCrLf, info.Skip(1)),
                .ListFileRowId = files.Select(AddressOf FileId).ToArray()}
            Return New SELRETORControlService.resultCheckNewUpdate With {.isSuccess = True, .message = "Version " & newest.ToString & " found", .result = header}
        Catch ex As Exception
            Return New SELRETORControlService.resultCheckNewUpdate With {.isSuccess = False, .message = ex.Message}
        End Try
    End Function

    Public Function getFileUpdate(ByVal pFileRowId As Decimal) As SELRETORControlService.ResultGetFileUpdate Implements SELRETORControlService.IOnlineUpdateService.getFileUpdate
        Console.WriteLine("getFileUpdate " & pFileRowId.ToString)
        Try
            Dim filePath As String = Nothing
            SyncLock m_files
                If pFileRowId = Decimal.Truncate(pFileRowId) AndAlso pFileRowId >= 1 AndAlso pFileRowId <= m_files.Count Then
                    filePath = m_files(CInt(pFileRowId) - 1)
                End If
            End SyncLock
            If filePath Is Nothing OrElse Not File.Exists(filePath) Then
                Return New SELRETORControlService.ResultGetFileUpdate With {.isSuccess = False, .message = "No update file with id " & pFileRowId.ToString}
            End If

            Dim bytes As Byte() = File.ReadAllBytes(filePath)
            Dim chunks As New List(Of Byte())
            For offset As Integer = 0 To bytes.Length - 1 Step ChunkSize
                Dim chunk(Math.Min(ChunkSize, bytes.Length - offset) - 1) As Byte
                Buffer.BlockCopy(bytes, offset, chunk, 0, chunk.Length)
                chunks.Add(chunk)
            Next
            ' <ApplicationId>/<version>/<path inside the version folder>; the updater joins it to its folder with "\"
            Dim inVersion As String = filePath.Substring(m_releaseFolder.Length + 1).Split({Path.DirectorySeparatorChar}, 3)(2)
            Dim relative As String = inVersion.Replace(Path.DirectorySeparatorChar, "\"c)
            Dim updateFile As New SELRETORControlService.filesUpdateDataContract With {
                .RowId = CInt(pFileRowId), .FileName = relative, .SubFolder = Path.GetDirectoryName(inVersion).Replace(Path.DirectorySeparatorChar, "\"c),
                .FileSize = bytes.Length, .ListOfFile = chunks.ToArray()}
            Return New SELRETORControlService.ResultGetFileUpdate With {.isSuccess = True, .message = relative, .result = {updateFile}}
        Catch ex As Exception
            Return New SELRETORControlService.ResultGetFileUpdate With {.isSuccess = False, .message = ex.Message}
        End Try
    End Function

    Private Function FileId(ByVal filePath As String) As Integer
        SyncLock m_files
            Dim index As Integer = m_files.IndexOf(filePath)
            If index < 0 Then
                m_files.Add(filePath)
                index = m_files.Count - 1
            End If
            Return index + 1
        End SyncLock
    End Function

End Class
