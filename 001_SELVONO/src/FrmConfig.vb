Partial Public Class FrmConfig

    ' The values of cboDefaultIssuePrint's items, in their order.
    Private m_issuePrintValues As String() = {g_configValue_PrintSlip, g_configValue_PrintAddress, g_configValue_NoPrint}

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' InitialControlData runs first so both printer lists are filled before BindingData sets their
    ''' text, and any error from either is shown here rather than stopping the form from opening.
    ''' </summary>
    Private Sub FrmConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Call InitialControlData()

            Call BindingData()

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub InitialControlData()
        Try
            ' The installed printers to pick from; with none installed a name can still be typed.
            Me.cboPrinterBarcode.Items.Clear()
            Me.cboPrinterSlip.Items.Clear()
            ' Each installed printer name goes into both lists, so the barcode and slip printers
            ' are picked from the same choices; the lists are cleared first so a second call does
            ' not repeat names.
            For Each _printerName As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                Me.cboPrinterBarcode.Items.Add(New Telerik.WinControls.UI.RadListDataItem With {.Text = _printerName})
                Me.cboPrinterSlip.Items.Add(New Telerik.WinControls.UI.RadListDataItem With {.Text = _printerName})
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub BindingData()
        Try
            Me.cboPrinterBarcode.Text = globalConfig.printer_barcode
            Me.cboPrinterSlip.Text = globalConfig.printer_slip
            Me.txtPaperSize50x25.Text = globalConfig.paper_size_50x25
            Me.txtPaperSize85x60.Text = globalConfig.paper_size_85x60
            Me.txtPaperSize32x25.Text = globalConfig.paper_size_32x25
            ' A value that is none of the three shows as NoPrint, the shipped value.
            Dim _index As Integer = Array.IndexOf(m_issuePrintValues, globalConfig.default_issue_print)
            ' For example, a stored PrintAddress gives index 1; an unknown value gives -1 and is
            ' replaced by NoPrint's position, 2.
            Me.cboDefaultIssuePrint.SelectedIndex = If(_index < 0, Array.IndexOf(m_issuePrintValues, g_configValue_NoPrint), _index)

            Call RefreshSystemConfig()
            Me.txtVatValue.Text = g_config_VatValue.ToString()
            Me.chkVatSelected.Checked = g_config_VatSelected
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' ValidateDataSave returns True for bad input, so that stops the save. The file settings are
    ''' written by SaveConfigAndReload before the database, so a failure at SaveChanges leaves the
    ''' printer settings saved and the VAT values unchanged. BindingData then reloads the screen
    ''' from what was stored.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        Try
            If ValidateDataSave() Then
                Exit Sub
            End If

            If MessageBox.Show("คุณต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            Cursor.Current = Cursors.WaitCursor

            globalConfig.printer_barcode = Me.cboPrinterBarcode.Text.Trim
            globalConfig.printer_slip = Me.cboPrinterSlip.Text.Trim
            globalConfig.paper_size_50x25 = Me.txtPaperSize50x25.Text.Trim
            globalConfig.paper_size_85x60 = Me.txtPaperSize85x60.Text.Trim
            globalConfig.paper_size_32x25 = Me.txtPaperSize32x25.Text.Trim
            globalConfig.default_issue_print = m_issuePrintValues(Me.cboDefaultIssuePrint.SelectedIndex)
            globalConfig.SaveConfigAndReload()

            ' Both keys are staged in one context and written by the single SaveChanges, so they
            ' are stored together or not at all.
            Using db As New DataEntities
                SaveSystemConfig(db, "VatValue", Me.txtVatValue.Text.Trim)
                SaveSystemConfig(db, "VatSelected", If(Me.chkVatSelected.Checked, "1", "0"))
                db.SaveChanges()
            End Using

            Call BindingData()

            MessageBox.Show("บันทึกข้อมูลเรียบร้อย", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Updates the first row whose KeyName matches, or stages a new one when none does, and stamps
    ''' the current user and time. Nothing is written here; the caller's SaveChanges stores it.
    ''' </summary>
    Private Sub SaveSystemConfig(pContext As DataEntities, pKeyName As String, pValue As String)
        Try
            Dim _config As tbl_sys_Configuration = (From elm In pContext.tbl_sys_Configuration Where elm.KeyName = pKeyName Select elm).FirstOrDefault
            If _config Is Nothing Then
                _config = New tbl_sys_Configuration With {.KeyName = pKeyName}
                pContext.tbl_sys_Configuration.Add(_config)
            End If
            _config.Value = pValue
            _config.LastUpdateBy = SELRETORCurrentUser.UserCode
            _config.LastUpdateDate = Now
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the input is invalid. The VAT is kept as a whole number, as
    ''' g_config_VatValue holds it.
    ''' </summary>
    Private Function ValidateDataSave() As Boolean
        Try
            Dim _vat As Integer
            ' "7" passes; "7.5", "-1" and an empty box fail the parse or the sign check and are
            ' reported.
            If Not Integer.TryParse(Me.txtVatValue.Text.Trim, _vat) OrElse _vat < 0 Then
                MessageBox.Show("กรุณาระบุอัตราภาษีมูลค่าเพิ่ม (VAT) เป็นตัวเลขจำนวนเต็ม", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.txtVatValue.SelectAll()
                Me.txtVatValue.Focus()
                Return True
            End If

            Return False

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            ' Reloads the stored values, so unsaved edits on the form are discarded.
            Call BindingData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

End Class
