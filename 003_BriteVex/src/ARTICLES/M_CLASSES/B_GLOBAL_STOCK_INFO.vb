' Exposes read-only stock figures for a period: a maximum, a minimum and an optional average stock
' value. Each is backed by a private field and paired with a private string that holds its
' property name.
Imports BriteVex.INTERFACES.PERIODS.M_CLASSES
Imports LyGLB00T.Converters
Imports LyGLB00T.Errors
Imports LyGLB00T.Scopes
Imports LyGLB00T.Utils
Imports BriteVex.My.Resources
Imports BriteVex.ARTICLES.M_INTERFACES
Namespace ARTICLES.M_CLASSES
Partial Public Class B_GLOBAL_STOCK_INFO
    Inherits B_I_STOCK_GLOBAL_INFO
    Implements INPC_SUPPORT

    Public ReadOnly Property MAX_STOCK As Double
        Get
            Return _MAX_STOCK
        End Get
    End Property

    Private ReadOnly Property N_MAX_STOCK As String = "MAX_STOCK"
    Dim _MAX_STOCK As Double


    Public ReadOnly Property MIN_STOCK As Double
        Get
            Return _MIN_STOCK
        End Get
    End Property

    Private ReadOnly Property N_MIN_STOCK As String = "MIN_STOCK"
    Dim _MIN_STOCK As Double


    '#PROPERTY AVERAGE_STOCK_VALUE#
    Public ReadOnly Property AVERAGE_STOCK_VALUE() As Double?
        Get
            Return _AVERAGE_STOCK_VALUE
        End Get
    End Property
    ''' <summary>
    ''' Unlike MIN_STOCK and MAX_STOCK, which default to 0, this is Double? and stays Nothing until
    ''' a value is stored.
    ''' </summary>
    Dim _AVERAGE_STOCK_VALUE As Double?
    Private ReadOnly Property N_AVERAGE_STOCK_VALUE = "AVERAGE_STOCK_VALUE"

End Class

End Namespace
