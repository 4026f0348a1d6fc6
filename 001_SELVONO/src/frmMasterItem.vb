' Partial Telerik RadForm for item master data: it declares the form's controls and holds
' per-instance state (a DataEntities context, a date, a default unit, and input and output items).
' The constructor calls InitializeComponent, and Dispose releases the components container before
' the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMasterItem
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents spWholeSale4 As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents spWholeSale3 As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents spWholeSale2 As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents spWholeSale1 As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblAverageCost As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel26 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents chkIsSerialNumber As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents lblResetCostAvg As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblRefreshUnit As Telerik.WinControls.UI.RadLabel

    ''' <summary>
    ''' A new DataEntities context is created with each form instance and stays with it for the
    ''' form's lifetime.
    ''' </summary>
    Private m_context As New DataEntities
    Private m_currentDate As Date
    ''' <summary>
    ''' Holds Nothing until a unit is assigned.
    ''' </summary>
    Private m_defualt_unit As tbl_mas_Units = Nothing
    Private _param_Item As tbl_mas_items
    ''' <summary>
    ''' use this return item when you pass it from another class just check for nothing 
    ''' </summary>
    ''' <remarks></remarks>
    Private _return_Item As tbl_mas_items

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if components.Dispose throws.
        Try
            ' When disposing is False, the call comes from finalization, and the managed
            ' components are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
