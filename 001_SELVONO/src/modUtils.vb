' Holds the application's shared global state and the helpers around it: the license mode, the
' database path and Entity Framework connection string, the active main and login forms, the
' current user and the VAT settings. setDatabasePath has to run before setSQLConnection, because
' the connection string is built from g_database_path. In trial mode, UpdateTrialCount_Transaction
' adds to a single counter row in tbl_sys_TransactionLicense, checkOverTrialLimit compares that
' row with g_limit_transaction_trial, and DisplayEdtion shows the remaining count on the main
' form. The remaining helpers cover stock totals, image conversion, printer paper lookup, value
' coercion and the status-bar busy indicator.
Imports System.IO
Imports Telerik.WinControls

Module modUtils

    Public Enum LICENSE
        TRIAL
        PRO
        NONE
    End Enum
    Public Enum PROJECT_STATE
        CLOUD_DATABASE
        LOCAL_DATABASE
    End Enum
    ''' <summary>
    ''' Stored as an Integer rather than as PROJECT_STATE; its starting value of 0 matches
    ''' PROJECT_STATE.CLOUD_DATABASE, the first enum member.
    ''' </summary>
    Public MOD_CURRENT_PROJECT_STATE As Integer = 0
    Public g_hardwareid As String
    Public SELRETORCurrentApplicationId As String = "S-STOCK-COMPACT"
    Public g_current_warehouse As tbl_mas_Warehouse = Nothing
    Public g_usergroup_admin As String = "01"
    Public SELRETORCurrentUserPerssmion As List(Of tbl_mas_PermissionUser)
    Public SELRETORCurrentFunctionList As List(Of tbl_mas_PermissionFunction)
    Public g_serialnumber_trial As String = "687B9D"
    ''' <summary>
    ''' checkOverTrialLimit and DisplayEdtion read this field, but UpdateTrialCount_Transaction caps
    ''' the stored count with the literal 50, so changing this value alone leaves that cap as it is.
    ''' </summary>
    Public g_limit_transaction_trial As Integer = 50
    Public g_current_license As LICENSE
    Public g_sqlconnectionstring As String
    Public g_database_path As String
    ''' <summary>
    ''' Application.StartupPath is read once, when the module is first initialised, so the default
    ''' always points at the Database folder beside the executable.
    ''' </summary>
    Public g_database_path_default As String = Application.StartupPath + "\Database\DATABASE.sdf"
    Public MOD_MDI_ACTIVE As MDI_WMS
    Public MOD_LOGIN_ACTIVE As frmLogin
    Public g_current_verstion As String = "v. " + My.Application.Info.Version.Major.ToString() + "." + My.Application.Info.Version.Build.ToString() + "." + My.Application.Info.Version.Revision.ToString()

    Public globalConfig As ConfigurationLocal
    Public MOD_CurrentSQLConnectionString As String

#Region "Define Constant"

    ''' <summary>
    ''' The operation codes below are string constants, so callers compare them as text, such as
    ''' "100" or "500", not as numbers.
    ''' </summary>
    Public Const g_funtiontype_issue As String = "ISS"
    Public Const g_operation_receive_fromConsignor As String = "100"
    Public Const g_operation_issue_toCustomer As String = "200"
    Public Const g_operation_issue_transer_outbound As String = "300"
    Public Const g_operation_issue_transer_inbound As String = "400"
    Public Const g_operation_adjustment As String = "500"
    Public Const g_operation_return As String = "600"

    Public Const g_prefix_receive As String = "REC"
    Public Const g_prefix_issue As String = "IIS"
    Public Const g_prefix_transfer_out As String = "TRO"
    Public Const g_prefix_transfer_in As String = "TRI"
    Public Const g_prefix_adjust As String = "ADJ"

    Public Const g_orderstatus_open As String = "OPEN"
    Public Const g_orderstatus_partial As String = "PARTIAL"
    Public Const g_orderstatus_closed As String = "CLOSED"
    Public Const g_orderstatus_cancel As String = "CANCEL"

    Public Const g_configKey_PrinterBarcode As String = "PrinterBarcode"
    Public Const g_configKey_PrinterSlip As String = "PrinterSlip"
    Public Const g_configKey_DefaultIssuePrint As String = "DefaultIssuePrint"

    Public Const g_configValue_PrintAddress As String = "PrintAddress"
    Public Const g_configValue_PrintSlip As String = "PrintSlip"
    Public Const g_configValue_NoPrint As String = "NoPrint"

    Public Const g_configKey_PaperSize_50x25 As String = "PaperSize_50x25"
    Public Const g_configKey_PaperSize_85x60 As String = "PaperSize_85x60"

