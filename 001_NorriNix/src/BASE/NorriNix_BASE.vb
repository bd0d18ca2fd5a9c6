' Defines base classes for two record types, each with a list collection and an observable
' collection of it; every class can copy itself, turn itself into delimited text and back, and
' move its values to and from a structure. Each record property's setter stores into a private
' field and then calls NotifyPropertyChanged with the property's name. A record's Serialize joins
' its parts with "|@|"; a collection joins the serialized records with "|#|" and rebuilds itself
' by splitting on that and calling Deserialize on each new record. The clone and deserialize
' methods create and return the Ext types, so they depend on those derived classes. Option Strict
' Off lets Deserialize assign split text to numeric properties and lets the Thrift methods reach
' the members of an Object by name at run time.
Option Strict Off

Imports System
Imports System.Collections.ObjectModel
Imports System.Runtime.CompilerServices

Imports System.Xml.Serialization

Imports NorriNix.EXT


Namespace BASE

    ''' <summary>
    ''' Record with six properties. Every conversion method below lists the fields in one fixed
    ''' order, and that order must stay the same across Serialize, Deserialize, DeepClone and the
    ''' Fill methods.
    ''' </summary>
    <Serializable()> Public Class TINVARTGRBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' The name given to NotifyPropertyChanged is a literal string, so it must be renamed
        ''' together with the property, or listeners that watch by name stop getting updates.
        ''' </summary>
        Public Overridable Property fldARTBrandShortCode As String
            Get
                Return pvARTBrandShortCode
            End Get
            Set(ByVal pValue As String)
                pvARTBrandShortCode = pValue
                NotifyPropertyChanged("fldARTBrandShortCode")
            End Set
        End Property
            ''' <summary>
            ''' Holds Nothing until a value is assigned or Clear runs, so a new object reports
            ''' Nothing here rather than empty text.
            ''' </summary>
            Private pvARTBrandShortCode As String

        Public Overridable Property fldPriorityId As Integer
            Get
                Return pvPriorityId
            End Get
            Set(ByVal pValue As Integer)
                pvPriorityId = pValue
                NotifyPropertyChanged("fldPriorityId")
            End Set
        End Property
            Private pvPriorityId As Integer

        Public Overridable Property fldMaskType As Integer
            Get
                Return pvMaskType
            End Get
            Set(ByVal pValue As Integer)
                pvMaskType = pValue
                NotifyPropertyChanged("fldMaskType")
            End Set
        End Property
            Private pvMaskType As Integer

        Public Overridable Property fldMask As String
            Get
                Return pvMask
            End Get
            Set(ByVal pValue As String)
                pvMask = pValue
                NotifyPropertyChanged("fldMask")
            End Set
        End Property
            Private pvMask As String

        Public Overridable Property fldArticleCategoryId As Integer
            Get
                Return pvArticleCategoryId
            End Get
            Set(ByVal pValue As Integer)
                pvArticleCategoryId = pValue
                NotifyPropertyChanged("fldArticleCategoryId")
            End Set
        End Property
            Private pvArticleCategoryId As Integer

        Public Overridable Property fldDummy50 As String
            Get
                Return pvDummy50
            End Get
            Set(ByVal pValue As String)
                pvDummy50 = pValue
                NotifyPropertyChanged("fldDummy50")
            End Set
        End Property
            Private pvDummy50 As String

        ''' <summary>
        ''' Leaves the strings as Nothing and the numbers as zero; call Clear to get empty strings
        ''' instead.
        ''' </summary>
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Strings are reset to empty rather than Nothing. Each assignment raises its own change
        ''' notification.
        ''' </summary>
        Public Overrides Sub Clear()
            fldARTBrandShortCode = String.Empty
            fldPriorityId = 0
            fldMaskType = 0
            fldMask = String.Empty
            fldArticleCategoryId = 0
            fldDummy50 = String.Empty
        End Sub


        ''' <summary>
        ''' MemberwiseClone copies the fields into a new object of the same run-time type, so the
        ''' cast works only when this instance is a TINVARTGRExt or derives from it; on a plain base
        ''' instance it throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As TINVARTGRExt

            Return DirectCast(Me.MemberwiseClone, TINVARTGRExt)

        End Function

        ''' <summary>
        ''' Builds a fresh Ext object and sets each property through its setter, so the copy raises
        ''' its own change notifications while it is filled. Only these six properties are copied,
        ''' and this method works on any instance, unlike ShallowClone.
        ''' </summary>
        Public Overridable Function DeepClone() As TINVARTGRExt

            Dim lTINVARTGRExt As New TINVARTGRExt

            With lTINVARTGRExt
                .fldARTBrandShortCode = fldARTBrandShortCode
                .fldPriorityId = fldPriorityId
                .fldMaskType = fldMaskType
                .fldMask = fldMask
                .fldArticleCategoryId = fldArticleCategoryId
                .fldDummy50 = fldDummy50

            End With
            Return lTINVARTGRExt

        End Function

        ''' <summary>
        ''' Fields are joined by "|@|" in a fixed order and the trailing separator is cut off, so
        ''' "AB", 1, 2, "M", 3, "X" gives "AB|@|1|@|2|@|M|@|3|@|X". No field text may contain "|@|"
        ''' or "|#|", or the parts shift on reading. A string field that is Nothing is written as
        ''' empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Dim lRetStr As String = String.Empty

            ' Every part gets a trailing separator so each line has the same form; the last three
            ' characters are cut off below.
            lRetStr &= Me.fldARTBrandShortCode & "|@|"
            lRetStr &= Me.fldPriorityId.ToString & "|@|"
            lRetStr &= Me.fldMaskType.ToString & "|@|"
            lRetStr &= Me.fldMask & "|@|"
            lRetStr &= Me.fldArticleCategoryId.ToString & "|@|"
            lRetStr &= Me.fldDummy50 & "|@|"
            ' Six separators make the text at least 18 characters long, so this removal always
            ' finds the final "|@|".
            lRetStr = lRetStr.Remove(lRetStr.Length - 3)
            Return lRetStr

        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As TINVARTGRExt

            ' Text with fewer than six parts makes the indexing below throw
            ' IndexOutOfRangeException; any parts after the sixth are ignored.
            Dim lRetStr() As String = Split(pString, "|@|")

            fldARTBrandShortCode = lRetStr(0)
            ' With Option Strict Off the text is converted to Integer at run time; text that is
            ' not a whole number throws here, and the properties already assigned above stay
            ' changed.
            fldPriorityId = lRetStr(1)
            fldMaskType = lRetStr(2)
            fldMask = lRetStr(3)
            fldArticleCategoryId = lRetStr(4)
            fldDummy50 = lRetStr(5)
            ' Returns this same object, filled in place, so the call can be chained after New.
            Return Me

        End Function

        ''' <summary>
        ''' Copies each property into a new structure value, which the caller then owns as an
        ''' independent copy.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TINVARTGRStruct

            Dim lTINVARTGR As New STRUCT.TINVARTGRStruct With {
            .fldARTBrandShortCode = fldARTBrandShortCode,
            .fldPriorityId = fldPriorityId,
            .fldMaskType = fldMaskType,
            .fldMask = fldMask,
            .fldArticleCategoryId = fldArticleCategoryId,
            .fldDummy50 = fldDummy50}

            Return lTINVARTGR

        End Function

        ''' <summary>
        ''' The structure arrives by value and is only read; each assignment goes through a setter
        ''' and raises a change notification.
        ''' </summary>
        Public Sub FillType(ByVal pTINVARTGRStruct As STRUCT.TINVARTGRStruct)

            With pTINVARTGRStruct
                fldARTBrandShortCode = .fldARTBrandShortCode
                fldPriorityId = .fldPriorityId
                fldMaskType = .fldMaskType
                fldMask = .fldMask
                fldArticleCategoryId = .fldArticleCategoryId
                fldDummy50 = .fldDummy50
            End With


        End Sub

