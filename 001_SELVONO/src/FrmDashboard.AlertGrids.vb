' Two click handlers on the dashboard's minimum and maximum stock grids open the item master form
' as a dialog for the clicked row's item. The item is found by matching its ItemCode in
' m_context.tbl_mas_items. When the dialog returns OK, the handler calls init and starts the
' background worker to reload, unless it is already running. Any exception is shown in an error
' box, and the cursor is reset in every case. Two plain classes hold item rows with quantity,
' prices and stock limits.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports System.Linq
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports Telerik.WinControls.UI.Docking


Partial Public Class FrmDashboard

#Region "Property"
#End Region

#Region "Leave Event"
    ''' <summary>
    ''' Only clicks in the column named "Item" do anything. The code is read from the current row's
    ''' ItemCode cell, and FirstOrDefault passes Nothing to the form when no item matches.
    ''' </summary>
    Private Sub rgvMinimum_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles rgvMinimum.CommandCellClick
        Try
            Cursor.Current = Cursors.WaitCursor
            If rgvMinimum.CurrentColumn.Name = "Item" Then
                Dim qItemCode As String = CType(rgvMinimum.CurrentRow.Cells("ItemCode").Value, String)
                Dim frm = New frmMasterItem With {
                        .isOpenAsDialog = True,
                        .param_Item = (From elm In m_context.tbl_mas_items
                            Where elm.ItemCode = qItemCode).FirstOrDefault()
                            }

                ' Any result other than OK, such as closing the dialog, leaves the grids
                ' unchanged.
                If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    init()

                    ' BackgroundWorker throws if RunWorkerAsync is called while it is busy. A
                    ' click during a load still runs init but does not queue a second load.
                    If bw.IsBusy <> True Then
                        'Start asynchronous
                        StartWaiting()
                        bw.RunWorkerAsync()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            ' The Finally block resets the cursor even when the lookup or the dialog throws.
            Cursor.Current = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same steps as the minimum grid handler, applied to rgvMaximun.
    ''' </summary>
    Private Sub rgvMaximun_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles rgvMaximun.CommandCellClick
        Try
            Cursor.Current = Cursors.WaitCursor
            If rgvMaximun.CurrentColumn.Name = "Item" Then
                Dim qItemCode As String = CType(rgvMaximun.CurrentRow.Cells("ItemCode").Value, String)
                Dim frm = New frmMasterItem With {
                        .isOpenAsDialog = True,
                        .param_Item = (From elm In m_context.tbl_mas_items
                            Where elm.ItemCode = qItemCode).FirstOrDefault()
                            }

                If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                    init()

                    If bw.IsBusy <> True Then
                        'Start asynchronous
                        StartWaiting()
                        bw.RunWorkerAsync()
                    End If
                End If
            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub
#End Region

End Class
#Region "Object Class"

''' <summary>
''' Property bag with no logic or checks.
''' </summary>
Public Class DashboadItemMinimun
    Public Property ItemCode As String
    Public Property Barcode As String
    Public Property ItemDescription As String
    Public Property Quantity As Decimal
    Public Property UnitCode As String
    Public Property UnitCost As Decimal
    Public Property UnitPrice As Decimal
    Public Property ItemGroupName As String
    Public Property MinStock As Decimal
    Public Property MaxStock As Decimal
End Class

''' <summary>
''' Same fields as DashboadItemMinimun.
''' </summary>
Public Class DashboardItemMaximum
    Public Property ItemCode As String
    Public Property Barcode As String
    Public Property ItemDescription As String
    Public Property Quantity As Decimal
    Public Property UnitCode As String
    Public Property UnitCost As Decimal
    Public Property UnitPrice As Decimal
    Public Property ItemGroupName As String
    Public Property MinStock As Decimal
    Public Property MaxStock As Decimal
End Class

#End Region
