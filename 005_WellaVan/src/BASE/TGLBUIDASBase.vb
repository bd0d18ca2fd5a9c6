' Holds a record with two pointer groups, source and owner, each made of a domain, table, code and
' Int64 id, plus a Guid, a state code, a remark, a number and a spare text field. Every one of
' these reports changes through NotifyPropertyChanged, and a collection type holds such records. A
' record becomes text by joining its 13 values with "|@|", and a collection joins its item strings
' with "|#|". Deserialize reverses each step by splitting and converting in the same field order,
' so any change to the field list or order in Serialize needs the same change in Deserialize. Both
' classes offer a shallow clone, which shares references, and a deep clone, which builds new
' TGLBUIDASExt objects.
Option Explicit On
Option Strict On

Imports System.Collections.ObjectModel
Imports WellaVan.EXT


Namespace BASE

    ''' <summary>
    ''' The Serializable attribute serves .NET serialization and is independent of the text format
    ''' that Serialize produces.
    ''' </summary>
    <Serializable()>
    Public Class TGLBUIDASBase
        Inherits GLBTypeBase

#Region "Properties"

        ''' <summary>
        '''SourceDomainUid
        ''' </summary>
#Region "SourceDomainUid"
        Private pvSourceDomainUid As String
        Public Overridable Property fldSourceDomainUid As String
            Get
                Return pvSourceDomainUid
            End Get
            Set(value As String)
                pvSourceDomainUid = value
                NotifyPropertyChanged("fldSourceDomainUid")
            End Set
        End Property

#End Region

        ''' <summary>
        '''SourcePointerTable
        ''' </summary>
#Region "SourcePointerTable"
        Private pvSourcePointerTable As String
        Public Overridable Property fldSourcePointerTable As String
            Get
                Return pvSourcePointerTable
            End Get
            Set(value As String)
                pvSourcePointerTable = value
                NotifyPropertyChanged("fldSourcePointerTable")
            End Set
        End Property

#End Region

        ''' <summary>
        '''SourcePointerCd
        ''' </summary>
#Region "SourcePointerCd"
        Private pvSourcePointerCd As String
        Public Overridable Property fldSourcePointerCd As String
            Get
                Return pvSourcePointerCd
            End Get
            Set(value As String)
                pvSourcePointerCd = value
                NotifyPropertyChanged("fldSourcePointerCd")
            End Set
        End Property

#End Region

        ''' <summary>
        '''SourcePointerId
        ''' </summary>
#Region "SourcePointerId"
        ''' <summary>
        ''' Written with ToString and read back with CType, so any Int64 value survives the round
        ''' trip.
        ''' </summary>
        Private pvSourcePointerId As Int64
        Public Overridable Property fldSourcePointerId As Int64
            Get
                Return pvSourcePointerId
            End Get
            Set(value As Int64)
                pvSourcePointerId = value
                NotifyPropertyChanged("fldSourcePointerId")
            End Set
        End Property

#End Region

        ''' <summary>
        '''OwnerDomainUid
        ''' </summary>
#Region "OwnerDomainUid"
        Private pvOwnerDomainUid As String
        Public Overridable Property fldOwnerDomainUid As String
            Get
                Return pvOwnerDomainUid
            End Get
            Set(value As String)
                pvOwnerDomainUid = value
                NotifyPropertyChanged("fldOwnerDomainUid")
            End Set
        End Property

#End Region

        ''' <summary>
        '''OwnerPointerTable
        ''' </summary>
#Region "OwnerPointerTable"
        Private pvOwnerPointerTable As String
        Public Overridable Property fldOwnerPointerTable As String
            Get
                Return pvOwnerPointerTable
            End Get
            Set(value As String)
                pvOwnerPointerTable = value
                NotifyPropertyChanged("fldOwnerPointerTable")
            End Set
        End Property

#End Region

        ''' <summary>
        '''OwnerPointerCd
        ''' </summary>
#Region "OwnerPointerCd"
        Private pvOwnerPointerCd As String
        Public Overridable Property fldOwnerPointerCd As String
            Get
                Return pvOwnerPointerCd
            End Get
            Set(value As String)
                pvOwnerPointerCd = value
                NotifyPropertyChanged("fldOwnerPointerCd")
            End Set
        End Property

#End Region

        ''' <summary>
        '''OwnerPointerId
        ''' </summary>
#Region "OwnerPointerId"
        Private pvOwnerPointerId As Int64
        Public Overridable Property fldOwnerPointerId As Int64
            Get
                Return pvOwnerPointerId
            End Get
            Set(value As Int64)
                pvOwnerPointerId = value
                NotifyPropertyChanged("fldOwnerPointerId")
            End Set
        End Property

