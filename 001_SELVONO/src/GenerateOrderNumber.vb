''' <summary>
''' Builds the next daily reference number for issue, receive and adjustment documents. Each
''' function forms a prefix of two letters plus today's date as yyyyMMdd, opens its own DataEntities
''' context, finds the highest existing ReferNumber that starts with that prefix, and returns the
''' prefix followed by a four-digit counter one above that number. When the day has no document yet,
''' the counter is 0001. The three functions differ only in their letters and in the table they
''' read.
''' </summary>
Module GenerateOrderNumber


    Public Function Issue() As String
        Try
            Dim _prefix = "IV"
            ' The en-US culture keeps the year on the Gregorian calendar whatever the machine's
            ' culture is, so the prefix is two letters plus eight date digits, ten characters in
            ' all.
            Dim _currdate As String = DateAndTime.Now.ToString("yyyyMMdd", New System.Globalization.CultureInfo("en-US"))

            _prefix = _prefix + _currdate

            Using _context As DataEntities = New DataEntities
                ' Sorting the strings in descending order gives the highest counter only because
                ' every counter has the same zero-padded width of four digits.
                Dim _lastdoc As tbl_trx_Issue = _context.tbl_trx_Issue.Where(Function(elm) elm.ReferNumber.StartsWith(_prefix)).
                    Select(Function(elm) elm).
                    OrderByDescending(Function(elm) elm.ReferNumber).FirstOrDefault
                If _lastdoc Is Nothing Then
                    Return _prefix + "0001"
                Else
                    If _lastdoc.ReferNumber.Length < 10 Then
                        Return _prefix + "0001"
                    Else
                        ' The counter is the four characters after the ten-character prefix; a
                        ' stored number shorter than 14 characters, or with non-digits there,
                        ' makes Substring or CInt throw.
                        Dim _no = _lastdoc.ReferNumber.Substring(10, 4)
                        Dim _newno = CInt(_no) + 1

                        ' For example, if the latest number is the prefix followed by 0041, then
                        ' 41 + 1 = 42 is padded back to 0042.
                        Return _prefix + _newno.ToString.PadLeft(4, "0"c)
                    End If
                End If
            End Using
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Function Receive() As String
        Try
            Dim _prefix = "RC"
            Dim _currdate As String = DateAndTime.Now.ToString("yyyyMMdd", New System.Globalization.CultureInfo("en-US"))

            _prefix = _prefix + _currdate

            Using _context As DataEntities = New DataEntities
                Dim _lastdoc As tbl_trx_Receive = _context.tbl_trx_Receive.Where(Function(elm) elm.ReferNumber.StartsWith(_prefix)).
                    Select(Function(elm) elm).
                    OrderByDescending(Function(elm) elm.ReferNumber).FirstOrDefault
                If _lastdoc Is Nothing Then
                    Return _prefix + "0001"
                Else
                    If _lastdoc.ReferNumber.Length < 10 Then
                        Return _prefix + "0001"
                    Else
                        Dim _no = _lastdoc.ReferNumber.Substring(10, 4)
                        Dim _newno = CInt(_no) + 1

                        Return _prefix + _newno.ToString.PadLeft(4, "0"c)
                    End If
                End If
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Adjustment() As String
        Try
            Dim _prefix = "AD"
            Dim _currdate As String = DateAndTime.Now.ToString("yyyyMMdd", New System.Globalization.CultureInfo("en-US"))

            _prefix = _prefix + _currdate

            Using _context As DataEntities = New DataEntities
                Dim _lastdoc As tbl_trx_Adjustment = _context.tbl_trx_Adjustment.Where(Function(elm) elm.ReferNumber.StartsWith(_prefix)).
                    Select(Function(elm) elm).
                    OrderByDescending(Function(elm) elm.ReferNumber).FirstOrDefault
                If _lastdoc Is Nothing Then
                    Return _prefix + "0001"
                Else
                    If _lastdoc.ReferNumber.Length < 10 Then
                        Return _prefix + "0001"
                    Else
                        Dim _no = _lastdoc.ReferNumber.Substring(10, 4)
                        Dim _newno = CInt(_no) + 1

                        Return _prefix + _newno.ToString.PadLeft(4, "0"c)
                    End If
                End If
            End Using
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Module
