Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports WellaVan
Imports NorriNix.EXT
Imports NorriNix.STRUCT

Namespace BASE

#Region " TINVEXPIT : BASE "

''' <summary>
''' Four-value record with the same change-notifying setters and "|@|" text format as the other
''' record types, plus copying to and from a TINVEXPITStruct, either typed or through late-bound
''' objects.
''' </summary>
<Serializable()> _
Public Class TINVEXPITBase
	Inherits GLBTypeBase

#Region " Members "

    Private pvState As Short
    Private pvTBL_INVPRGRP_ID As Long
    Private pvRegionCode As String
    ''' <summary>
    ''' Has no NonSerialized attribute, so binary serialization of this record keeps this value.
    ''' </summary>
    Private pvDummy20 As String


#End Region

#Region " Members Declared Property "

    ''' <summary>
    ''' Each setter raises a notification named after its property on every assignment, with no
    ''' check for an unchanged value.
    ''' </summary>
    Public Overridable Property fldState() As Short
        Get
            Return pvState
        End Get
        Set(value As Short)
            pvState = value
            NotifyPropertyChanged("fldState")
        End Set
    End Property

    Public Overridable Property fldTBL_INVPRGRP_ID() As Long
        Get
            Return pvTBL_INVPRGRP_ID
        End Get
        Set(value As Long)
            pvTBL_INVPRGRP_ID = value
            NotifyPropertyChanged("fldTBL_INVPRGRP_ID")
        End Set
    End Property

    Public Overridable Property fldRegionCode() As String
        Get
            Return pvRegionCode
        End Get
        Set(value As String)
            pvRegionCode = value
            NotifyPropertyChanged("fldRegionCode")
        End Set
    End Property

    Public Overridable Property fldDummy20() As String
        Get
            Return pvDummy20
        End Get
        Set(value As String)
            pvDummy20 = value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

#End Region

#Region " Constructors / Destructors "

    ''' <summary>
    ''' Goes through the properties, so four change notifications fire; text fields reset to empty
    ''' strings.
    ''' </summary>
    Public Overrides Sub Clear()
        fldState = 0
        fldTBL_INVPRGRP_ID = 0
        fldRegionCode = String.Empty
        fldDummy20 = String.Empty
    End Sub


#End Region

#Region " Public Methods "

    ''' <summary>
    ''' MemberwiseClone keeps the runtime type, so the cast succeeds only when this object is a
    ''' TINVEXPITExt; the copy shares reference-typed fields with the original.
    ''' </summary>
    Public Overridable Function ShallowClone() As TINVEXPITExt
        Return DirectCast(Me.MemberwiseClone(), TINVEXPITExt)
    End Function
    ''' <summary>
    ''' Copies the four values into a fresh TINVEXPITExt through its setters, so the new object
    ''' raises its own notifications.
    ''' </summary>
    Public Overridable Function DeepClone() As TINVEXPITExt
        Dim lRet As New TINVEXPITExt

        lRet.fldState = fldState
        lRet.fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
        lRet.fldRegionCode = fldRegionCode
        lRet.fldDummy20 = fldDummy20
        Return lRet
    End Function
    ''' <summary>
    ''' Order is state, group id, region, then the trailing text value; example 3, 10, "EU", ""
    ''' gives "3|@|10|@|EU|@|" because only the last separator is trimmed.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lRet As String = String.Empty

        lRet = lRet & fldState.ToString() & "|@|"
        lRet = lRet & fldTBL_INVPRGRP_ID.ToString() & "|@|"
        lRet = lRet & fldRegionCode & "|@|"
        lRet = lRet & fldDummy20 & "|@|"
        lRet = lRet.Remove(lRet.Length - 3)

        Return lRet
    End Function
    ''' <summary>
    ''' Reads fields by position in the Serialize order and overwrites this instance; text becomes
    ''' numbers by implicit conversion, so a non-numeric state or id throws InvalidCastException,
    ''' and fewer than four fields throws IndexOutOfRangeException.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As TINVEXPITExt
        Dim lFields() As String = Split(pString, "|@|")

        fldState = lFields(0)
        fldTBL_INVPRGRP_ID = lFields(1)
        fldRegionCode = lFields(2)
        fldDummy20 = lFields(3)

        Return CType(Me, TINVEXPITExt)
    End Function
    ''' <summary>
    ''' Copies the four values into a new TINVEXPITStruct; FillType does the reverse.
    ''' </summary>
    Public Function FillStruct() As TINVEXPITStruct
        Dim lRet As New TINVEXPITStruct

        lRet.fldState = fldState
        lRet.fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
        lRet.fldRegionCode = fldRegionCode
        lRet.fldDummy20 = fldDummy20

        Return lRet

    End Function
    ''' <summary>
    ''' Assigns through the setters, so loading from the struct raises four change notifications.
    ''' </summary>
    Public Sub FillType(pTINVEXPITStruct As TINVEXPITStruct)

        fldState = pTINVEXPITStruct.fldState
        fldTBL_INVPRGRP_ID = pTINVEXPITStruct.fldTBL_INVPRGRP_ID
        fldRegionCode = pTINVEXPITStruct.fldRegionCode
        fldDummy20 = pTINVEXPITStruct.fldDummy20

    End Sub
    ''' <summary>
    ''' The argument is typed Object, so the four members are resolved by name at run time; any
    ''' object with settable fldState, fldTBL_INVPRGRP_ID, fldRegionCode and fldDummy20 works, and
    ''' one lacking them throws MissingMemberException.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTINVEXPITStruct As Object)

        pTINVEXPITStruct.fldState = fldState
        pTINVEXPITStruct.fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
        pTINVEXPITStruct.fldRegionCode = fldRegionCode
        pTINVEXPITStruct.fldDummy20 = fldDummy20

    End Sub
    ''' <summary>
    ''' Late-bound reverse of FillStructThrift; values read from the object are converted to each
    ''' property's type at run time, so incompatible values throw InvalidCastException.
    ''' </summary>
    Public Sub FillTypeThrift(pTINVEXPITStruct As Object)

        fldState = pTINVEXPITStruct.fldState
        fldTBL_INVPRGRP_ID = pTINVEXPITStruct.fldTBL_INVPRGRP_ID
        fldRegionCode = pTINVEXPITStruct.fldRegionCode
        fldDummy20 = pTINVEXPITStruct.fldDummy20

    End Sub

#End Region

End Class

''' <summary>
''' Plain list of TINVEXPITExt items that clones items and joins their strings with "|#|".
''' </summary>
<Serializable()> _
Public Class TINVEXPITCollBase
    Inherits Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVEXPITExt)