#If Not EnvEnterprise = 1 Then

        ''' <summary>
        ''' Compiled only when EnvEnterprise is not 1. The target is typed Object, so each member is
        ''' looked up by name at run time; if a member is missing or will not take the value, the
        ''' call fails at that line after the earlier members were already written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTINVARTGRStruct As Object)


            With pTINVARTGRStruct
                .fldARTBrandShortCode = fldARTBrandShortCode
                .fldPriorityId = fldPriorityId
                .fldMaskType = fldMaskType
                .fldMask = fldMask
                .fldArticleCategoryId = fldArticleCategoryId
                .fldDummy50 = fldDummy50
            End With


        End Sub

        ''' <summary>
        ''' Reverse of FillStructThrift: members are read by name from the object and converted into
        ''' the typed properties at run time, with the same failure rule.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTINVARTGRStruct As Object)

            With pTINVARTGRStruct
                fldARTBrandShortCode = .fldARTBrandShortCode
                fldPriorityId = .fldPriorityId
                fldMaskType = .fldMaskType
                fldMask = .fldMask
                fldArticleCategoryId = .fldArticleCategoryId
                fldDummy50 = .fldDummy50
            End With


        End Sub

#End If

    End Class

    ''' <summary>
    ''' List of TINVARTGRExt records that can write itself to one string and read itself back.
    ''' </summary>
    <Serializable()> Public Class TINVARTGRCollBase
        Inherits Collection(Of TINVARTGRExt)

        ''' <summary>
        ''' The copy is a new list holding the same items. Later adds or removes on one do not
        ''' show in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TINVARTGRExt)

            ' Builds the Ext collection type, so the result can be cast back to TINVARTGRCollExt.
            Dim lTINVARTGRCollExt As New TINVARTGRCollExt
            For Each itmTINVARTGR As TINVARTGRExt In Me
                lTINVARTGRCollExt.Add(itmTINVARTGR)
            Next
            Return lTINVARTGRCollExt

        End Function

        Public Overridable Function DeepClone() As Collection(Of TINVARTGRExt)

            Dim lTINVARTGRCollExt As New TINVARTGRCollExt
            Dim lTINVARTGRExt As TINVARTGRExt

            ' Each item is replaced by its own DeepClone, so changing a property on a copied item
            ' leaves the original untouched.
            For Each itmTINVARTGR As TINVARTGRExt In Me
                lTINVARTGRExt = New TINVARTGRExt
                lTINVARTGRExt = itmTINVARTGR.DeepClone
                lTINVARTGRCollExt.Add(lTINVARTGRExt)

            Next
            Return lTINVARTGRCollExt

        End Function

        ''' <summary>
        ''' Two records "A|@|1|@|2|@|M|@|3|@|X" and "B|@|4|@|5|@|N|@|6|@|Y" give
        ''' "A|@|1|@|2|@|M|@|3|@|X|#|B|@|4|@|5|@|N|@|6|@|Y". Because the record separator differs
        ''' from the part separator, splitting on "|#|" first and then on "|@|" recovers both
        ''' levels.
        ''' </summary>
        Public Function Serialize() As String

            Dim lRetStr As String = String.Empty
            Dim lPartialStr As String = String.Empty

            For Each itmTINVARTGR As TINVARTGRExt In Me
                lPartialStr = itmTINVARTGR.Serialize
                lRetStr &= lPartialStr & "|#|"
            Next

            ' Any record adds at least 21 characters, so the trailing "|#|" is cut whenever there
            ' is an item, and an empty collection stays as empty text.
            If lRetStr.Length > 3 Then
                lRetStr = lRetStr.Remove(lRetStr.Length - 3)
            End If

            Return lRetStr

        End Function

        ''' <summary>
        ''' Parsed records are appended to the items already present, so call Clear first to replace
        ''' them. The empty text of an empty collection adds no records.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TINVARTGRCollExt

            ' Without this check, Split on empty text would return one empty part, and that
            ' record's Deserialize would throw on the missing parts.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lRetStr() As String = Split(pString, "|#|")
            Dim lTINVARTGR As TINVARTGRExt

            ' Each part becomes a new record; a part that fails to parse throws and leaves the
            ' records added before it in the collection.
            For Each itm As String In lRetStr
                lTINVARTGR = New TINVARTGRExt
                lTINVARTGR.Deserialize(itm)
                Me.Add(lTINVARTGR)
            Next

            Return Me

        End Function
    End Class

    ''' <summary>
    ''' Observable list of the same records, so adds and removes raise CollectionChanged for its
    ''' listeners.
    ''' </summary>
    <Serializable()> Public Class TINVARTGRCollObsBase
        Inherits ObservableCollection(Of TINVARTGRExt)

        ''' <summary>
        ''' A new list with the same items, like the list version; handlers attached to
        ''' CollectionChanged are not copied.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TINVARTGRExt)

            Dim lTINVARTGRCollObsExt As New TINVARTGRCollObsExt
            For Each itmTINVARTGR As TINVARTGRExt In Me
                lTINVARTGRCollObsExt.Add(itmTINVARTGR)
            Next
            Return lTINVARTGRCollObsExt

        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of TINVARTGRExt)

            Dim lTINVARTGRCollObsExt As New TINVARTGRCollObsExt
            Dim lTINVARTGRExt As TINVARTGRExt

            ' Items are deep copies made by each record's DeepClone; the new collection starts
            ' with no handlers attached, so filling it notifies no one.
            For Each itmTINVARTGR As TINVARTGRExt In Me
                lTINVARTGRExt = New TINVARTGRExt
                lTINVARTGRExt = itmTINVARTGR.DeepClone
                lTINVARTGRCollObsExt.Add(lTINVARTGRExt)

            Next
            Return lTINVARTGRCollObsExt

        End Function

        ''' <summary>
        ''' Writes the same text format as the list class, so text written by either collection type
        ''' can be read by the other.
        ''' </summary>
        Public Function Serialize() As String

            Dim lRetStr As String = String.Empty
            Dim lPartialStr As String = String.Empty

            For Each itmTINVARTGR As TINVARTGRExt In Me
                lPartialStr = itmTINVARTGR.Serialize
                lRetStr &= lPartialStr & "|#|"
            Next

            If lRetStr.Length > 3 Then
                lRetStr = lRetStr.Remove(lRetStr.Length - 3)
            End If

            Return lRetStr

        End Function

        ''' <summary>
        ''' Appends like the list version and raises CollectionChanged once per added record. Empty
        ''' input adds nothing, the same way.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TINVARTGRCollObsExt

            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lRetStr() As String = Split(pString, "|#|")
            Dim lTINVARTGR As TINVARTGRExt

            ' A part that fails to parse throws midway, and the records added before it, with
            ' their CollectionChanged events, remain.
            For Each itm As String In lRetStr
                lTINVARTGR = New TINVARTGRExt
                lTINVARTGR.Deserialize(itm)
                Me.Add(lTINVARTGR)
            Next

            Return Me

        End Function
    End Class

    ''' <summary>
    ''' Second record type, with seven properties: three Long ids, an Integer, a Decimal and two
    ''' strings. It follows the same fixed field order rule as the first class.
    ''' </summary>
    <Serializable()> Public Class TINVARTPGBase
        Inherits WellaVan.GLBTypeBase

        Public Overridable Property fldARTBrandShortCode As String
            Get
                Return pvARTBrandShortCode
            End Get
            Set(ByVal pValue As String)
                pvARTBrandShortCode = pValue
                NotifyPropertyChanged("fldARTBrandShortCode")
            End Set
        End Property
            Private pvARTBrandShortCode As String

        ''' <summary>
        ''' Stored as Long, so ids beyond the Integer range are written as full digits and read back
        ''' without loss.
        ''' </summary>
        Public Overridable Property fldARTGroupId As Long
            Get
                Return pvARTGroupId
            End Get
            Set(ByVal pValue As Long)
                pvARTGroupId = pValue
                NotifyPropertyChanged("fldARTGroupId")
            End Set
        End Property
            Private pvARTGroupId As Long

        Public Overridable Property fldTBL_CATEG_ID As Long
            Get
                Return pvTBL_CATEG_ID
            End Get
            Set(ByVal pValue As Long)
                pvTBL_CATEG_ID = pValue
                NotifyPropertyChanged("fldTBL_CATEG_ID")
            End Set
        End Property
            Private pvTBL_CATEG_ID As Long

        Public Overridable Property fldTBL_INVPRGRP_ID As Long
            Get
                Return pvTBL_INVPRGRP_ID
            End Get
            Set(ByVal pValue As Long)
                pvTBL_INVPRGRP_ID = pValue
                NotifyPropertyChanged("fldTBL_INVPRGRP_ID")
            End Set
        End Property
            Private pvTBL_INVPRGRP_ID As Long

        Public Overridable Property fldType As Integer
            Get
                Return pvType
            End Get
            Set(ByVal pValue As Integer)
                pvType = pValue
                NotifyPropertyChanged("fldType")
            End Set
        End Property
            Private pvType As Integer

        Public Overridable Property fldValue As Decimal
            Get
                Return pvValue
            End Get
            Set(ByVal pValue As Decimal)
                pvValue = pValue
                NotifyPropertyChanged("fldValue")
            End Set
        End Property
            Private pvValue As Decimal

        Public Overridable Property fldDummy50 As String
            Get
                Return pvDummy50
            End Get
            Set(ByVal pValue As String)
                pvDummy50 = pValue
                NotifyPropertyChanged("fldDummy50")
            End Set
        End Property
            Private pvDummy50 As String

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Zero assigned to fldValue widens to Decimal 0; strings become empty rather than Nothing,
        ''' as in the first class.
        ''' </summary>
        Public Overrides Sub Clear()
            fldARTBrandShortCode = String.Empty
            fldARTGroupId = 0
            fldTBL_CATEG_ID = 0
            fldTBL_INVPRGRP_ID = 0
            fldType = 0
            fldValue = 0
            fldDummy50 = String.Empty
        End Sub


        ''' <summary>
        ''' Same rule as the first class: the cast only works when this instance is really a
        ''' TINVARTPGExt or derives from it.
        ''' </summary>
        Public Overridable Function ShallowClone() As TINVARTPGExt

            Return DirectCast(Me.MemberwiseClone, TINVARTPGExt)

        End Function

        ''' <summary>
        ''' Copies all seven properties through their setters into a new Ext object; the Decimal and
        ''' the Long values copy as plain values.
        ''' </summary>
        Public Overridable Function DeepClone() As TINVARTPGExt

            Dim lTINVARTPGExt As New TINVARTPGExt

            With lTINVARTPGExt
                .fldARTBrandShortCode = fldARTBrandShortCode
                .fldARTGroupId = fldARTGroupId
                .fldTBL_CATEG_ID = fldTBL_CATEG_ID
                .fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
                .fldType = fldType
                .fldValue = fldValue
                .fldDummy50 = fldDummy50

            End With
            Return lTINVARTPGExt

        End Function

        ''' <summary>
        ''' Seven parts are joined by "|@|". fldValue is written with the current culture, so 12.50
        ''' becomes "12.50" or "12,50" depending on it. Deserialize also converts with the current
        ''' culture, so text must be read under the culture it was written in. A string field that
        ''' is Nothing is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Dim lRetStr As String = String.Empty

            lRetStr &= Me.fldARTBrandShortCode & "|@|"
            lRetStr &= Me.fldARTGroupId.ToString & "|@|"
            lRetStr &= Me.fldTBL_CATEG_ID.ToString & "|@|"
            lRetStr &= Me.fldTBL_INVPRGRP_ID.ToString & "|@|"
            lRetStr &= Me.fldType.ToString & "|@|"
            lRetStr &= Me.fldValue.ToString & "|@|"
            lRetStr &= Me.fldDummy50 & "|@|"
            ' Seven separators make the text at least 21 characters long, so the cut always
            ' removes the final "|@|".
            lRetStr = lRetStr.Remove(lRetStr.Length - 3)
            Return lRetStr

        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As TINVARTPGExt

            ' Needs at least seven parts; fewer makes the indexing below throw, and any parts
            ' after the seventh are ignored.
            Dim lRetStr() As String = Split(pString, "|@|")

            fldARTBrandShortCode = lRetStr(0)
            ' The Long properties are converted from text at run time; non-numeric text throws and
            ' leaves the earlier properties changed.
            fldARTGroupId = lRetStr(1)
            fldTBL_CATEG_ID = lRetStr(2)
            fldTBL_INVPRGRP_ID = lRetStr(3)
            fldType = lRetStr(4)
            ' Read under the current culture, as the note on Serialize requires; text written
            ' under another culture can throw here or give a different number.
            fldValue = lRetStr(5)
            fldDummy50 = lRetStr(6)
            Return Me

        End Function

        ''' <summary>
        ''' Returns a new structure value holding copies of all seven properties.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TINVARTPGStruct

            Dim lTINVARTPG As New STRUCT.TINVARTPGStruct With {
            .fldARTBrandShortCode = fldARTBrandShortCode,
            .fldARTGroupId = fldARTGroupId,
            .fldTBL_CATEG_ID = fldTBL_CATEG_ID,
            .fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID,
            .fldType = fldType,
            .fldValue = fldValue,
            .fldDummy50 = fldDummy50}

            Return lTINVARTPG

        End Function

        ''' <summary>
        ''' Reads the structure passed by value; each setter raises its own change notification.
        ''' </summary>
        Public Sub FillType(ByVal pTINVARTPGStruct As STRUCT.TINVARTPGStruct)

            With pTINVARTPGStruct
                fldARTBrandShortCode = .fldARTBrandShortCode
                fldARTGroupId = .fldARTGroupId
                fldTBL_CATEG_ID = .fldTBL_CATEG_ID
                fldTBL_INVPRGRP_ID = .fldTBL_INVPRGRP_ID
                fldType = .fldType
                fldValue = .fldValue
                fldDummy50 = .fldDummy50
            End With


        End Sub

