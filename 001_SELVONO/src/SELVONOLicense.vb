''' <summary>
''' Checks an activation key against this machine. The hardware id is taken from the SHA-1 of the C:
''' volume serial, and the expected key is the first six hex characters of SHA-1 over a fixed
''' prefix, the hardware id and a fixed suffix. checkEdition accepts the shared trial serial as a
''' trial licence and the machine-derived key as a pro licence; any other key gives a failed result
''' that still carries the hardware id.
''' </summary>
Public Class SELVONOLicense
    ''' <summary>
    ''' The result is six uppercase hex characters, and it differs per machine because the hardware
    ''' id is part of the hashed text.
    ''' </summary>
    Private Function getCurrectlySerailNumber() As String
        Try


            Dim PREFIX_KEY As String = "<LICENSE_PREFIX_KEY>"
            Dim SUFFIX_KEY As String = "<LICENSE_SUFFIX_KEY>"
            Dim Machine_ID = Get_HWID()
            Dim textKey As String = PREFIX_KEY + Machine_ID + SUFFIX_KEY
            Dim keyHashsha1 As String = getSHA1Hash(textKey).ToUpper
            keyHashsha1 = keyHashsha1.Substring(0, 6)
            Return keyHashsha1

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Public Function checkEdition(pActivateKey As String) As LicenseResult
        Try
            Dim _DataEntities As DataEntities = New DataEntities
            Dim Machine_ID = Get_HWID()

            ' pActivateKey is compared as given, without trimming or upper-casing, so callers must
            ' pass it already normalised; the trial check runs before the machine-key check.
            If pActivateKey = modUtils.g_serialnumber_trial.Trim.ToUpper Then
                Return New LicenseResult With {
                    .VerifyPass = True,
                    .TrialVersion = True,
                    .ProVersion = False,
                    .HardwareId = Machine_ID,
                    .CurrentActivateKey = pActivateKey,
                    .warningMessage = "Success"}
            End If


            Dim keyHashsha1 As String = getCurrectlySerailNumber()
            If keyHashsha1.Trim.ToUpper = pActivateKey Then
                Return New LicenseResult With {
                    .VerifyPass = True,
                    .TrialVersion = False,
                    .ProVersion = True,
                    .HardwareId = Machine_ID,
                    .CurrentActivateKey = pActivateKey,
                    .warningMessage = "Success"}
            End If


            ' A failed result stores no key, and TrialVersion and ProVersion keep their default of
            ' False.
            Return New LicenseResult With {
                .VerifyPass = False,
                .HardwareId = Machine_ID,
                .warningMessage = "หมายเลข Serial Number ที่ลงทะเบียนไม่ถูกต้อง"}
        Catch ex As Exception
            Throw ex
        End Try

    End Function


    Public Function Get_HWID() As String
        Try
            Dim oSystemInfo As New ComputerInfo
            Dim Serial As String

            Serial = oSystemInfo.GetVolumeSerial("C")

            Dim vReuturn As String = getSHA1Hash(Serial)
            ' The first 16 hex characters of the hash, upper-cased, form the hardware id that is
            ' returned in every LicenseResult.
            vReuturn = vReuturn.Substring(0, 16)
            Return vReuturn.ToUpper

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function getSHA1Hash(strToHash As String) As String
        Try
            Dim sha1Obj As New System.Security.Cryptography.SHA1CryptoServiceProvider()
            Dim bytesToHash() As Byte = System.Text.Encoding.ASCII.GetBytes(strToHash)
            bytesToHash = sha1Obj.ComputeHash(bytesToHash)
            Dim strResult As String = ""

            For Each b As Byte In bytesToHash
                ' The x2 format gives two lowercase hex digits per byte, so the 20-byte SHA-1 hash
                ' yields 40 characters; callers upper-case the result where they need to.
                strResult += b.ToString("x2")
            Next

            Return strResult
        Catch ex As Exception
            Throw ex
        End Try
    End Function


End Class


Public Class LicenseResult
    Public Property HardwareId As String
    Public Property CurrentActivateKey As String
    Public Property VerifyPass As Boolean
    Public Property TrialVersion As Boolean
    Public Property ProVersion As Boolean
    Public Property warningMessage As String
End Class
