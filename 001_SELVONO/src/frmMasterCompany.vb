' Edits the single company profile, including a logo image, and saves it through an Entity
' Framework context. On load, the form clears its controls, fills them from the first company row
' if one exists, and then applies the current user's permissions. Three pieces of state tie the
' handlers together: m_currentCompany decides whether saving inserts or updates,
' txtCompanyName.Tag holds the loaded entity for printing, and pbPictureThumbnail.Tag holds the
' encoded logo bytes that are saved. The image buttons change only the picture box and its Tag, so
' nothing reaches the database until Save is clicked.
Imports System.Data.Entity
Imports System.IO
Public Class frmMasterCompany
    ''' <summary>
    ''' BindingData replaces this context on every load, so the entity that Save updates always
    ''' comes from the most recent BindingData call.
    ''' </summary>
    Dim m_context As New DataEntities
    Dim bitmaps As New List(Of Bitmap)
    ''' <summary>
    ''' Nothing means no company row was found when loading, which makes the next save an insert
    ''' instead of an update.
    ''' </summary>
    Dim m_currentCompany As tbl_mas_Company

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub checkPermission()
        Try
            ' Admin group members skip every check, so the modify panel keeps whatever visibility
            ' the designer gave it.
            If SELRETORCurrentUser.UserGroup.ToUpper.Trim = g_usergroup_admin Then
                Exit Sub
            End If

            ' Permission rows are matched to this form by its Name, ignoring case and surrounding
            ' spaces.
            Dim ListPermission = From elem In SELRETORCurrentUserPerssmion Where elem.tbl_mas_PermissionFunction.FuntionID.ToUpper.Trim = Me.Name.ToUpper.Trim

            Dim currentFunction = (From elem In ListPermission Select elem).FirstOrDefault

            ' If no row matches, or access is denied, the form closes; when modification is not
            ' allowed, the panel holding the editing controls is hidden instead.
            If currentFunction Is Nothing Then
                MessageBox.Show("ไม่พบการกำหนดสิทธิ์การใช้งานของฟังก์ชันนี้", "ติดต่อผู้ดูแลระบบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Me.Close()
            Else
                If currentFunction.IsAccess = False Then
                    MessageBox.Show("ไมพบสิทธิ์การเข้าใช้งานฟังก์ชันนี้", "ตรวจสอบสิทธิ์การเข้าถึง", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Me.Close()
                Else
                    If currentFunction.IsModify = False Then
                        Me.RadPanelModify.Visible = False
                    Else
                        Me.RadPanelModify.Visible = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub frmMasterCompany_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            InitialControlData()
            BindingData()
            txtCompanyName.Focus()
            ' The permission check runs after binding, so a form that is about to close has
            ' already queried the database. Its exceptions land in the Catch below.
            Call checkPermission()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub
    ''' <summary>
    ''' Resets every field to an empty record and clears both Tags and m_currentCompany, so that a
    ''' following save inserts a new row.
    ''' </summary>
    Private Sub InitialControlData()
        Try
            txtCompanyName.Text = ""
            txtCompanyName.Tag = Nothing

            txtCompanyNameENG.Text = ""

            txtBranch.Text = ""

            txtTaxId.Text = ""

            txtAddressThai.Text = ""

            txtAddressEng.Text = ""

            txtAddress1.Text = ""
            txtAddress2.Text = ""

            txtPostalCode.Text = ""

            txtTelephone.Text = ""
            txtFax.Text = ""
            txtWebSite.Text = ""
            txtFacebook.Text = ""

            txtContact.Text = ""

            ' The resource image is only a placeholder. Because Tag is Nothing, saving writes a
            ' null logo.
            pbPictureThumbnail.Image = My.Resources.image
            pbPictureThumbnail.Tag = Nothing

            m_currentCompany = Nothing
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub BindingData()
        Try
            m_context = New DataEntities

            ' Only the first row is read, so the table is treated as holding a single company.
            Dim objs = (From element In m_context.tbl_mas_Company Select element).FirstOrDefault

            If objs Is Nothing Then
                InitialControlData()
                Exit Sub
            End If

            ' The print button reads this entity back from the Tag.
            txtCompanyName.Tag = objs


            txtCompanyName.Text = objs.CompanyName
            txtCompanyNameENG.Text = objs.CompanyNameEng

            txtBranch.Text = objs.BranchName

            txtTaxId.Text = objs.TaxID

            txtAddress1.Text = objs.CompanyAddress1
            txtAddress2.Text = objs.CompanyAddress2

            txtPostalCode.Text = objs.PostalCode
            txtTelephone.Text = objs.Telephone
            txtAddressThai.Text = objs.AddressThai
            txtAddressEng.Text = objs.AddressENG

            txtFax.Text = objs.Fax
            txtWebSite.Text = objs.WebSite
            txtFacebook.Text = objs.Facebook
            txtContact.Text = objs.CompanyContact

            If objs.Logo Is Nothing Then
                pbPictureThumbnail.Image = My.Resources.image
                pbPictureThumbnail.Tag = Nothing
            Else
                ' The Tag keeps the raw bytes so that later rotations and saves work from the
                ' stored encoding rather than from the displayed bitmap.
                pbPictureThumbnail.Image = byteArrayToImage(objs.Logo.ToArray)
                pbPictureThumbnail.Tag = objs.Logo.ToArray
            End If

            m_currentCompany = objs
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSaveUser.Click
        Me.Cursor = Cursors.Default
        Try



            ' ValidateDataSave returns True when the data is invalid, so True here cancels the
            ' save.
            If ValidateDataSave() = True Then
                Exit Sub
            End If

            If MessageBox.Show("คุณต้องการบันทึกข้อมูล ใช่หรือไม่?", "ยืนยัน", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

            ' m_currentCompany is set only by BindingData, so a form that found no row inserts a
            ' new one, and every later save updates it.
            If m_currentCompany Is Nothing Then
                Dim newCompany As New tbl_mas_Company


                ' New rows always get the code "001", which matches the single-row reading used
                ' elsewhere.
                newCompany.CompanyCode = "001"
                newCompany.CompanyName = txtCompanyName.Text.Trim
                newCompany.CompanyNameEng = txtCompanyNameENG.Text.Trim

                newCompany.BranchName = txtBranch.Text.Trim

                newCompany.TaxID = txtTaxId.Text.Trim

                newCompany.CompanyAddress1 = txtAddress1.Text.Trim
                newCompany.CompanyAddress2 = txtAddress2.Text.Trim

                newCompany.PostalCode = txtPostalCode.Text.Trim
                ' Unlike the name, tax and address fields, the telephone, Thai and English
                ' address, fax, website and Facebook values are stored as typed, without trimming.
                newCompany.Telephone = txtTelephone.Text
                newCompany.AddressThai = txtAddressThai.Text
                newCompany.AddressENG = txtAddressEng.Text
                newCompany.Fax = txtFax.Text
                newCompany.WebSite = txtWebSite.Text
                newCompany.Facebook = txtFacebook.Text
                newCompany.CompanyContact = txtContact.Text.Trim

                If pbPictureThumbnail.Tag IsNot Nothing Then
                    ' Enumerable.ToArray copies the Tag's array, so the entity gets its own byte
                    ' array.
                    newCompany.Logo = CType(pbPictureThumbnail.Tag, Byte()).ToArray
                Else
                    newCompany.Logo = Nothing
                End If


                m_context.tbl_mas_Company.Add(newCompany)

                m_context.SaveChanges()
            Else
                ' The first row is fetched again from the context BindingData created. If that row
                ' was deleted after loading, objs is Nothing, and the exception raised by the next
                ' line is shown by the Catch.
                Dim objs = (From element In m_context.tbl_mas_Company Select element).FirstOrDefault

                objs.CompanyName = txtCompanyName.Text.Trim
                objs.CompanyNameEng = txtCompanyNameENG.Text.Trim

                objs.BranchName = txtBranch.Text.Trim

                objs.TaxID = txtTaxId.Text.Trim

                objs.CompanyAddress1 = txtAddress1.Text.Trim
                objs.CompanyAddress2 = txtAddress2.Text.Trim

                objs.PostalCode = txtPostalCode.Text.Trim
                objs.Telephone = txtTelephone.Text
                objs.AddressThai = txtAddressThai.Text
                objs.AddressENG = txtAddressEng.Text
                objs.Fax = txtFax.Text
                objs.WebSite = txtWebSite.Text
                objs.Facebook = txtFacebook.Text

                If pbPictureThumbnail.Tag IsNot Nothing Then
                    objs.Logo = CType(pbPictureThumbnail.Tag, Byte()).ToArray
                Else
                    objs.Logo = Nothing
                End If

                objs.CompanyContact = txtContact.Text.Trim


                m_context.SaveChanges()
            End If
            ' Reloading after either branch recreates the context and sets m_currentCompany, so a
            ' save right after an insert goes down the update branch.
            BindingData()
            MessageBox.Show("บันทึกข้อมูลเรียบร้อย", "Complete", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Function ValidateDataSave() As Boolean
        Try
            ' Only an exactly empty name fails this check. A name of only spaces passes and is
            ' stored trimmed to an empty string.
            If txtCompanyName.Text = "" Then
                MessageBox.Show("ไม่พบข้อมูล ชื่อบริษัท/ร้าน", "ตรวจสอบ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)

                Return True
            End If
            Return False
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Try
            ' Discards unsaved edits, including logo changes, by reloading from a new context.
            Call BindingData()
            txtCompanyName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub RadLabel4_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblHowCreateToken_Click(sender As Object, e As EventArgs)
        Try
            Dim link = "http://www.howto.example/?p=380"

            System.Diagnostics.Process.Start(link)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub btnPrintCustomer_Click(sender As Object, e As EventArgs) Handles btnPrintCustomer.Click
        Try
            ' The Tag is set only when BindingData found a row, so printing needs a company that
            ' is already saved.
            If txtCompanyName.Tag Is Nothing Then
                MessageBox.Show("กรุณาเลือกลูกค้าก่อน!", "ไม่พบลูกค้าที่เลือก", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Dim aFrmCompany As New frmPreviewPrintCompany
            ' The entity comes from the last load, so unsaved edits on the form do not appear in
            ' the preview.
            aFrmCompany.objCompany = CType(txtCompanyName.Tag, tbl_mas_Company)
            aFrmCompany.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub


    Private Sub btnRotageLeft_Click(sender As Object, e As EventArgs) Handles btnRotageLeft.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Does nothing while the placeholder is shown, because the placeholder has no bytes in
            ' the Tag.
            If pbPictureThumbnail.Tag IsNot Nothing Then
                Dim currentImage = byteArrayToImage(pbPictureThumbnail.Tag)
                ' Rotate270FlipNone turns the image a quarter turn to the left; the bytes are
                ' re-encoded so the rotation is what gets saved.
                currentImage.RotateFlip(RotateFlipType.Rotate270FlipNone)

                pbPictureThumbnail.Tag = imageToByteArray(currentImage)
                pbPictureThumbnail.Image = currentImage
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Loads a chosen picture file as the logo, keeping the encoded thumbnail bytes in the Tag for
    ''' saving.
    ''' </summary>
    Private Sub btnAddImage_Click(sender As Object, e As EventArgs) Handles btnAddImage.Click
        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()
        Try


            Dim filePath As String = ""
            openFileDialog1.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            openFileDialog1.Filter = "All Files (*.*)|*.*"

            If openFileDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Try
                    ' The stream is opened only to confirm that the file can be read; the image
                    ' itself is loaded again from filePath.
                    myStream = openFileDialog1.OpenFile()
                    If (myStream IsNot Nothing) Then
                        Cursor.Current = Cursors.WaitCursor

                        ' The extension is compared in upper case, so ".Jpg" and ".JPG" are both
                        ' accepted. Any other extension cancels, and the Finally blocks still
                        ' close the stream and reset the cursor.
                        If Path.GetExtension(openFileDialog1.FileName).ToString.ToUpper <> ".JPG" And Path.GetExtension(openFileDialog1.FileName).ToString.ToUpper <> ".GIF" And Path.GetExtension(openFileDialog1.FileName).ToString.ToUpper <> ".PNG" And Path.GetExtension(openFileDialog1.FileName).ToString.ToUpper <> ".JPEG" And Path.GetExtension(openFileDialog1.FileName).ToString.ToUpper <> ".BMP" Then
                            MessageBox.Show("กรุณาเลือกไฟล์ที่เป็นรูปภาพในรูปแบบของ jpg,gif,png,jpeg,bmp", "Verify", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                            Exit Sub
                        End If

                        filePath = openFileDialog1.FileName

                        pbPictureThumbnail.Image = GenerateThumbnail(filePath)
                        ' The saved logo is the encoded generated thumbnail, not the original
                        ' file's bytes.
                        pbPictureThumbnail.Tag = imageToByteArray(pbPictureThumbnail.Image)

                    End If
                Catch Ex As Exception
                    ' This catches failures from thumbnail generation and encoding as well as from
                    ' opening the file, so all of them get the same message.
                    MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    ' Check this again, since we need to make sure we didn't throw an exception on open.
                    If (myStream IsNot Nothing) Then
                        myStream.Close()
                    End If
                End Try
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Clearing the Tag makes the next save write a null logo; until Save is clicked, the stored
    ''' logo is unchanged.
    ''' </summary>
    Private Sub btnClearImage_Click(sender As Object, e As EventArgs) Handles btnClearImage.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            pbPictureThumbnail.Image = My.Resources.image
            pbPictureThumbnail.Tag = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

    Private Sub RadTextBox1_TextChanged(sender As Object, e As EventArgs) Handles txtAddressThai.TextChanged

    End Sub

    Private Sub RadLabel22_Click(sender As Object, e As EventArgs) Handles RadLabel22.Click

    End Sub
End Class