#End Region

        ''' <summary>
        '''UID
        ''' </summary>
#Region "UID"
        ''' <summary>
        ''' Serialized with Guid.ToString in its hyphenated form, which the Guid string constructor
        ''' in Deserialize accepts.
        ''' </summary>
        Private pvUID As Guid
        Public Overridable Property fldUID As Guid
            Get
                Return pvUID
            End Get
            Set(value As Guid)
                pvUID = value
                NotifyPropertyChanged("fldUID")
            End Set
        End Property

#End Region

        ''' <summary>
        '''StateCd
        ''' </summary>
#Region "StateCd"
        Private pvStateCd As Int16
        Public Overridable Property fldStateCd As Int16
            Get
                Return pvStateCd
            End Get
            Set(value As Int16)
                pvStateCd = value
                NotifyPropertyChanged("fldStateCd")
            End Set
        End Property

#End Region

        ''' <summary>
        '''Remark
        ''' </summary>
#Region "Remark"
        Private pvRemark As String
        Public Overridable Property fldRemark As String
            Get
                Return pvRemark
            End Get
            Set(value As String)
                pvRemark = value
                NotifyPropertyChanged("fldRemark")
            End Set
        End Property

#End Region

        ''' <summary>
        '''ParamNumber
        ''' </summary>
#Region "ParamNumber"
        Private pvParamNumber As Int32
        Public Overridable Property fldParamNumber As Int32
            Get
                Return pvParamNumber
            End Get
            Set(value As Int32)
                pvParamNumber = value
                NotifyPropertyChanged("fldParamNumber")
            End Set
        End Property

#End Region

        ''' <summary>
        '''Dummy_200
        ''' </summary>
#Region "Dummy_200"
        Private pvDummy200 As String
        Public Overridable Property fldDummy200 As String
            Get
                Return pvDummy200
            End Get
            Set(value As String)
                pvDummy200 = value
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property

#End Region

#End Region

#Region "Constructor"

        Public Sub New()
            MyBase.New()
        End Sub

#End Region

#Region "Functions/Subs"

        ''' <summary>
        ''' Clear sets the string fields to empty strings and numbers to 0.
        ''' </summary>
        Public Overrides Sub Clear()
            fldSourceDomainUid = String.Empty
            fldSourcePointerTable = String.Empty
            fldSourcePointerCd = String.Empty
            fldSourcePointerId = Nothing
            fldOwnerDomainUid = String.Empty
            fldOwnerPointerTable = String.Empty
            fldOwnerPointerCd = String.Empty
            fldOwnerPointerId = Nothing
            ' Nothing gives the Guid its default value, and that default is what Serialize then
            ' writes for a cleared record.
            fldUID = Nothing
            fldStateCd = Nothing
            fldRemark = String.Empty
            fldParamNumber = Nothing
            fldDummy200 = String.Empty
        End Sub

        ''' <summary>
        ''' The CType succeeds only when this object's runtime type is TGLBUIDASExt or derives from
        ''' it; otherwise it throws InvalidCastException. String references are shared with the
        ''' original.
        ''' </summary>
        Public Overridable Function ShallowClone() As TGLBUIDASExt
            Return CType(Me.MemberwiseClone(), TGLBUIDASExt)
        End Function

        ''' <summary>
        ''' Copies the 13 declared properties one by one into a new TGLBUIDASExt. Strings are
        ''' immutable and the rest are value types, so the copy shares nothing changeable in these
        ''' fields. Unlike ShallowClone, it works from any runtime type.
        ''' </summary>
        Public Overridable Function DeepClone() As TGLBUIDASExt
            Dim tmp As New TGLBUIDASExt
            tmp.fldSourceDomainUid = fldSourceDomainUid
            tmp.fldSourcePointerTable = fldSourcePointerTable
            tmp.fldSourcePointerCd = fldSourcePointerCd
            tmp.fldSourcePointerId = fldSourcePointerId
            tmp.fldOwnerDomainUid = fldOwnerDomainUid
            tmp.fldOwnerPointerTable = fldOwnerPointerTable
            tmp.fldOwnerPointerCd = fldOwnerPointerCd
            tmp.fldOwnerPointerId = fldOwnerPointerId
            tmp.fldUID = fldUID
            tmp.fldStateCd = fldStateCd
            tmp.fldRemark = fldRemark
            tmp.fldParamNumber = fldParamNumber
            tmp.fldDummy200 = fldDummy200
            Return tmp
        End Function

        ''' <summary>
        ''' A Nothing string concatenates as empty, so it comes back from Deserialize as an empty
        ''' string. No escaping is done. A value containing "|@|", or "|#|" inside a collection,
        ''' adds extra segments and shifts every later field when the text is read back.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim tmp As String = String.Empty
            tmp = tmp & fldSourceDomainUid & "|@|"
            tmp = tmp & fldSourcePointerTable & "|@|"
            tmp = tmp & fldSourcePointerCd & "|@|"
            tmp = tmp & fldSourcePointerId.ToString & "|@|"
            tmp = tmp & fldOwnerDomainUid & "|@|"
            tmp = tmp & fldOwnerPointerTable & "|@|"
            tmp = tmp & fldOwnerPointerCd & "|@|"
            tmp = tmp & fldOwnerPointerId.ToString & "|@|"
            tmp = tmp & fldUID.ToString & "|@|"
            tmp = tmp & fldStateCd.ToString & "|@|"
            tmp = tmp & fldRemark & "|@|"
            tmp = tmp & fldParamNumber.ToString & "|@|"
            tmp = tmp & fldDummy200 & "|@|"
            ' Every field appends the 3-character separator, so removing from Length - 3 drops
            ' only the trailing one and leaves 12 separators for 13 fields. For example, with
            ' fldSourcePointerId set to 42, segment 3 of the result reads "42".
            tmp = tmp.Remove(tmp.Length - 3)
            Return tmp
        End Function

        ''' <summary>
        ''' Overwrites this object's properties in place and returns Me, so calls can be chained.
        ''' The input needs at least 13 segments; with fewer, indexing throws
        ''' IndexOutOfRangeException. Any segments after the 13th are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As TGLBUIDASBase
            Dim splitString As String() = Split(pString, "|@|")
            fldSourceDomainUid = splitString(0)
            fldSourcePointerTable = splitString(1)
            fldSourcePointerCd = splitString(2)
            ' CType on a string uses Visual Basic conversion, so a non-numeric or empty segment
            ' throws InvalidCastException.
            fldSourcePointerId = CType(splitString(3), Int64)
            fldOwnerDomainUid = splitString(4)
            fldOwnerPointerTable = splitString(5)
            fldOwnerPointerCd = splitString(6)
            fldOwnerPointerId = CType(splitString(7), Int64)
            ' New Guid(string) throws FormatException when segment 8 is not valid Guid text, and
            ' an empty segment counts as invalid.
            fldUID = New Guid(splitString(8))
            ' Segment 9 must fit in Int16. For example, "40000" raises OverflowException.
            fldStateCd = CType(splitString(9), Int16)
            fldRemark = splitString(10)
            fldParamNumber = CType(splitString(11), Int32)
            fldDummy200 = splitString(12)
            Return Me
        End Function


