' Adds display values to the generated invoice header record. Some of them are read-only and
' derived from base fields. The invoice status and type are turned into text by casting stored
' Long codes to enums, and four flags are read from bits of fldFlagSet1. The overridden base
' fields pass each value through to the base and then announce that the derived properties that
' depend on it have changed. Without this, listeners would keep showing stale text or flags.
Imports System.ComponentModel
Imports NorriNix.BASE
Imports NorriNix.ENUMS

Namespace EXT
''' <summary>TINVINVHD2Ext
''' Invoice header table
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVINVHD2Ext
    Inherits TINVINVHD2Base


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

    ''' <summary>Invoice status
    ''' </summary>
    Public ReadOnly Property InvoiceStatus As String
        Get
            ' Casts the stored Long code to TINVInvoiceStateEnum and returns what
            ' EnumHelper.GetEnumDescription gives for it. The value is recomputed on every read
            ' and nothing is cached.
            Return EnumHelper.GetEnumDescription(CType(Me.fldTBL_INVST00, TINVInvoiceStateEnum))
        End Get
    End Property
    Private pvInvoiceType As String

    ''' <summary>Invoice Type
    ''' </summary>
    Public ReadOnly Property InvoiceType As String
        Get
            ' Works the same way as InvoiceStatus, using fldTBL_INVTY00 and InvoiceTypeEnum.
            Return EnumHelper.GetEnumDescription(CType(Me.fldTBL_INVTY00, InvoiceTypeEnum))
        End Get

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

    ''' <summary>
    ''' Each of these four flags tests one bit of fldFlagSet1: 1 for printed, 2 for mailed, 4 for
    ''' published and 8 for exported. For example, with fldFlagSet1 = 5, 5 And 1 = 1 makes IsPrinted
    ''' True, 5 And 2 = 0 makes IsMailed False, 5 And 4 = 4 makes IsPublished True and 5 And 8 = 0
    ''' makes IsExported False.
    ''' </summary>
    Public ReadOnly Property IsPrinted As Boolean
        Get
            If (Me.fldFlagSet1 And 1) > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsMailed As Boolean
        Get
            If (Me.fldFlagSet1 And 2) > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsPublished As Boolean
        Get
            If (Me.fldFlagSet1 And 4) > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Public ReadOnly Property IsExported As Boolean
        Get
            If (Me.fldFlagSet1 And 8) > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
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

    Private pvUserName As String
    Public Property UserName As String
        Get
            Return pvUserName
        End Get
        Set(ByVal value As String)
            pvUserName = value
            NotifyPropertyChanged("UserName")
        End Set
    End Property

#Region "Generated Code: Methods"

    ''' <summary>
    ''' Stores the value in the base and then raises a notification named TotalAfterDiscount.
    ''' fldTotalDiscount below does the same.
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
    ''' Stores the code and then announces InvoiceStatus, because that text is derived from this
    ''' code on each read. fldTBL_INVTY00 does the same for InvoiceType.
    ''' </summary>
    Overrides Property fldTBL_INVST00 As Long
        Get
            Return MyBase.fldTBL_INVST00
        End Get
        Set(value As Long)
            MyBase.fldTBL_INVST00 = value
            Me.NotifyPropertyChanged("InvoiceStatus")
        End Set
    End Property

    Overrides Property fldTBL_INVTY00 As Long
        Get
            Return MyBase.fldTBL_INVTY00
        End Get
        Set(value As Long)
            MyBase.fldTBL_INVTY00 = value
            Me.NotifyPropertyChanged("InvoiceType")
        End Set
    End Property

    ''' <summary>
    ''' One assignment can change all four bit flags at once, so the setter announces each of them
    ''' after storing the value.
    ''' </summary>
    Overrides Property fldFlagSet1 As Long
        Get
            Return MyBase.fldFlagSet1
        End Get
        Set(value As Long)
            MyBase.fldFlagSet1 = value
            Me.NotifyPropertyChanged("IsPrinted")
            Me.NotifyPropertyChanged("IsMailed")
            Me.NotifyPropertyChanged("IsPublished")
            Me.NotifyPropertyChanged("IsExported")
        End Set
    End Property

    ''' <summary>
    ''' Resets the base record, then the customer text, credit-note flag, relation object and user
    ''' name. Assigning Nothing to IsCreditNote gives False. InvoiceMethod and Valuta keep their
    ''' values across Clear.
    ''' </summary>
    Overrides Sub Clear()
        MyBase.Clear()
        Customer = String.Empty
        IsCreditNote = Nothing
        RelationObject = Nothing
        UserName = String.Empty

    End Sub

#End Region
End Class
End Namespace
