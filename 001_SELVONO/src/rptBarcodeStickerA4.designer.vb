Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine

Public Class rptBarcodeStickerA4
    Inherits ReportClass

    Public Sub New()
        MyBase.New
    End Sub

    Public Overrides Property ResourceName() As String
        Get
            Return "rptBarcodeStickerA4.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "SELVONO.rptBarcodeStickerA4.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
