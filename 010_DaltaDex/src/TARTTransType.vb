' Holds transaction code pairs (Code and ShortCode) that raise change notifications, plus a plain
' list and an observable list of them. The observable list can fill itself from a LyREL00T struct
' collection by copying each struct's two fields into a fresh item.
Option Explicit On 
Option Infer Off
Option Strict On

Imports System.Collections.ObjectModel

Public Class TARTTRANSCollType
    Inherits Collection(Of TARTTransType)
    Public Sub New()
    End Sub
End Class

Public Class TARTTRANSCollObsType
    Inherits ObservableCollection(Of TARTTransType)
    Public Sub New()
    End Sub
    Public Sub New(ByVal collection As System.Collections.Generic.IEnumerable(Of TARTTransType))
        MyBase.New(collection)
    End Sub
    ''' <summary>
    ''' Appends one new item per struct in enumeration order and never removes existing items, so a
    ''' second call with the same input duplicates every entry. A Nothing argument, or a Nothing
    ''' inner collection, throws NullReferenceException before anything is added.
    ''' </summary>
    Public Sub FillType(ByVal lTARTTRANSStructColl As LyREL00T.TARTTRANSStructColl)
        Dim lARTTransType As TARTTransType = Nothing
        For Each lTARTTRANSStruct As LyREL00T.TARTTRANSStruct In lTARTTRANSStructColl.TARTTRANSStructColl_
            lARTTransType = New TARTTransType
            lARTTransType.Code = lTARTTRANSStruct.FldCode
            lARTTransType.ShortCode = lTARTTRANSStruct.FldShortCode
            Me.Add(lARTTransType)
        Next
    End Sub
End Class

Public Class TARTTransType
    Inherits TBaseType
    Private pvShortCode As String
    Public Property ShortCode() As String
        Get
            Return Me.pvShortCode
        End Get
        Set(ByVal value As String)
            Me.pvShortCode = value
            Me.NotifyPropertyChanged("ShortCode")
        End Set
    End Property

    Private pvCode As String
    Public Property Code() As String
        Get
            Return Me.pvCode
        End Get
        Set(ByVal value As String)
            Me.pvCode = value
            Me.NotifyPropertyChanged("Code")
        End Set
    End Property
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Sets both codes to empty strings. The TBaseType constructor calls this, so every new item
    ''' starts with empty codes rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        'SimpleProperty        
        Me.ShortCode = String.Empty
        Me.Code = String.Empty
    End Sub
    ''' <summary>
    ''' Copies the same two fields that FillType copies, but into an existing item, so bound views
    ''' see both change notifications.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal lTARTTRANSStruct As LyREL00T.TARTTRANSStruct)
        Me.ShortCode = lTARTTRANSStruct.FldShortCode
        Me.Code = lTARTTRANSStruct.FldCode
    End Sub
End Class
