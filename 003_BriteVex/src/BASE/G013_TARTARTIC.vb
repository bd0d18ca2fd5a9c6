' Defines the base classes for two record types and two collections of the first type, with
' property change notification raised through the inherited NotifyPropertyChanged. Each record
' converts to and from four forms: a text line with fields split by "|@|", a typed struct from the
' STRUCT namespace, a late-bound object, and a cloned copy. The collections serialize by joining
' each record's own Serialize output with "|#|", and they read back by splitting on "|#|" and
' handing each piece to a new record's Deserialize. Several methods cast Me or a clone to the
' matching Ext type, so they need the runtime object to be that type or derive from it.
Imports BriteVex.EXT

Namespace BASE

    ''' <summary>
    ''' The record base holds seventeen values in private fields, and the properties below are the
    ''' only way the code changes them. Clear, DeepClone, Deserialize and the fill methods all
    ''' assign through those properties, so each assignment raises a change notification.
    ''' </summary>
    <Serializable()> _
    Public Class TARTARTICBase
        Inherits WellaVan.GLBTypeBase

        Dim pvId As Int64
        Dim pvName As String
        Dim pvDescription1 As String
        Dim pvDescription2 As String
        Dim pvDescription3 As String
        Dim pvStateCd As String
        Dim pvDimCd As String
        Dim pvBarcode As String
        Dim pvFlagSet1 As Int16
        Dim pvFlagSet2 As Int16
        Dim pvFlagSet3 As Int16
        Dim pvFlagSet4 As Int16
        Dim pvFlagSet5 As Int16
        Dim pvGroupId As Int64
        Dim pvCreationDate As Date
        Dim pvLastUsedDate As Date
        Dim pvDummy184 As String

        Public Sub New()
            MyBase.New()
        End Sub


        ''' <summary>
        ''' Every setter in this class follows the same pattern: it stores the value, then raises
        ''' NotifyPropertyChanged with the property name as a literal string. It raises the
        ''' notification even when the new value equals the old one. If a property is renamed, its
        ''' string must be renamed with it, or listeners will receive a name that matches no
        ''' property.
        ''' </summary>
        Public Overridable Property fldId() As Int64
            Get
                Return pvId
            End Get
            Set(ByVal value As Int64)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        Public Overridable Property fldName() As String
            Get
                Return pvName
            End Get
            Set(ByVal value As String)
                pvName = value
                NotifyPropertyChanged("fldName")
            End Set
        End Property

        Public Overridable Property fldDescription1() As String
            Get
                Return pvDescription1
            End Get
            Set(ByVal value As String)
                pvDescription1 = value
                NotifyPropertyChanged("fldDescription1")
            End Set
        End Property

        Public Overridable Property fldDescription2() As String
            Get
                Return pvDescription2
            End Get
            Set(ByVal value As String)
                pvDescription2 = value
                NotifyPropertyChanged("fldDescription2")
            End Set
        End Property

        Public Overridable Property fldDescription3() As String
            Get
                Return pvDescription3
            End Get
            Set(ByVal value As String)
                pvDescription3 = value
                NotifyPropertyChanged("fldDescription3")
            End Set
        End Property

        Public Overridable Property fldStateCd() As String
            Get
                Return pvStateCd
            End Get
            Set(ByVal value As String)
                pvStateCd = value
                NotifyPropertyChanged("fldStateCd")
            End Set
        End Property

        Public Overridable Property fldDimCd() As String
            Get
                Return pvDimCd
            End Get
            Set(ByVal value As String)
                pvDimCd = value
                NotifyPropertyChanged("fldDimCd")
            End Set
        End Property

        Public Overridable Property fldBarcode() As String
            Get
                Return pvBarcode
            End Get
            Set(ByVal value As String)
                pvBarcode = value
                NotifyPropertyChanged("fldBarcode")
            End Set
        End Property

        ''' <summary>
        ''' The five flag values are Int16, so only -32768 to 32767 fit. When Deserialize or
        ''' FillTypeThrift supplies a larger number, the run-time conversion throws
        ''' OverflowException.
        ''' </summary>
        Public Overridable Property fldFlagSet1() As Int16
            Get
                Return pvFlagSet1
            End Get
            Set(ByVal value As Int16)
                pvFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Public Overridable Property fldFlagSet2() As Int16
            Get
                Return pvFlagSet2
            End Get
            Set(ByVal value As Int16)
                pvFlagSet2 = value
                NotifyPropertyChanged("fldFlagSet2")
            End Set
        End Property

        Public Overridable Property fldFlagSet3() As Int16
            Get
                Return pvFlagSet3
            End Get
            Set(ByVal value As Int16)
                pvFlagSet3 = value
                NotifyPropertyChanged("fldFlagSet3")
            End Set
        End Property

        Public Overridable Property fldFlagSet4() As Int16
            Get
                Return pvFlagSet4
            End Get
            Set(ByVal value As Int16)
                pvFlagSet4 = value
                NotifyPropertyChanged("fldFlagSet4")
            End Set
        End Property

        Public Overridable Property fldFlagSet5() As Int16
            Get
                Return pvFlagSet5
            End Get
            Set(ByVal value As Int16)
                pvFlagSet5 = value
                NotifyPropertyChanged("fldFlagSet5")
            End Set
        End Property

        Public Overridable Property fldGroupId() As Int64
            Get
                Return pvGroupId
            End Get
            Set(ByVal value As Int64)
                pvGroupId = value
                NotifyPropertyChanged("fldGroupId")
            End Set
        End Property

        ''' <summary>
        ''' The two date values are carried by DeepClone, Serialize, Deserialize and both Thrift
        ''' fill methods, but FillStruct and FillType do not carry them.
        ''' </summary>
        Public Overridable Property fldCreationDate() As Date
            Get
                Return pvCreationDate
            End Get
            Set(ByVal value As Date)
                pvCreationDate = value
                NotifyPropertyChanged("fldCreationDate")
            End Set
        End Property

        Public Overridable Property fldLastUsedDate() As Date
            Get
                Return pvLastUsedDate
            End Get
            Set(ByVal value As Date)
                pvLastUsedDate = value
                NotifyPropertyChanged("fldLastUsedDate")
            End Set
        End Property

        Public Overridable Property fldDummy184() As String
            Get
                Return pvDummy184
            End Get
            Set(ByVal value As String)
                pvDummy184 = value
                NotifyPropertyChanged("fldDummy184")
            End Set
        End Property

        ''' <summary>
        ''' Each field is reset through its property, so listeners receive seventeen notifications.
        ''' Strings become String.Empty rather than Nothing, numbers become 0, and CDate(Nothing)
        ''' gives the default Date value, midnight of 1 January 0001.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldId = 0
            Me.fldName = String.Empty
            Me.fldDescription1 = String.Empty
            Me.fldDescription2 = String.Empty
            Me.fldDescription3 = String.Empty
            Me.fldStateCd = String.Empty
            Me.fldDimCd = String.Empty
            Me.fldBarcode = String.Empty
            Me.fldFlagSet1 = 0
            Me.fldFlagSet2 = 0
            Me.fldFlagSet3 = 0
            Me.fldFlagSet4 = 0
            Me.fldFlagSet5 = 0
            Me.fldGroupId = 0
            Me.fldCreationDate = CDate(Nothing)
            Me.fldLastUsedDate = CDate(Nothing)
            Me.fldDummy184 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field value without running a constructor and without
        ''' raising notifications. The DirectCast throws InvalidCastException unless Me is a
        ''' TARTArticExt or one of its subtypes, so calling this on a plain TARTARTICBase fails.
        ''' </summary>
        Public Overridable Function ShallowClone() As TARTArticExt
            Return DirectCast(Me.MemberwiseClone, TARTArticExt)
        End Function

        ''' <summary>
        ''' Builds a new TARTArticExt with its parameterless constructor and copies each value
        ''' through the setters. The result is always exactly TARTArticExt, even when Me is a
        ''' further subtype, and fields that a subtype adds are not copied. Unlike ShallowClone, it
        ''' also works on a plain base instance. Every copied value is a number, a date or an
        ''' immutable string, so the copy shares nothing that can be changed in place.
        ''' </summary>
        Public Overridable Function DeepClone() As TARTArticExt
            Dim pRecord As New TARTArticExt
            pRecord.fldId = Me.fldId
            pRecord.fldName = Me.fldName
            pRecord.fldDescription1 = Me.fldDescription1
            pRecord.fldDescription2 = Me.fldDescription2
            pRecord.fldDescription3 = Me.fldDescription3
            pRecord.fldStateCd = Me.fldStateCd
            pRecord.fldDimCd = Me.fldDimCd
            pRecord.fldBarcode = Me.fldBarcode
            pRecord.fldFlagSet1 = Me.fldFlagSet1
            pRecord.fldFlagSet2 = Me.fldFlagSet2
            pRecord.fldFlagSet3 = Me.fldFlagSet3
            pRecord.fldFlagSet4 = Me.fldFlagSet4
            pRecord.fldFlagSet5 = Me.fldFlagSet5
            pRecord.fldGroupId = Me.fldGroupId
            pRecord.fldCreationDate = Me.fldCreationDate
            pRecord.fldLastUsedDate = Me.fldLastUsedDate
            pRecord.fldDummy184 = Me.fldDummy184
            Return pRecord
        End Function

        ''' <summary>
        ''' Writes 17 values in field order, separated by "|@|". A string field that is Nothing is
        ''' written as empty text. A value that itself contains "|@|" shifts every later field when
        ''' the text is read back.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim pReturn As String = String.Empty
            ' Numbers and dates are turned into text with ToString under the current culture.
            ' Deserialize converts them back under the culture in force at that time, so text
            ' written under one culture may fail to parse, or parse differently, under another.
            pReturn &= Me.fldId.ToString & "|@|"
            pReturn &= Me.fldName & "|@|"
            pReturn &= Me.fldDescription1 & "|@|"
            pReturn &= Me.fldDescription2 & "|@|"
            pReturn &= Me.fldDescription3 & "|@|"
            pReturn &= Me.fldStateCd & "|@|"
            pReturn &= Me.fldDimCd & "|@|"
            pReturn &= Me.fldBarcode & "|@|"
            pReturn &= Me.fldFlagSet1.ToString & "|@|"
            pReturn &= Me.fldFlagSet2.ToString & "|@|"
            pReturn &= Me.fldFlagSet3.ToString & "|@|"
            pReturn &= Me.fldFlagSet4.ToString & "|@|"
            pReturn &= Me.fldFlagSet5.ToString & "|@|"
            pReturn &= Me.fldGroupId.ToString & "|@|"
            ' A date written this way keeps only what the culture's default format shows, so
            ' fractions of a second do not survive a round trip through text.
            pReturn &= Me.fldCreationDate.ToString & "|@|"
            pReturn &= Me.fldLastUsedDate.ToString & "|@|"
            pReturn &= Me.fldDummy184 & "|@|"
            ' Removing the last three characters drops the trailing "|@|", which leaves 17 fields
            ' joined by 16 separators. For a record just reset by Clear, the text starts
            ' "0|@||@|", because the Id is "0" and the Name is empty.
            pReturn = pReturn.Remove(pReturn.Length - 3)
            Return pReturn
        End Function

        ''' <summary>
        ''' Splits the text on "|@|" and assigns the parts in the same order Serialize wrote them.
        ''' Text with fewer than 17 parts throws IndexOutOfRangeException, but only after the
        ''' earlier fields have already been overwritten, so the record is left partly updated.
        ''' Parts beyond the seventeenth are ignored. An empty string field comes back as
        ''' String.Empty, never Nothing.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTArticExt
            Dim pArray As String() = Split(pString, "|@|")
            ' Assigning a string to a number or date property converts it at run time. Text that
            ' is empty or not numeric, such as "" for the Id, throws InvalidCastException.
            fldId = pArray(0)
            fldName = pArray(1)
            fldDescription1 = pArray(2)
            fldDescription2 = pArray(3)
            fldDescription3 = pArray(4)
            fldStateCd = pArray(5)
            fldDimCd = pArray(6)
            fldBarcode = pArray(7)
            fldFlagSet1 = pArray(8)
            fldFlagSet2 = pArray(9)
            fldFlagSet3 = pArray(10)
            fldFlagSet4 = pArray(11)
            fldFlagSet5 = pArray(12)
            fldGroupId = pArray(13)
            fldCreationDate = pArray(14)
            fldLastUsedDate = pArray(15)
            fldDummy184 = pArray(16)
            ' The cast throws InvalidCastException unless Me is a TARTArticExt. When it succeeds,
            ' the caller receives this same instance, not a new one.
            Return DirectCast(Me, TARTArticExt)
        End Function

        ''' <summary>
        ''' Copies fifteen of the seventeen values into a new struct, leaving out the two dates. The
        ''' last value is stored under the struct member fldDummy192, so FillType has to read that
        ''' same member back to keep the two methods symmetric.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTARTICStruct
            Dim pTARTARTICStruct As New STRUCT.TARTARTICStruct
            With pTARTARTICStruct
                .fldId = Me.fldId
                .fldName = Me.fldName
                .fldDescription1 = Me.fldDescription1
                .fldDescription2 = Me.fldDescription2
                .fldDescription3 = Me.fldDescription3
                .fldStateCd = Me.fldStateCd
                .fldDimCd = Me.fldDimCd
                .fldBarcode = Me.fldBarcode
                .fldFlagSet1 = Me.fldFlagSet1
                .fldFlagSet2 = Me.fldFlagSet2
                .fldFlagSet3 = Me.fldFlagSet3
                .fldFlagSet4 = Me.fldFlagSet4
                .fldFlagSet5 = Me.fldFlagSet5
                .fldGroupId = Me.fldGroupId
                .fldDummy192 = Me.fldDummy184
            End With
            Return pTARTARTICStruct
        End Function

        ''' <summary>
        ''' The reverse of FillStruct. The two date values on Me are left as they were, so a record
        ''' filled from a struct keeps whatever dates it held before the call.
        ''' </summary>
        Public Sub FillType(pTARTARTICStruct As STRUCT.TARTARTICStruct)
            With pTARTARTICStruct
                Me.fldId = .fldId
                Me.fldName = .fldName
                Me.fldDescription1 = .fldDescription1
                Me.fldDescription2 = .fldDescription2
                Me.fldDescription3 = .fldDescription3
                Me.fldStateCd = .fldStateCd
                Me.fldDimCd = .fldDimCd
                Me.fldBarcode = .fldBarcode
                Me.fldFlagSet1 = .fldFlagSet1
                Me.fldFlagSet2 = .fldFlagSet2
                Me.fldFlagSet3 = .fldFlagSet3
                Me.fldFlagSet4 = .fldFlagSet4
                Me.fldFlagSet5 = .fldFlagSet5
                Me.fldGroupId = .fldGroupId
                Me.fldDummy184 = .fldDummy192
            End With
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so every member access here is late-bound and resolved by
        ''' name at run time. A target that lacks one of these seventeen members throws
        ''' MissingMemberException partway through the copy. This mapping carries both dates and
        ''' uses the name fldDummy184, unlike FillStruct.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTARTICStruct As Object)
            With pTARTARTICStruct
                .fldId = Me.fldId
                .fldName = Me.fldName
                .fldDescription1 = Me.fldDescription1
                .fldDescription2 = Me.fldDescription2
                .fldDescription3 = Me.fldDescription3
                .fldStateCd = Me.fldStateCd
                .fldDimCd = Me.fldDimCd
                .fldBarcode = Me.fldBarcode
                .fldFlagSet1 = Me.fldFlagSet1
                .fldFlagSet2 = Me.fldFlagSet2
                .fldFlagSet3 = Me.fldFlagSet3
                .fldFlagSet4 = Me.fldFlagSet4
                .fldFlagSet5 = Me.fldFlagSet5
                .fldGroupId = Me.fldGroupId
                .fldCreationDate = Me.fldCreationDate
                .fldLastUsedDate = Me.fldLastUsedDate
                .fldDummy184 = Me.fldDummy184
            End With
        End Sub

        ''' <summary>
        ''' Reads the seventeen members from a late-bound source and converts each one to the
        ''' property's type at run time. A value that cannot be converted throws, leaving the
        ''' properties assigned before it already changed.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTARTICStruct As Object)
            With pTARTARTICStruct
                fldId = .fldId
                fldName = .fldName
                fldDescription1 = .fldDescription1
                fldDescription2 = .fldDescription2
                fldDescription3 = .fldDescription3
                fldStateCd = .fldStateCd
                fldDimCd = .fldDimCd
                fldBarcode = .fldBarcode
                fldFlagSet1 = .fldFlagSet1
                fldFlagSet2 = .fldFlagSet2
                fldFlagSet3 = .fldFlagSet3
                fldFlagSet4 = .fldFlagSet4
                fldFlagSet5 = .fldFlagSet5
                fldGroupId = .fldGroupId
                fldCreationDate = .fldCreationDate
                fldLastUsedDate = .fldLastUsedDate
                fldDummy184 = .fldDummy184
            End With
        End Sub

    End Class

    ''' <summary>
    ''' A plain list of TARTArticExt records that adds cloning and a text form in which each
    ''' record's Serialize output is separated by "|#|".
    ''' </summary>
    <Serializable()> _
    Public Class TARTARTICCollBase
        Inherits Collections.ObjectModel.Collection(Of TARTArticExt)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The clone is a new collection holding the same records, so an Add on either does not
        ''' show up in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of TARTArticExt)
            Dim pTARTARTICColl As New TARTArticCollExt
            For Each pTARTARTIC As TARTArticExt In Me
                pTARTARTICColl.Add(pTARTARTIC)
            Next
            Return pTARTARTICColl
        End Function

        ''' <summary>
        ''' Copies each record through its own DeepClone, so editing a record in the clone does not
        ''' affect the original. The declared return type is the generic Collection, but the runtime
        ''' object is a TARTArticCollExt.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of TARTArticExt)
            Dim pTARTARTICColl As New TARTArticCollExt
            Dim pTARTARTICExt As TARTArticExt
            For Each pTARTARTIC As TARTArticExt In Me
                pTARTARTICExt = New TARTArticExt
                pTARTARTICExt = pTARTARTIC.DeepClone
                pTARTARTICColl.Add(pTARTARTICExt)
            Next
            Return pTARTARTICColl
        End Function

        ''' <summary>
        ''' Joins the records in list order, so records A and B become "A|#|B". A field containing
        ''' "|#|" would split its record in two when the text is read back.
        ''' </summary>
        Public Function Serialize() As String
            Dim pReturn As String = String.Empty
            Dim pTARTARTICString As String = String.Empty
            For Each pTARTARTIC As TARTArticExt In Me
                pTARTARTICString = pTARTARTIC.Serialize
                pReturn &= pTARTARTICString & "|#|"
            Next
            ' This guard only matters for an empty collection, which yields an empty string. Any
            ' single record already contains sixteen "|@|" separators, so its text is always
            ' longer than three characters.
            If pReturn.Length > 3 Then
                pReturn = pReturn.Remove(pReturn.Length - 3)
            End If
            Return pReturn
        End Function

        ''' <summary>
        ''' Adds the decoded records after any already in the list and does not clear them first.
        ''' The final cast throws InvalidCastException unless this collection is a TARTArticCollExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TARTArticCollExt
            ' An empty input, as written for an empty collection, adds no record.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pArray As String() = Split(pString, "|#|")
            Dim pTARTARTICExt As TARTArticExt
            For Each pStr As String In pArray
                pTARTARTICExt = New TARTArticExt
                pTARTARTICExt.Deserialize(pStr)
                Me.Add(pTARTARTICExt)
            Next
            Return DirectCast(Me, TARTArticCollExt)
        End Function

    End Class

    ''' <summary>
    ''' The same cloning and text form as the plain collection, built on ObservableCollection, so
    ''' each Add raises CollectionChanged. Deserializing n records therefore raises n separate add
    ''' notifications rather than one reset.
    ''' </summary>
    <Serializable()> _
    Public Class TARTARTICCollObsBase
        Inherits ObjectModel.ObservableCollection(Of TARTArticExt)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The clone has a list of its own holding the same records, as in the plain variant.
        ''' </summary>
        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTArticExt)
            Dim pTARTARTICColl As New TARTArticCollObsExt
            For Each pTARTARTIC As TARTArticExt In Me
                pTARTARTICColl.Add(pTARTARTIC)
            Next
            Return pTARTARTICColl
        End Function

        ''' <summary>
        ''' Each record is copied through its DeepClone, and the runtime object returned is a
        ''' TARTArticCollObsExt.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of TARTArticExt)
            Dim pTARTARTICColl As New TARTArticCollObsExt
            Dim pTARTARTICExt As TARTArticExt
            For Each pTARTARTIC As TARTArticExt In Me
                pTARTARTICExt = New TARTArticExt
                pTARTARTICExt = pTARTARTIC.DeepClone
                pTARTARTICColl.Add(pTARTARTICExt)
            Next
            Return pTARTARTICColl
        End Function

        ''' <summary>
        ''' The output format matches the plain collection exactly, so text written by one
        ''' collection type can be read by the other.
        ''' </summary>
        Public Function Serialize() As String
            Dim pReturn As String = String.Empty
            Dim pTARTARTICString As String = String.Empty
            For Each pTARTARTIC As TARTArticExt In Me
                pTARTARTICString = pTARTARTIC.Serialize
                pReturn &= pTARTARTICString & "|#|"
            Next
            If pReturn.Length > 3 Then
                pReturn = pReturn.Remove(pReturn.Length - 3)
            End If
            Return pReturn
        End Function

        ''' <summary>
        ''' Appends to the existing items without clearing them first, and the cast at the end needs
        ''' this instance to be a TARTArticCollObsExt.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TARTArticCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pArray As String() = Split(pString, "|#|")
            Dim pTARTARTICExt As TARTArticExt
            For Each pStr As String In pArray
                pTARTARTICExt = New TARTArticExt
                pTARTARTICExt.Deserialize(pStr)
                Me.Add(pTARTARTICExt)
            Next
            Return DirectCast(Me, TARTArticCollObsExt)
        End Function

    End Class


    ''' <summary>
    ''' A second record type with five string values and the same set of members as the first record
    ''' type. Because every value is a string, reading from text or a late-bound object cannot fail
    ''' on a type conversion.
    ''' </summary>
    <Serializable()> _
    Public Class TARTARTIHBase
        Inherits WellaVan.GLBTypeBase

        Dim pvParentPointerTable As String
        Dim pvParentPointerCd As String
        Dim pvPointerTable As String
        Dim pvPointerCd As String
        Dim pvDummy20 As String

        Public Sub New()
            MyBase.New()
        End Sub


        Public Overridable Property fldParentPointerTable() As String
            Get
                Return pvParentPointerTable
            End Get
            Set(ByVal value As String)
                pvParentPointerTable = value
                NotifyPropertyChanged("fldParentPointerTable")
            End Set
        End Property

        Public Overridable Property fldParentPointerCd() As String
            Get
                Return pvParentPointerCd
            End Get
            Set(ByVal value As String)
                pvParentPointerCd = value
                NotifyPropertyChanged("fldParentPointerCd")
            End Set
        End Property

        Public Overridable Property fldPointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(ByVal value As String)
                pvPointerTable = value
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Public Overridable Property fldPointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal value As String)
                pvPointerCd = value
                NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        Public Overridable Property fldDummy20() As String
            Get
                Return pvDummy20
            End Get
            Set(ByVal value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

        ''' <summary>
        ''' Every field is a string, and each is set to String.Empty.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldParentPointerTable = String.Empty
            Me.fldParentPointerCd = String.Empty
            Me.fldPointerTable = String.Empty
            Me.fldPointerCd = String.Empty
            Me.fldDummy20 = String.Empty
        End Sub

        ''' <summary>
        ''' The DirectCast throws InvalidCastException unless Me is a TARTArtihExt or a subtype. No
        ''' constructor runs and no notification is raised.
        ''' </summary>
        Public Overridable Function ShallowClone() As TARTArtihExt
            Return DirectCast(Me.MemberwiseClone, TARTArtihExt)
        End Function

        ''' <summary>
        ''' Always produces exactly a TARTArtihExt, copying the five values through the setters, so
        ''' the new record raises five notifications.
        ''' </summary>
        Public Overridable Function DeepClone() As TARTArtihExt
            Dim pRecord As New TARTArtihExt
            pRecord.fldParentPointerTable = Me.fldParentPointerTable
            pRecord.fldParentPointerCd = Me.fldParentPointerCd
            pRecord.fldPointerTable = Me.fldPointerTable
            pRecord.fldPointerCd = Me.fldPointerCd
            pRecord.fldDummy20 = Me.fldDummy20
            Return pRecord
        End Function

        ''' <summary>
        ''' A field that is Nothing is written as empty text. No field may contain "|@|".
        ''' </summary>
        Public Overridable Function Serialize() As String
            ' For the values "A", "B", "C", "D" and an empty fifth value, the text is
            ' "A|@|B|@|C|@|D|@|", which splits back into five parts with the last one empty. A
            ' record reset by Clear writes four separators and nothing else.
            Dim pReturn As String = String.Empty
            pReturn &= Me.fldParentPointerTable & "|@|"
            pReturn &= Me.fldParentPointerCd & "|@|"
            pReturn &= Me.fldPointerTable & "|@|"
            pReturn &= Me.fldPointerCd & "|@|"
            pReturn &= Me.fldDummy20 & "|@|"
            pReturn = pReturn.Remove(pReturn.Length - 3)
            Return pReturn
        End Function

        ''' <summary>
        ''' Text with fewer than five parts throws IndexOutOfRangeException after the earlier fields
        ''' are already assigned. Parts beyond the fifth are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTArtihExt
            Dim pArray As String() = Split(pString, "|@|")
            fldParentPointerTable = pArray(0)
            fldParentPointerCd = pArray(1)
            fldPointerTable = pArray(2)
            fldPointerCd = pArray(3)
            fldDummy20 = pArray(4)
            Return DirectCast(Me, TARTArtihExt)
        End Function

        ''' <summary>
        ''' Unlike the first record type's FillStruct, this copies all five values, and every struct
        ''' member has the same name as its property.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTARTIHStruct
            Dim pTARTARTIHStruct As New STRUCT.TARTARTIHStruct
            With pTARTARTIHStruct
                .fldParentPointerTable = Me.fldParentPointerTable
                .fldParentPointerCd = Me.fldParentPointerCd
                .fldPointerTable = Me.fldPointerTable
                .fldPointerCd = Me.fldPointerCd
                .fldDummy20 = Me.fldDummy20
            End With
            Return pTARTARTIHStruct
        End Function

        Public Sub FillType(pTARTARTIHStruct As STRUCT.TARTARTIHStruct)
            With pTARTARTIHStruct
                Me.fldParentPointerTable = .fldParentPointerTable
                Me.fldParentPointerCd = .fldParentPointerCd
                Me.fldPointerTable = .fldPointerTable
                Me.fldPointerCd = .fldPointerCd
                Me.fldDummy20 = .fldDummy20
            End With
        End Sub

        ''' <summary>
        ''' The copy is late-bound by member name, so a target without one of the five members
        ''' throws MissingMemberException, leaving the members assigned before it already changed.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTARTIHStruct As Object)
            With pTARTARTIHStruct
                .fldParentPointerTable = Me.fldParentPointerTable
                .fldParentPointerCd = Me.fldParentPointerCd
                .fldPointerTable = Me.fldPointerTable
                .fldPointerCd = Me.fldPointerCd
                .fldDummy20 = Me.fldDummy20
            End With
        End Sub

        ''' <summary>
        ''' Reads the five members by name at run time and assigns them through the setters, so each
        ''' one raises a notification.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTARTIHStruct As Object)
            With pTARTARTIHStruct
                fldParentPointerTable = .fldParentPointerTable
                fldParentPointerCd = .fldParentPointerCd
                fldPointerTable = .fldPointerTable
                fldPointerCd = .fldPointerCd
                fldDummy20 = .fldDummy20
            End With
        End Sub

    End Class

End Namespace
