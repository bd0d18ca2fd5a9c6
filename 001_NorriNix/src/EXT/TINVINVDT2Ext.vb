' Adds display values to the generated invoice detail record that the base record does not carry:
' a related article, invoice number and date, and two flags. Every setter stores its value and
' then raises a change notification under the property's own name, so each assignment reaches
' listeners. Clear resets the base record first, then these additions.
Imports LyCAT_TYPES.EXT
Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVINVDT2Ext
''' <para>Table: Invoice detail 2 
''' <para>This file is generated, do not change or damage manual.
''' </summary>
<Serializable>
Public Class TINVINVDT2Ext
    Inherits TINVINVDT2Base

    ''' <summary>
    ''' Backing field for TCATCatme. Clear replaces it with a new empty TCATCatmeExt rather than
    ''' Nothing.
    ''' </summary>
    Private pvTCATCatme As TCATCatmeExt
    ''' <summary>Related Articles
    ''' </summary>
    Public Property TCATCatme As TCATCatmeExt
        Get
            Return pvTCATCatme
        End Get
        Set(ByVal value As TCATCatmeExt)
            pvTCATCatme = value
            NotifyPropertyChanged("TCATCatme")
        End Set
    End Property

    Private pvInvoiceNr As String
    ''' <summary>Invoice Number
    ''' </summary>
    Public Property InvoiceNr As String
        Get
            Return pvInvoiceNr
        End Get
        Set(ByVal value As String)
            pvInvoiceNr = value
            NotifyPropertyChanged("InvoiceNr")
        End Set
    End Property

    Private pvInvoiceDate As Date
    ''' <summary>Invoice Date
    ''' </summary>
    Public Property InvoiceDate As Date
        Get
            Return pvInvoiceDate
        End Get
        Set(ByVal value As Date)
            pvInvoiceDate = value
            NotifyPropertyChanged("InvoiceDate")
        End Set
    End Property

    Private pvHasCommittedDiscount As Boolean
    ''' <summary>Flag that indicate if Discount is Committed
    ''' </summary>
    Public Property HasCommittedDiscount As Boolean
        Get
            Return pvHasCommittedDiscount
        End Get
        Set(ByVal value As Boolean)
            pvHasCommittedDiscount = value
            NotifyPropertyChanged("HasCommittedDiscount")
        End Set
    End Property

    Private pvCanBeDeleted As Boolean
    ''' <summary>Flag that can't delete 
    ''' </summary>
    Public Property CanBeDeleted As Boolean
        Get
            Return pvCanBeDeleted
        End Get
        Set(ByVal value As Boolean)
            pvCanBeDeleted = value
            NotifyPropertyChanged("CanBeDeleted")
        End Set
    End Property



#Region "Generated Code: Methods"
    ''' <summary>
    ''' Calls the base Clear first, then resets the added properties through their setters, so each
    ''' one raises its own notification. TCATCatme gets a fresh instance, so it is not Nothing after
    ''' Clear. Assigning Nothing to the Date gives the default Date value, and assigning it to the
    ''' Booleans gives False.
    ''' </summary>
    Overrides Sub Clear()
        MyBase.Clear()
        TCATCatme = New TCATCatmeExt
        InvoiceNr = String.Empty
        InvoiceDate = Nothing
        HasCommittedDiscount = Nothing
        CanBeDeleted = Nothing
    End Sub

#End Region
End Class

End Namespace
