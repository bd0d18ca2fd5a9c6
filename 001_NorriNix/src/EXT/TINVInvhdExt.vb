' Adds display values to the generated invoice header record, plus one derived total.
' TotalAfterDiscount is computed on each read from two base fields. Their overridden setters store
' the value in the base and then announce TotalAfterDiscount, so a change to either input reaches
' listeners of the derived total.
Imports System.ComponentModel
Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVInvhdExt
''' Invoice header table
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVInvhdExt
    Inherits TINVINVHDBase


    Private pvCustomer As String
    ''' <summary>Customer object
    ''' </summary>
    Public Property Customer As String
        Get
            Return pvCustomer
        End Get
        Set(ByVal value As String)
            pvCustomer = value
            NotifyPropertyChanged("Customer")
        End Set
    End Property



    ''' <summary>
    ''' In this header InvoiceType is a settable string kept in its own field, not text derived from
    ''' a stored code.
    ''' </summary>
    Private pvInvoiceType As String
    Public Property InvoiceType As String
        Get
            Return pvInvoiceType
        End Get
        Set(ByVal value As String)
            pvInvoiceType = value
            NotifyPropertyChanged("InvoiceType")
        End Set
    End Property


    Private pvIsCreditNote As Boolean
    ''' <summary>Flag if invoice is a creditnote
    ''' </summary>
    Public Property IsCreditNote As Boolean
        Get
            Return pvIsCreditNote
        End Get
        Set(ByVal value As Boolean)
            pvIsCreditNote = value
            NotifyPropertyChanged("IsCreditNote")
        End Set
    End Property


    Private pvRelationObject As Object
    ''' <summary>Relation Object
    ''' </summary>
    Public Property RelationObject As Object
        Get
            Return pvRelationObject
        End Get
        Set(ByVal value As Object)
            pvRelationObject = value
            NotifyPropertyChanged("RelationObject")
        End Set
    End Property

    Private pvInvoiceMethod As Int64
    ''' <summary>InvoiceMethod
    ''' </summary>
    Public Property InvoiceMethod As Int64
        Get
            Return pvInvoiceMethod
        End Get
        Set(value As Int64)
            pvInvoiceMethod = value
            NotifyPropertyChanged("InvoiceMethod")
        End Set
    End Property


    Private pvValuta As String
    Public Property Valuta As String
        Get
            Return pvValuta
        End Get
        Set(ByVal value As String)
            pvValuta = value
            NotifyPropertyChanged("Valuta")
        End Set
    End Property


    ''' <summary>
    ''' Subtracts the discount from the amount excluding VAT on every read. For example,
    ''' fldTotalExclVat 100 and fldTotalDiscount 15 give 85. A discount larger than the total gives
    ''' a negative result, since nothing clamps the value.
    ''' </summary>
    Public ReadOnly Property TotalAfterDiscount As Decimal
        Get
            Return (fldTotalExclVat - fldTotalDiscount)
        End Get
    End Property


#Region "Generated Code: Methods"
    ''' <summary>
    ''' Assigns to the base before announcing, so a listener that reads TotalAfterDiscount gets the
    ''' new difference.
    ''' </summary>
    Overrides Property fldTotalExclVat As Decimal
        Get
            Return MyBase.fldTotalExclVat
        End Get
        Set(value As Decimal)
            MyBase.fldTotalExclVat = value
            Me.NotifyPropertyChanged("TotalAfterDiscount")
        End Set
    End Property

    Overrides Property fldTotalDiscount As Decimal
        Get
            Return MyBase.fldTotalDiscount
        End Get
        Set(value As Decimal)
            MyBase.fldTotalDiscount = value
            Me.NotifyPropertyChanged("TotalAfterDiscount")
        End Set
    End Property

    ''' <summary>
    ''' Resets the base record, then the customer and invoice-type text, the credit-note flag
    ''' (Nothing gives False) and the relation object. InvoiceMethod and Valuta are left as they
    ''' are.
    ''' </summary>
    Overrides Sub Clear()
        MyBase.Clear()
        Customer = String.Empty
        InvoiceType = String.Empty
        IsCreditNote = Nothing
        RelationObject = Nothing

    End Sub

#End Region
End Class
End Namespace
