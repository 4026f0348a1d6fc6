Imports System.Management
Imports System.Runtime.InteropServices

''' <summary>
''' Reads the serial number of a drive's volume for SELVONOLicense.Get_HWID. On Windows it is WMI's
''' Win32_LogicalDisk.VolumeSerialNumber, 8 uppercase hex characters such as "1A2B3C4D". Mono has no
''' WMI, so there the same 8 hex characters come from the file system ID (statvfs f_fsid) of the
''' file system that holds the drive's root; a drive letter maps to "/".
''' </summary>
Public Class ComputerInfo

    ''' <summary>
    ''' x86_64 (LP64) glibc layout of struct statvfs: eleven 8-byte fields, then int __f_spare[6].
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure StatVfsBuffer
        Public f_bsize As ULong
        Public f_frsize As ULong
        Public f_blocks As ULong
        Public f_bfree As ULong
        Public f_bavail As ULong
        Public f_files As ULong
        Public f_ffree As ULong
        Public f_favail As ULong
        Public f_fsid As ULong
        Public f_flag As ULong
        Public f_namemax As ULong
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)>
        Public f_spare As Integer()
    End Structure

    <DllImport("libc", EntryPoint:="statvfs", SetLastError:=True, CharSet:=CharSet.Ansi)>
    Private Shared Function statvfs(ByVal path As String, ByRef buf As StatVfsBuffer) As Integer
    End Function

    ''' <summary>
    ''' pDrive is a letter with or without the colon ("C" or "C:"). Throws when the serial cannot be
    ''' read, so Get_HWID never hashes an empty or made-up value.
    ''' </summary>
    Public Function GetVolumeSerial(ByVal pDrive As String) As String
        Try
            Dim drive As String = pDrive.Trim.TrimEnd(":"c).ToUpper

            If isUnix() Then
                Return getFileSystemSerial(getRootPath(drive))
            End If

            Return getWmiVolumeSerial(drive)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function isUnix() As Boolean
        Dim p As PlatformID = Environment.OSVersion.Platform
        Return p = PlatformID.Unix OrElse p = PlatformID.MacOSX
    End Function

    ''' <summary>
    ''' Under Mono with MONO_IOMAP a drive letter is dropped from paths, so "C:\..." lands under "/".
    ''' </summary>
    Private Function getRootPath(ByVal pDrive As String) As String
        Return "/"
    End Function

    Private Function getWmiVolumeSerial(ByVal pDrive As String) As String
        Try
            Using disk As New ManagementObject("win32_logicaldisk.deviceid=""" & pDrive & ":""")
                disk.Get()
                Dim serial As Object = disk("VolumeSerialNumber")
                If serial Is Nothing Then
                    Throw New Exception("ไม่พบหมายเลข Serial ของไดรฟ์ " & pDrive & ":")
                End If
                Return serial.ToString.Trim.ToUpper
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' f_fsid is 64 bits on Linux; its two halves are folded with Xor into the 32 bits a Windows
    ''' volume serial has, written the same way as WMI writes it (8 uppercase hex characters).
    ''' </summary>
    Private Function getFileSystemSerial(ByVal pRootPath As String) As String
        Try
            Dim buf As New StatVfsBuffer
            If statvfs(pRootPath, buf) <> 0 Then
                Throw New System.ComponentModel.Win32Exception(Marshal.GetLastWin32Error(), "ไม่สามารถอ่านหมายเลข Serial ของไดรฟ์ " & pRootPath)
            End If

            Dim low As UInteger = CUInt(buf.f_fsid And &HFFFFFFFFUL)
            Dim high As UInteger = CUInt(buf.f_fsid >> 32)
            Return (low Xor high).ToString("X8")
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