#End Region

    End Class
    <Serializable()>
    Public Class TGLBUIDASCollBase
        Inherits Collection(Of TGLBUIDASExt)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' A new list holding the same items, so adding or removing on either collection does not
        ''' show in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TGLBUIDASExt)
            ' The result is a TGLBUIDASCollExt returned as a Collection, so callers can cast it
            ' back to that type.
            Dim lColl As New TGLBUIDASCollExt
            For Each item As TGLBUIDASExt In Me
                lColl.Add(item)
            Next
            Return lColl
        End Function

        ''' <summary>
        ''' Builds a new TGLBUIDASCollExt in the same order, with each entry being that item's own
        ''' DeepClone. Changing an item's fields in one collection therefore leaves the other
        ''' collection untouched. A Nothing entry would throw NullReferenceException when DeepClone
        ''' is called on it.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TGLBUIDASExt)
            Dim tmp As New TGLBUIDASCollExt
            Dim tmpItem As TGLBUIDASExt
            For Each item As TGLBUIDASExt In Me
                tmpItem = New TGLBUIDASExt
                tmpItem = item.DeepClone
                tmp.Add(tmpItem)
            Next
            Return tmp
        End Function

        ''' <summary>
        ''' Items are joined with "|#|" in collection order, and an empty collection returns an
        ''' empty string. For example, two items that serialize to s1 and s2 give "s1|#|s2|#|",
        ''' which is trimmed to "s1|#|s2".
        ''' </summary>
        Public Function Serialize() As String
            Dim tmp As String = String.Empty
            Dim result As String = String.Empty
            For Each item As TGLBUIDASExt In Me
                tmp = item.Serialize
                result = result & tmp & "|#|"
            Next
            ' The length check keeps an empty result from being trimmed. Any non-empty result
            ' holds at least one item's 36 separator characters plus its trailing "|#|", so the
            ' check always passes when there are items.
            If result.Length > 3 Then result = result.Remove(result.Length - 3)
            Return result
        End Function

        ''' <summary>
        ''' Appends the parsed items to whatever the collection already holds; it does not clear
        ''' first. An empty string adds no item.
        ''' </summary>
        Public Function Deserialize(pString As String) As TGLBUIDASCollBase
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim splitString As String() = Split(pString, "|#|")
            Dim item As TGLBUIDASExt
            ' Text with no "|#|" yields a single segment and so a single item. A segment that
            ' fails to parse throws out of the loop, and the items parsed before it stay added.
            For Each currentString As String In splitString
                item = New TGLBUIDASExt
                item.Deserialize(currentString)
                Me.Add(item)
            Next
            Return Me
        End Function

    End Class


End Namespace