#Region " Constructors / Destructors "

    Public Sub New()
        MyBase.New()
    End Sub


#End Region

#Region " Public Methods "

    ''' <summary>
    ''' The result shares item objects with the source collection.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVEXPITExt)
        Dim lRet As New NorriNix.EXT.TINVEXPITCollExt
        For Each lFoo As NorriNix.EXT.TINVEXPITExt In Me
            lRet.Add(lFoo)
        Next
        Return lRet
    End Function
    ''' <summary>
    ''' Copies each item with its DeepClone so the result owns separate items.
    ''' </summary>
    Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of NorriNix.EXT.TINVEXPITExt)
        Dim lRet As New NorriNix.EXT.TINVEXPITCollExt
        Dim lNew As NorriNix.EXT.TINVEXPITExt

        For Each lFoo As NorriNix.EXT.TINVEXPITExt In Me
            lNew = New NorriNix.EXT.TINVEXPITExt
            lNew = lFoo.DeepClone
            lRet.Add(lNew)
        Next

        Return lRet
    End Function
    ''' <summary>
    ''' An empty collection gives an empty string; otherwise items are joined with "|#|" and the
    ''' trailing separator is removed.
    ''' </summary>
    Public Function Serialize() As String
        Dim lRet As String = String.Empty
        Dim lStringItem As String = String.Empty

        For Each lFoo As NorriNix.EXT.TINVEXPITExt In Me
            lStringItem = lFoo.Serialize
            lRet = lRet & lStringItem & "|#|"
        Next
        If lRet.Length > 3 Then
            lRet = lRet.Remove(lRet.Length - 3)
        End If

        Return lRet
    End Function
    ''' <summary>
    ''' Adds parsed rows after any existing items; null or empty input leaves the collection
    ''' unchanged.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVEXPITCollExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, NorriNix.EXT.TINVEXPITCollExt)
        Dim lRows() As String = Split(pString, "|#|")
        Dim lElement As NorriNix.EXT.TINVEXPITExt

        For Each lRow As String In lRows
            lElement = New NorriNix.EXT.TINVEXPITExt
            lElement.Deserialize(lRow)
            MyBase.Add(lElement)
        Next

        Return DirectCast(Me, NorriNix.EXT.TINVEXPITCollExt)
    End Function

#End Region

End Class

''' <summary>
''' Observable counterpart of the plain list; every Add raises CollectionChanged.
''' </summary>
<Serializable()> _
Public Class TINVEXPITCollObsBase
    Inherits ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVEXPITExt)

#Region " Constructors / Destructors "

    Public Sub New()
        MyBase.New()
    End Sub


#End Region

#Region " Public Methods "

    Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVEXPITExt)
        Dim lRet As New NorriNix.EXT.TINVEXPITCollObsExt
        For Each lFoo As NorriNix.EXT.TINVEXPITExt In Me
            lRet.Add(lFoo)
        Next
        Return lRet
    End Function
    Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of NorriNix.EXT.TINVEXPITExt)
        Dim lRet As New NorriNix.EXT.TINVEXPITCollObsExt
        Dim lNew As NorriNix.EXT.TINVEXPITExt

        For Each lFoo As NorriNix.EXT.TINVEXPITExt In Me
            lNew = New NorriNix.EXT.TINVEXPITExt
            lNew = lFoo.DeepClone
            lRet.Add(lNew)
        Next

        Return lRet
    End Function
    Public Function Serialize() As String
        Dim lRet As String = String.Empty
        Dim lStringItem As String = String.Empty

        For Each lFoo As NorriNix.EXT.TINVEXPITExt In Me
            lStringItem = lFoo.Serialize
            lRet = lRet & lStringItem & "|#|"
        Next
        If lRet.Length > 3 Then
            lRet = lRet.Remove(lRet.Length - 3)
        End If

        Return lRet
    End Function
    ''' <summary>
    ''' Each parsed row is added separately, so listeners receive one notification per row.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As NorriNix.EXT.TINVEXPITCollObsExt
        If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, NorriNix.EXT.TINVEXPITCollObsExt)
        Dim lRows() As String = Split(pString, "|#|")
        Dim lElement As NorriNix.EXT.TINVEXPITExt

        For Each lRow As String In lRows
            lElement = New NorriNix.EXT.TINVEXPITExt
            lElement.Deserialize(lRow)
            MyBase.Add(lElement)
        Next

        Return DirectCast(Me, NorriNix.EXT.TINVEXPITCollObsExt)
    End Function

#End Region

End Class

#End Region

End Namespace
