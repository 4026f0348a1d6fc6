Public Class frmSearchData

    ''' <summary>
    ''' The grid columns to show, each FieldInfoSearch holding a GridViewTextBoxColumn.
    ''' </summary>
    Public Property SelectColumn As List(Of FieldInfoSearch)
    ''' <summary>
    ''' The rows to search, usually a List of entities.
    ''' </summary>
    Public Property ObjectDataSource As Object
    Public Property FormCaption As String
    ''' <summary>
    ''' The picked row from ObjectDataSource after DialogResult.OK; Nothing when none was picked.
    ''' </summary>
    Public Property ObjectSelected As Object

    Private Sub frmSearchData_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.Text = FormCaption
            Me.rgvData.Columns.Clear()
            If SelectColumn IsNot Nothing Then
                For Each f In SelectColumn
                    Me.rgvData.Columns.Add(f.ObjColumn)
                Next
            End If
            Me.rgvData.DataSource = ObjectDataSource
            Me.ActiveControl = Me.txtSearch
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' The typed text is looked for in every visible column; the grid shows only the rows holding it.
    Private Sub txtSearch_TextChanged(sender As Object, e As EventArgs) Handles txtSearch.TextChanged
        Try
            Dim key As String = Me.txtSearch.Text.Trim
            Dim fields = (From c In Me.rgvData.Columns Where c.IsVisible Select c.FieldName).ToList
            Me.rgvData.DataSource = (From o In CType(ObjectDataSource, IEnumerable).Cast(Of Object)()
                                     Where key = "" OrElse fields.Any(Function(f) CStr(If(readField(o, f), "")).IndexOf(key, StringComparison.CurrentCultureIgnoreCase) >= 0)
                                     Select o).ToList
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ' A FieldName may name a property of a related entity, such as "tbl_mas_UserGroups.UserGroupName".
    Private Function readField(ByVal pObject As Object, ByVal pFieldName As String) As Object
        For Each f In pFieldName.Split("."c)
            If pObject Is Nothing Then Exit For
            pObject = CallByName(pObject, f, CallType.Get)
        Next
        Return pObject
    End Function

    Private Sub selectCurrentRow()
        If Me.rgvData.CurrentRow Is Nothing OrElse Me.rgvData.CurrentRow.DataBoundItem Is Nothing Then Exit Sub
        Me.ObjectSelected = Me.rgvData.CurrentRow.DataBoundItem
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        selectCurrentRow()
    End Sub

    Private Sub rgvData_DoubleClick(sender As Object, e As EventArgs) Handles rgvData.DoubleClick
        selectCurrentRow()
    End Sub

    ' Enter picks the current row, from the search box as well as from the grid.
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        If keyData = Keys.Enter Then
            selectCurrentRow()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

End Class
