Public Class frmSearchData
    Inherits Telerik.WinControls.UI.RadForm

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

    Public Sub New()
        Me.Name = "frmSearchData"
    End Sub

End Class