#If Not EnvEnterprise = 1 Then

        ''' <summary>
        ''' Late-bound write by member name, compiled only when EnvEnterprise is not 1; a missing
        ''' member throws after the earlier ones are already set.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTINVARTPGStruct As Object)


            With pTINVARTPGStruct
                .fldARTBrandShortCode = fldARTBrandShortCode
                .fldARTGroupId = fldARTGroupId
                .fldTBL_CATEG_ID = fldTBL_CATEG_ID
                .fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
                .fldType = fldType
                .fldValue = fldValue
                .fldDummy50 = fldDummy50
            End With


        End Sub

        ''' <summary>
        ''' Late-bound read by member name; each value is converted at run time to the property's
        ''' type.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTINVARTPGStruct As Object)

            With pTINVARTPGStruct
                fldARTBrandShortCode = .fldARTBrandShortCode
                fldARTGroupId = .fldARTGroupId
                fldTBL_CATEG_ID = .fldTBL_CATEG_ID
                fldTBL_INVPRGRP_ID = .fldTBL_INVPRGRP_ID
                fldType = .fldType
                fldValue = .fldValue
                fldDummy50 = .fldDummy50
            End With


        End Sub

#End If

    End Class

    ''' <summary>
    ''' List of TINVARTPGExt records with the same copy and text rules as the first list class.
    ''' </summary>
    <Serializable()> Public Class TINVARTPGCollBase
        Inherits Collection(Of TINVARTPGExt)

        ''' <summary>
        ''' The copy is a new list holding the same items.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TINVARTPGExt)

            Dim lTINVARTPGCollExt As New TINVARTPGCollExt
            For Each itmTINVARTPG As TINVARTPGExt In Me
                lTINVARTPGCollExt.Add(itmTINVARTPG)
            Next
            Return lTINVARTPGCollExt

        End Function

        Public Overridable Function DeepClone() As Collection(Of TINVARTPGExt)

            Dim lTINVARTPGCollExt As New TINVARTPGCollExt
            Dim lTINVARTPGExt As TINVARTPGExt

            ' Each stored item is replaced by its own DeepClone, so the two collections share no
            ' records.
            For Each itmTINVARTPG As TINVARTPGExt In Me
                lTINVARTPGExt = New TINVARTPGExt
                lTINVARTPGExt = itmTINVARTPG.DeepClone
                lTINVARTPGCollExt.Add(lTINVARTPGExt)

            Next
            Return lTINVARTPGCollExt

        End Function

        ''' <summary>
        ''' An empty collection gives "", which Deserialize reads back as no items.
        ''' </summary>
        Public Function Serialize() As String

            Dim lRetStr As String = String.Empty
            Dim lPartialStr As String = String.Empty

            ' Records are joined with "|#|", and the separator after the last record is removed
            ' below.
            For Each itmTINVARTPG As TINVARTPGExt In Me
                lPartialStr = itmTINVARTPG.Serialize
                lRetStr &= lPartialStr & "|#|"
            Next

            If lRetStr.Length > 3 Then
                lRetStr = lRetStr.Remove(lRetStr.Length - 3)
            End If

            Return lRetStr

        End Function

        Public Function Deserialize(ByVal pString As String) As TINVARTPGCollExt

            ' Empty text returns at once; otherwise the parsed records are appended to the items
            ' already present, so call Clear first to replace them.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lRetStr() As String = Split(pString, "|#|")
            Dim lTINVARTPG As TINVARTPGExt

            For Each itm As String In lRetStr
                lTINVARTPG = New TINVARTPGExt
                lTINVARTPG.Deserialize(itm)
                Me.Add(lTINVARTPG)
            Next

            Return Me

        End Function
    End Class

    ''' <summary>
    ''' Observable version of the TINVARTPG list; each added or removed record raises
    ''' CollectionChanged.
    ''' </summary>
    <Serializable()> Public Class TINVARTPGCollObsBase
        Inherits ObservableCollection(Of TINVARTPGExt)

        ''' <summary>
        ''' A new list with the same items; the CollectionChanged handlers are not copied.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TINVARTPGExt)

            Dim lTINVARTPGCollObsExt As New TINVARTPGCollObsExt
            For Each itmTINVARTPG As TINVARTPGExt In Me
                lTINVARTPGCollObsExt.Add(itmTINVARTPG)
            Next
            Return lTINVARTPGCollObsExt

        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of TINVARTPGExt)

            Dim lTINVARTPGCollObsExt As New TINVARTPGCollObsExt
            Dim lTINVARTPGExt As TINVARTPGExt

            ' Builds deep copies through each record's DeepClone, so changes to the copies leave
            ' this collection's records untouched.
            For Each itmTINVARTPG As TINVARTPGExt In Me
                lTINVARTPGExt = New TINVARTPGExt
                lTINVARTPGExt = itmTINVARTPG.DeepClone
                lTINVARTPGCollObsExt.Add(lTINVARTPGExt)

            Next
            Return lTINVARTPGCollObsExt

        End Function

        Public Function Serialize() As String

            Dim lRetStr As String = String.Empty
            Dim lPartialStr As String = String.Empty

            ' Uses the same "|#|" format as the list class, so text moves freely between the two
            ' collection types.
            For Each itmTINVARTPG As TINVARTPGExt In Me
                lPartialStr = itmTINVARTPG.Serialize
                lRetStr &= lPartialStr & "|#|"
            Next

            If lRetStr.Length > 3 Then
                lRetStr = lRetStr.Remove(lRetStr.Length - 3)
            End If

            Return lRetStr

        End Function

        Public Function Deserialize(ByVal pString As String) As TINVARTPGCollObsExt

            ' Empty text adds nothing; any other text is split on "|#|" and appended record by
            ' record, raising CollectionChanged for each one.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lRetStr() As String = Split(pString, "|#|")
            Dim lTINVARTPG As TINVARTPGExt

            For Each itm As String In lRetStr
                lTINVARTPG = New TINVARTPGExt
                lTINVARTPG.Deserialize(itm)
                Me.Add(lTINVARTPG)
            Next

            Return Me

        End Function
    End Class


End Namespace