#End Region
    Public g_config_VatValue As Integer
    Public g_config_VatSelected As Boolean
    ''' <summary>
    ''' Creates a new ConfigurationLocal, replacing any earlier globalConfig, and then picks the
    ''' database file path; a missing or whitespace-only configured path falls back to
    ''' g_database_path_default.
    ''' </summary>
    Public Sub setDatabasePath()
        Try


            globalConfig = New ConfigurationLocal()


            If globalConfig.database_path Is Nothing Then
                g_database_path = g_database_path_default
            ElseIf globalConfig.database_path.Trim = "" Then
                g_database_path = g_database_path_default
            Else
                g_database_path = globalConfig.database_path
            End If

        Catch ex As Exception
            Throw ex
        End Try
        
    End Sub
    ''' <summary>
    ''' Produces the Entity Framework connection string in g_sqlconnectionstring, which
    ''' g_database_path must already hold, so setDatabasePath has to run first.
    ''' </summary>
    Public Sub setSQLConnection()
        Try

            Dim builder As System.Data.EntityClient.EntityConnectionStringBuilder = New System.Data.EntityClient.EntityConnectionStringBuilder()
            builder.Metadata = "res://*/Entity.DataModel.csdl|res://*/Entity.DataModel.ssdl|res://*/Entity.DataModel.msl"
            builder.Provider = "System.Data.SqlServerCe.4.0"
            ' SqlConnectionStringBuilder only formats the key/value pairs here; the SQL Server
            ' Compact 4.0 provider named above is the one that opens the .sdf file.
            builder.ProviderConnectionString = New System.Data.SqlClient.SqlConnectionStringBuilder() With {
                .DataSource = g_database_path,
                .Password = "1stLogin"
            }.ConnectionString
            g_sqlconnectionstring = builder.ConnectionString
       
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Keeps one running counter row and adds pNewTXRow to it, creating the row with that value on
    ''' the first call.
    ''' </summary>
    Public Sub UpdateTrialCount_Transaction(ByVal pNewTXRow As Integer)
        Try


            Using db As New DataEntities
                Dim countRow As tbl_sys_TransactionLicense = (From element In db.tbl_sys_TransactionLicense
                                                                Select element).FirstOrDefault


                If countRow Is Nothing Then
                    Dim licenseTX As New tbl_sys_TransactionLicense
                    licenseTX.TransactionCount = pNewTXRow
                    db.tbl_sys_TransactionLicense.Add(licenseTX)
                    db.SaveChanges()
                Else
                    ' A stored count above 50 is set back to 50 and this call's rows are not
                    ' added. For example, 48 plus 5 stores 53, and the next call resets it to 50;
                    ' a count of exactly 50 still gets the addition.
                    If countRow.TransactionCount > 50 Then
                        countRow.TransactionCount = 50
                        db.SaveChanges()
                    Else
                        countRow.TransactionCount = countRow.TransactionCount + pNewTXRow
                        db.SaveChanges()
                    End If
                    
                End If
            End Using
        Catch ex As Exception
            Throw ex
        End Try
       
    End Sub
    ''' <summary>
    ''' Returns True, after showing a warning dialog, only when the license is TRIAL and the stored
    ''' count is strictly greater than g_limit_transaction_trial. With a limit of 50, a count of 50
    ''' returns False and 51 returns True; non-trial licenses always return False.
    ''' </summary>
    Public Function checkOverTrialLimit() As Boolean
        Try


            If g_current_license = LICENSE.TRIAL Then

                Dim trialTRC As New Integer?(0)
                Using db As New DataEntities
                    Dim trialTransactionCount As tbl_sys_TransactionLicense = (From element In db.tbl_sys_TransactionLicense
                                                                Select element).FirstOrDefault
                    ' A missing counter row counts as zero transactions, so a fresh database is
                    ' never over the limit.
                    If trialTransactionCount Is Nothing Then
                        trialTRC = 0
                    Else
                        trialTRC = trialTransactionCount.TransactionCount
                    End If
                End Using
                If trialTRC > g_limit_transaction_trial Then
                    MessageBox.Show("คุณใช้งานครบขอบเขตของ รุ่นทดลองใช้แล้ว (Trial)" + vbCrLf + "กรุณาติดต่อผู้พัฒนาเพื่อขอรหัสเปิดใช้งาน", "เวอร์ชั่นทดลอง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Return True
                Else
                    Return False
                End If
            Else

                Return False
            End If
        Catch ex As Exception
            Throw ex
        End Try
        
    End Function

    Private _VersionInfo As String
    ''' <summary>
    ''' Rebuilt on every read from the running assembly's Major.Minor.Build; the backing field only
    ''' holds the last value returned.
    ''' </summary>
    Public ReadOnly Property VersionInfo() As String
        Get
            _VersionInfo = "Version " & My.Application.Info.Version.Major & "." & _
                                        My.Application.Info.Version.Minor & "." & _
                                        My.Application.Info.Version.Build
            Return _VersionInfo
        End Get
    End Property

    Public SELRETORCurrentUser As tbl_mas_Users

    Public Sub StartApplication()


        Try


        Catch ex As Exception
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Only reloads globalConfig; unlike setDatabasePath, it leaves g_database_path unchanged.
    ''' </summary>
    Public Sub getConfiguration()
        Try
            'Load Configuration from Client File
            globalConfig = New ConfigurationLocal()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sets the main form's edition label and colours the status bar's second child element, index
    ''' 1, which is cast to a FillPrimitive: amber for TRIAL, green for PRO and red for anything
    ''' else. MOD_MDI_ACTIVE must already be set.
    ''' </summary>
    Public Sub DisplayEdtion()
        Try


            '' check license type
            Dim stepEntinity As Telerik.WinControls.Primitives.FillPrimitive

            Select Case g_current_license
                Case LICENSE.TRIAL
                    stepEntinity = CType(CType(MOD_MDI_ACTIVE.RadStatusStrip1.StatusBarElement, RadElement).Children(1), Telerik.WinControls.Primitives.FillPrimitive)
                    If stepEntinity IsNot Nothing Then
                        stepEntinity.BackColor = Color.FromArgb(252, 199, 0)
                    End If
                    Dim edm As New DataEntities
                    Dim trialTransactionCount As tbl_sys_TransactionLicense = (From elm In edm.tbl_sys_TransactionLicense
                                                                Select elm).FirstOrDefault
                    If trialTransactionCount IsNot Nothing Then
                        ' The remaining count is the limit minus the stored count, so a limit of
                        ' 50 and a stored count of 12 shows 38.
                        MOD_MDI_ACTIVE.lblCurrentEdition.Text = "Trial ทดลองใช้งาน (เหลือ " + (g_limit_transaction_trial - trialTransactionCount.TransactionCount).ToString() + " รายการ)"
                    Else
                        MOD_MDI_ACTIVE.lblCurrentEdition.Text = "Trial (ทดลองใช้งาน)"
                    End If
                Case LICENSE.PRO
                    MOD_MDI_ACTIVE.lblCurrentEdition.Text = "PRO (ลงทะเบียนแล้ว)"
                    stepEntinity = CType(CType(MOD_MDI_ACTIVE.RadStatusStrip1.StatusBarElement, RadElement).Children(1), Telerik.WinControls.Primitives.FillPrimitive)
                    If stepEntinity IsNot Nothing Then
                        stepEntinity.BackColor = Color.FromArgb(45, 178, 69)
                    End If
                Case Else
                    MOD_MDI_ACTIVE.lblCurrentEdition.Text = "No Activate - ยังไม่ลงทะเบียน"
                    stepEntinity = CType(CType(MOD_MDI_ACTIVE.RadStatusStrip1.StatusBarElement, RadElement).Children(1), Telerik.WinControls.Primitives.FillPrimitive)
                    If stepEntinity IsNot Nothing Then
                        stepEntinity.BackColor = Color.FromArgb(207, 70, 60)
                    End If
            End Select

        
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sums OnhandQty over every inventory row for the warehouse and item across all locations, so
    ''' rows of 10, -3 and 5 give 12, and no matching rows give 0. The query reads the database
    ''' through the caller's context, so changes not yet saved are not counted. The return type is
    ''' Object because no As clause is declared.
    ''' </summary>
    Public Function getLastStockOnhand(ByVal pContext As DataEntities, ByVal pWarehouse As String, ByVal pItemCode As String)
        Try


            Return (From elment In pContext.tbl_trx_Inventory
                       Where elment.WhouseCode = pWarehouse And elment.ItemCode = pItemCode
                       Select elment.OnhandQty.Value).ToList.Sum
        Catch ex As Exception
            Throw ex
        End Try
        
    End Function

    ''' <summary>
    ''' Same total as the overload above, limited to the one location code.
    ''' </summary>
    Public Function getLastStockOnhand(ByVal pContext As DataEntities, ByVal pWarehouse As String, ByVal pItemCode As String, ByVal pLocationCode As String)
        Try


            Return (From elment In pContext.tbl_trx_Inventory
                       Where elment.WhouseCode = pWarehouse And elment.ItemCode = pItemCode And elment.LocationCode = pLocationCode
                       Select elment.OnhandQty.Value).ToList.Sum
        Catch ex As Exception
            Throw ex
        End Try
        
    End Function

    ''' <summary>
    ''' Loads the image file and returns a copy at most 500 pixels high with its aspect ratio kept.
    ''' A 1200x1000 image has a scale of 2 and becomes 600x500, while images shorter than 500 keep
    ''' their size. An empty or Nothing file name returns Nothing, since VB string comparison treats
    ''' Nothing as equal to String.Empty.
    ''' </summary>
    Public Function GenerateThumbnail(ByVal pFileName As String) As Image
        Try


            Dim returnImage As Image = Nothing
            Dim input As Image = Nothing

            If pFileName <> String.Empty Then
                input = Image.FromFile(pFileName)
            End If
            If input IsNot Nothing Then
                Dim width As Integer = 0
                Dim height As Integer = 0
                If input.Size.Height < 500 Then
                    height = input.Size.Height
                    width = input.Size.Width
                Else
                    Dim heightScale As Double = input.Size.Height / 500
                    height = 500
                    width = CInt(input.Size.Width / heightScale)
                End If
                returnImage = input.GetThumbnailImage(width, height, Nothing, Nothing)
                ' Image.FromFile keeps the file locked until the image is disposed, so disposing
                ' the source here releases the file once the thumbnail exists.
                input.Dispose()
            End If
            Return returnImage
        Catch ex As Exception
            Throw ex
        End Try
   
    End Function

    ''' <summary>
    ''' Always encodes as PNG, whatever the image's original format, so the bytes round-trip through
    ''' byteArrayToImage.
    ''' </summary>
    Public Function imageToByteArray(ByVal pImage As Image) As Byte()
        Try


            Dim ms As MemoryStream = New MemoryStream()
            pImage.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            Return ms.ToArray()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Coerces a possibly Nothing or DBNull value to the requested TypeCode. Nulls first become
    ''' that type's default (empty string, 0, False, Date.MinValue or Nothing), so a DBNull DateTime
    ''' comes back as Date.MinValue.
    ''' </summary>
    Public Function ValData(ByVal Value As Object, _
                  ByVal TargetType As TypeCode) As Object
        If Value Is Nothing Or IsDBNull(Value) Then
            Select Case TargetType
                Case TypeCode.Char, TypeCode.String
                    Value = ""
                Case TypeCode.Int16, TypeCode.Int32,
                     TypeCode.Int64, TypeCode.Single,
                        TypeCode.Double, TypeCode.Decimal
                    Value = 0
                Case Is = TypeCode.Boolean
                    Value = False
                Case Is = TypeCode.DateTime
                    Value = Date.MinValue
                Case Is = TypeCode.Byte
                    Value = 0
                Case Is = TypeCode.Object
                    Value = Nothing
            End Select
        End If

        Select Case TargetType
            Case TypeCode.Int16, TypeCode.Int32,
     TypeCode.Int64, TypeCode.Single,
        TypeCode.Double, TypeCode.Decimal
                ' Thousands separators are stripped, so "1,234.50" becomes 1234.50, which an
                ' integer type then rounds. Text that is still not numeric becomes 0.
                Value = Value.ToString.Replace(",", "")
                ' CDec followed by Convert.ChangeType to an integer type uses banker's rounding,
                ' so 1234.5 becomes 1234 and 1235.5 becomes 1236; text such as "12abc" becomes 0.
                If Not IsNumeric(Value) Then Value = 0 Else Value = CDec(Value)

        End Select

        ' Byte is not in the numeric branch above, so a non-numeric string passed for Byte reaches
        ' ChangeType unchanged and throws.
        Dim v As Object = Convert.ChangeType( _
                                Value, TargetType)
        Return v

    End Function

    ''' <summary>
    ''' Does nothing when no main form is active. Otherwise it turns the status strip's second child
    ''' orange and starts the waiting bar; StopWaitingState reverses both steps and should be paired
    ''' with each call.
    ''' </summary>
    Public Sub StartWaitingState()
        Try


            If MOD_MDI_ACTIVE Is Nothing Then Exit Sub
            Dim statusFill As Telerik.WinControls.Primitives.FillPrimitive
            statusFill = CType(MOD_MDI_ACTIVE.RadStatusStrip1.StatusBarElement.Children(1), Telerik.WinControls.Primitives.FillPrimitive)
            If statusFill IsNot Nothing Then
                statusFill.BackColor = Color.FromArgb(238, 83, 21)
            End If
            MOD_MDI_ACTIVE.RadWaitingBarElement1.StartWaiting()
            MOD_MDI_ACTIVE.RadWaitingBarElement1.ResetWaiting()
        Catch ex As Exception
            Throw ex
            
        End Try
        
    End Sub
    ''' <summary>
    ''' Restores the SteelBlue status colour and stops the waiting bar that StartWaitingState
    ''' started; it is likewise a no-op without an active main form.
    ''' </summary>
    Public Sub StopWaitingState()
        Try


            If MOD_MDI_ACTIVE Is Nothing Then Exit Sub
            Dim statusFill As Telerik.WinControls.Primitives.FillPrimitive
            statusFill = CType(MOD_MDI_ACTIVE.RadStatusStrip1.StatusBarElement.Children(1), Telerik.WinControls.Primitives.FillPrimitive)
            If statusFill IsNot Nothing Then
                statusFill.BackColor = Color.SteelBlue
            End If
            MOD_MDI_ACTIVE.RadWaitingBarElement1.StopWaiting()
            MOD_MDI_ACTIVE.RadWaitingBarElement1.ResetWaiting()
        Catch ex As Exception
            Throw ex

        End Try
    End Sub
    ''' <summary>
    ''' Any failure, including invalid bytes or a Nothing array, returns Nothing instead of
    ''' throwing. The stream is left open because GDI+ needs the source stream for the whole
    ''' lifetime of an image made with Image.FromStream.
    ''' </summary>
    Public Function byteArrayToImage(byteArrayIn() As Byte) As Image

        Try

            Dim mstream As New System.IO.MemoryStream(byteArrayIn)
            Dim returnImage As Image = Image.FromStream(mstream)
            Return returnImage
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the RawKind of the first paper size on the named printer whose PaperName equals
    ''' PaperSizeName exactly, or 0 when none matches.
    ''' </summary>
    Public Function GetPapersizeID(ByVal PrinterName As String, ByVal PaperSizeName As String) As Integer
        Try


            Dim pd As New System.Drawing.Printing.PrintDocument
            Dim PaperSizeID As Integer = 0

            pd.PrinterSettings.PrinterName = PrinterName

            For iPaperSize As Integer = 0 To pd.PrinterSettings.PaperSizes.Count - 1

                If pd.PrinterSettings.PaperSizes(iPaperSize).PaperName = PaperSizeName Then
                    PaperSizeID = pd.PrinterSettings.PaperSizes(iPaperSize).RawKind
                    Exit For
                End If

            Next


            Return PaperSizeID
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Returns whichever address the resolver lists first for the local host name, which may be
    ''' IPv6 or loopback depending on the machine; an empty address list throws.
    ''' </summary>
    Public Function GetIPAddress() As String
        Dim strHostName As String
        Dim strIPAddress As String

        strHostName = System.Net.Dns.GetHostName()

        strIPAddress = System.Net.Dns.GetHostByName(strHostName).AddressList(0).ToString

        Return strIPAddress

    End Function

    ''' <summary>
    ''' Resets VAT to 7 and not selected on every call, then overrides each value only when its
    ''' configuration row exists and is numeric, so a missing or non-numeric row keeps the default.
    ''' </summary>
    Public Sub RefreshSystemConfig()

        Try


            Using db As New DataEntities
                g_config_VatValue = 7
                g_config_VatSelected = False
                
                Dim configVat As tbl_sys_Configuration = (From elm In db.tbl_sys_Configuration Where elm.KeyName = "VatValue" Select elm).FirstOrDefault
                If configVat IsNot Nothing Then
                    If IsNumeric(configVat.Value) Then
                        ' The numeric string is converted implicitly to Integer, so "10" gives 10
                        ' and a fractional value such as "7.5" is rounded.
                        g_config_VatValue = configVat.Value
                    End If
                End If
                Dim configVatSelected As tbl_sys_Configuration = (From elm In db.tbl_sys_Configuration Where elm.KeyName = "VatSelected" Select elm).FirstOrDefault
                If configVatSelected IsNot Nothing Then
                    If IsNumeric(configVatSelected.Value) Then
                        ' Only numeric text reaches this conversion, so "0" gives False and any
                        ' other number, such as "1", gives True, while the text "True" is rejected
                        ' by IsNumeric and leaves the default False.
                        g_config_VatSelected = configVatSelected.Value
                    End If
                End If
               
            End Using
        Catch ex As Exception
            Throw ex
        End Try
        
    End Sub
End Module
