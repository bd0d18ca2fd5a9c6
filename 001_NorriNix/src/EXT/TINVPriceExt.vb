' Adds display and import values to the generated pricelist row that the base record does not
' hold. Examples are article name, currency, a default price to compare against, a VAT code and an
' import error text. Every setter stores its value and then announces the change under its own
' name. Clear resets the base and only part of these additions.
Imports System.ComponentModel
Imports LyCAT_TYPES.EXT
Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPriceExt
''' <para>Table: Pricelist table. 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPriceExt
    Inherits TINVPRICEBase


    Private pvArticleName As String
    Public Property ArticleName As String
        Get
            Return pvArticleName
        End Get
        Set(ByVal value As String)
            pvArticleName = value
            NotifyPropertyChanged("ArticleName")
        End Set
    End Property


    Private pvCurrency As String
    Public Property Currency As String
        Get
            Return pvCurrency
        End Get
        Set(ByVal value As String)
            pvCurrency = value
            NotifyPropertyChanged("Currency")
        End Set
    End Property

    ''' <summary>
    ''' Holds whatever flag the caller sets. Nothing in this class compares DefaultPrice with the
    ''' row's price to set it.
    ''' </summary>
    Private pvIsDifferent As Boolean
    Public Property IsDifferent As Boolean
        Get
            Return pvIsDifferent
        End Get
        Set(ByVal value As Boolean)
            pvIsDifferent = value
            NotifyPropertyChanged("IsDifferent")
        End Set
    End Property


    Private pvDefaultPrice As Decimal
    Public Property DefaultPrice As Decimal
        Get
            Return pvDefaultPrice
        End Get
        Set(ByVal value As Decimal)
            pvDefaultPrice = value
            NotifyPropertyChanged("DefaultPrice")
        End Set
    End Property

    Private pvRelationName As String



    Private pvVatCode As String
    Public Property VatCode As String
        Get
            Return pvVatCode
        End Get
        Set(ByVal value As String)
            pvVatCode = value
            NotifyPropertyChanged("VatCode")
        End Set
    End Property

    Private pvImportErrorDescription As String
    ''' <summary>Import error description
    ''' </summary>
    Public Property ImportErrorDescription As String
        Get
            Return pvImportErrorDescription
        End Get
        Set(ByVal value As String)
            pvImportErrorDescription = value
            NotifyPropertyChanged("ImportErrorDescription")
        End Set
    End Property
#Region "Generated Code: Methods"

    ''' <summary>
    ''' Resets the base record, then article name, VAT code and currency to empty strings and
    ''' IsDifferent to False. DefaultPrice and ImportErrorDescription keep their values across
    ''' Clear.
    ''' </summary>
    Overrides Sub Clear()
        MyBase.Clear()
        ArticleName = String.Empty

        VatCode = String.Empty
        Currency = String.Empty
        IsDifferent = False
    End Sub

#End Region
End Class
End Namespace
