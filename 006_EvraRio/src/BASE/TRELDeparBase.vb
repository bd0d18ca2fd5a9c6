' Holds one record of sixteen values (a Long key and fifteen strings) with change notification,
' plus two list types for it, and converts the record among several forms. The record class copies
' its values to and from a structure type, to and from late-bound objects with the same member
' names, into a copy of itself, and to and from text with fields joined by "|@|". The two list
' classes, one a plain Collection and one an ObservableCollection, repeat the same clone and text
' methods over their items, joining item texts with "|#|" and calling each item's own Serialize
' and Deserialize. The clone and Deserialize methods build or cast to the derived TRELDeparExt,
' TRELDeparCollExt and TRELDeparCollObsExt types, so they work only on instances that are those
' derived types.
Imports System.Collections.ObjectModel
Imports EvraRio.EXT
Imports NorvaTo
Imports WellaVan
Imports EvraRio.STRUCT
Imports LyPAR_TYPES
Imports LyGLB

Namespace BASE
    ''' <summary>
    ''' Each property setter stores its value and then calls NotifyPropertyChanged with its own
    ''' property name. Any bulk method below that assigns through the properties (Clear,
    ''' Deserialize, FillType, FillTypeThrift, and DeepClone on the new copy) therefore raises one
    ''' notification per field, sixteen in all.
    ''' </summary>
    <Serializable()>
    Public Class TRELDEPARBase
        Inherits GLBTypeBase

        ''' <summary>
        ''' Backing fields for the matching fld properties. Every method here except ShallowClone
        ''' reads and writes them only through those properties.
        ''' </summary>
        Private pvId As Long
        Private pvStateCd As String
        Private pvLanguageCd As String
        Private pvName As String
        Private pvDescription As String
        Private pvComment As String
        Private pvCountryIsoCd As String
        Private pvState As String
        Private pvPostalCode As String
        Private pvCityName As String
        Private pvPostBox As String
        Private pvAddressLine1 As String
        Private pvAddressLine2 As String
        Private pvAddressLine3 As String
        Private pvCostCentre As String
        Private pvDummy200 As String

        Public Sub New()
            MyBase.New()

        End Sub

        ''' <summary>
        ''' No setter checks for equality, so assigning the current value still raises a
        ''' notification. Because the properties are Overridable, a derived class can replace any of
        ''' them, and the bulk methods in this class then call the derived version.
        ''' </summary>
        Public Overridable Property fldId() As Long
            Get
                Return pvId
            End Get
            Set(ByVal value As Long)
                pvId = value
                NotifyPropertyChanged("fldId")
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

        Public Overridable Property fldLanguageCd() As String
            Get
                Return pvLanguageCd
            End Get
            Set(ByVal value As String)
                pvLanguageCd = value
                NotifyPropertyChanged("fldLanguageCd")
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

        Public Overridable Property fldDescription() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal value As String)
                pvDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        Public Overridable Property fldComment() As String
            Get
                Return pvComment
            End Get
            Set(ByVal value As String)
                pvComment = value
                NotifyPropertyChanged("fldComment")
            End Set
        End Property

        Public Overridable Property fldCountryIsoCd() As String
            Get
                Return pvCountryIsoCd
            End Get
            Set(ByVal value As String)
                pvCountryIsoCd = value
                NotifyPropertyChanged("fldCountryIsoCd")
            End Set
        End Property

        Public Overridable Property fldState() As String
            Get
                Return pvState
            End Get
            Set(ByVal value As String)
                pvState = value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Overridable Property fldPostalCode() As String
            Get
                Return pvPostalCode
            End Get
            Set(ByVal value As String)
                pvPostalCode = value
                NotifyPropertyChanged("fldPostalCode")
            End Set
        End Property

        Public Overridable Property fldCityName() As String
            Get
                Return pvCityName
            End Get
            Set(ByVal value As String)
                pvCityName = value
                NotifyPropertyChanged("fldCityName")
            End Set
        End Property

        Public Overridable Property fldPostBox() As String
            Get
                Return pvPostBox
            End Get
            Set(ByVal value As String)
                pvPostBox = value
                NotifyPropertyChanged("fldPostBox")
            End Set
        End Property

        Public Overridable Property fldAddressLine1() As String
            Get
                Return pvAddressLine1
            End Get
            Set(ByVal value As String)
                pvAddressLine1 = value
                NotifyPropertyChanged("fldAddressLine1")
            End Set
        End Property

        Public Overridable Property fldAddressLine2() As String
            Get
                Return pvAddressLine2
            End Get
            Set(ByVal value As String)
                pvAddressLine2 = value
                NotifyPropertyChanged("fldAddressLine2")
            End Set
        End Property

        Public Overridable Property fldAddressLine3() As String
            Get
                Return pvAddressLine3
            End Get
            Set(ByVal value As String)
                pvAddressLine3 = value
                NotifyPropertyChanged("fldAddressLine3")
            End Set
        End Property

        Public Overridable Property fldCostCentre() As String
            Get
                Return pvCostCentre
            End Get
            Set(ByVal value As String)
                pvCostCentre = value
                NotifyPropertyChanged("fldCostCentre")
            End Set
        End Property

        Public Overridable Property fldDummy200() As String
            Get
                Return pvDummy200
            End Get
            Set(ByVal value As String)
                pvDummy200 = value
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property

        ''' <summary>
        ''' Resets through the properties, so each of the sixteen setters calls
        ''' NotifyPropertyChanged. Strings become empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldStateCd = String.Empty
            fldLanguageCd = String.Empty
            fldName = String.Empty
            fldDescription = String.Empty
            fldComment = String.Empty
            fldCountryIsoCd = String.Empty
            fldState = String.Empty
            fldPostalCode = String.Empty
            fldCityName = String.Empty
            fldPostBox = String.Empty
            fldAddressLine1 = String.Empty
            fldAddressLine2 = String.Empty
            fldAddressLine3 = String.Empty
            fldCostCentre = String.Empty
            fldDummy200 = String.Empty
        End Sub


        ''' <summary>
        ''' MemberwiseClone copies every field, including any inherited from GLBTypeBase, and any
        ''' reference-type fields are shared with the original. The cast succeeds only if this
        ''' instance is a TRELDeparExt or derives from it; otherwise it throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As TRELDeparExt
            Return CType(Me.MemberwiseClone(), TRELDeparExt)
        End Function

        ''' <summary>
        ''' Builds a fresh TRELDeparExt and sets only these sixteen properties, so inherited state
        ''' is not carried over, unlike ShallowClone. Each assignment raises a notification on the
        ''' new object, not on this one.
        ''' </summary>
        Public Overridable Function DeepClone() As TRELDeparExt
            Dim lvRetval As TRELDeparExt
            lvRetval = New TRELDeparExt
            lvRetval.fldId = fldId
            lvRetval.fldStateCd = fldStateCd
            lvRetval.fldLanguageCd = fldLanguageCd
            lvRetval.fldName = fldName
            lvRetval.fldDescription = fldDescription
            lvRetval.fldComment = fldComment
            lvRetval.fldCountryIsoCd = fldCountryIsoCd
            lvRetval.fldState = fldState
            lvRetval.fldPostalCode = fldPostalCode
            lvRetval.fldCityName = fldCityName
            lvRetval.fldPostBox = fldPostBox
            lvRetval.fldAddressLine1 = fldAddressLine1
            lvRetval.fldAddressLine2 = fldAddressLine2
            lvRetval.fldAddressLine3 = fldAddressLine3
            lvRetval.fldCostCentre = fldCostCentre
            lvRetval.fldDummy200 = fldDummy200
            Return lvRetval
        End Function

        ''' <summary>
        ''' Writes the sixteen fields in a fixed order joined by "|@|". Deserialize reads them back
        ''' by position, so the order here and the indexes there must change together. A string
        ''' field that is Nothing is written as empty. A value that itself contains "|@|" splits into
        ''' extra parts and shifts every later field.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lvRetval As String = String.Empty
            'Standalone Serializer
            lvRetval &= fldId.ToString & "|@|"
            lvRetval &= fldStateCd & "|@|"
            lvRetval &= fldLanguageCd & "|@|"
            lvRetval &= fldName & "|@|"
            lvRetval &= fldDescription & "|@|"
            lvRetval &= fldComment & "|@|"
            lvRetval &= fldCountryIsoCd & "|@|"
            lvRetval &= fldState & "|@|"
            lvRetval &= fldPostalCode & "|@|"
            lvRetval &= fldCityName & "|@|"
            lvRetval &= fldPostBox & "|@|"
            lvRetval &= fldAddressLine1 & "|@|"
            lvRetval &= fldAddressLine2 & "|@|"
            lvRetval &= fldAddressLine3 & "|@|"
            lvRetval &= fldCostCentre & "|@|"
            lvRetval &= fldDummy200 & "|@|"
            ' Removes the trailing three-character separator. With sixteen fields, fifteen
            ' separators remain. For example, fldId 7 with every string empty gives "7" followed
            ' by fifteen "|@|", 46 characters in all.
            lvRetval = lvRetval.Remove(lvRetval.Length - 3)
            Return lvRetval
        End Function

        Public Overridable Function Deserialize(pString As String) As TRELDeparExt
            ' Split returns as many parts as the separators allow. Fewer than sixteen parts causes
            ' an IndexOutOfRangeException partway through, after the earlier fields have already
            ' been assigned. Parts beyond index 15 are ignored.
            Dim lvTmp() As String = Split(pString, "|@|")
            'Standalone Serializer
            fldId = CLng(lvTmp(0))
            fldStateCd = lvTmp(1)
            fldLanguageCd = lvTmp(2)
            fldName = lvTmp(3)
            fldDescription = lvTmp(4)
            fldComment = lvTmp(5)
            fldCountryIsoCd = lvTmp(6)
            fldState = lvTmp(7)
            fldPostalCode = lvTmp(8)
            fldCityName = lvTmp(9)
            fldPostBox = lvTmp(10)
            fldAddressLine1 = lvTmp(11)
            fldAddressLine2 = lvTmp(12)
            fldAddressLine3 = lvTmp(13)
            fldCostCentre = lvTmp(14)
            fldDummy200 = lvTmp(15)
            ' Returns this same instance, now overwritten, not a new one. Callers can chain the
            ' call or ignore the result.
            Return CType(CObj(Me), TRELDeparExt)
        End Function

        ''' <summary>
        ''' Copies the sixteen values into a new TRELDEPARStruct by name, in the same order as
        ''' Serialize. A new field must be added here, in FillType and in both Thrift methods, or it
        ''' will silently drop out of these conversions.
        ''' </summary>
        Public Function FillStruct() As TRELDEPARStruct
            Dim lvRetval As New TRELDEPARStruct
            lvRetval.fldId = fldId
            lvRetval.fldStateCd = fldStateCd
            lvRetval.fldLanguageCd = fldLanguageCd
            lvRetval.fldName = fldName
            lvRetval.fldDescription = fldDescription
            lvRetval.fldComment = fldComment
            lvRetval.fldCountryIsoCd = fldCountryIsoCd
            lvRetval.fldState = fldState
            lvRetval.fldPostalCode = fldPostalCode
            lvRetval.fldCityName = fldCityName
            lvRetval.fldPostBox = fldPostBox
            lvRetval.fldAddressLine1 = fldAddressLine1
            lvRetval.fldAddressLine2 = fldAddressLine2
            lvRetval.fldAddressLine3 = fldAddressLine3
            lvRetval.fldCostCentre = fldCostCentre
            lvRetval.fldDummy200 = fldDummy200
            Return lvRetval
        End Function

        ''' <summary>
        ''' Reverse of FillStruct: overwrites all sixteen properties from the given structure,
        ''' raising a notification for each one.
        ''' </summary>
        Public Sub FillType(pTRELDEPARStruct As TRELDEPARStruct)
            fldId = pTRELDEPARStruct.fldId
            fldStateCd = pTRELDEPARStruct.fldStateCd
            fldLanguageCd = pTRELDEPARStruct.fldLanguageCd
            fldName = pTRELDEPARStruct.fldName
            fldDescription = pTRELDEPARStruct.fldDescription
            fldComment = pTRELDEPARStruct.fldComment
            fldCountryIsoCd = pTRELDEPARStruct.fldCountryIsoCd
            fldState = pTRELDEPARStruct.fldState
            fldPostalCode = pTRELDEPARStruct.fldPostalCode
            fldCityName = pTRELDEPARStruct.fldCityName
            fldPostBox = pTRELDEPARStruct.fldPostBox
            fldAddressLine1 = pTRELDEPARStruct.fldAddressLine1
            fldAddressLine2 = pTRELDEPARStruct.fldAddressLine2
            fldAddressLine3 = pTRELDEPARStruct.fldAddressLine3
            fldCostCentre = pTRELDEPARStruct.fldCostCentre
            fldDummy200 = pTRELDEPARStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so each member assignment is resolved by name at run time
        ''' through late binding. Any object exposing writable members with these sixteen names will
        ''' work. A missing or misspelled member throws MissingMemberException at run time, not at
        ''' compile time. When that happens, the members assigned before it keep their new values.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELDEPARStruct As Object)
            pTRELDEPARStruct.fldId = fldId
            pTRELDEPARStruct.fldStateCd = fldStateCd
            pTRELDEPARStruct.fldLanguageCd = fldLanguageCd
            pTRELDEPARStruct.fldName = fldName
            pTRELDEPARStruct.fldDescription = fldDescription
            pTRELDEPARStruct.fldComment = fldComment
            pTRELDEPARStruct.fldCountryIsoCd = fldCountryIsoCd
            pTRELDEPARStruct.fldState = fldState
            pTRELDEPARStruct.fldPostalCode = fldPostalCode
            pTRELDEPARStruct.fldCityName = fldCityName
            pTRELDEPARStruct.fldPostBox = fldPostBox
            pTRELDEPARStruct.fldAddressLine1 = fldAddressLine1
            pTRELDEPARStruct.fldAddressLine2 = fldAddressLine2
            pTRELDEPARStruct.fldAddressLine3 = fldAddressLine3
            pTRELDEPARStruct.fldCostCentre = fldCostCentre
            pTRELDEPARStruct.fldDummy200 = fldDummy200
        End Sub

        ''' <summary>
        ''' Also late-bound. CLng and CStr convert whatever the source members hold, so a numeric
        ''' string or an Integer id still loads. A value that cannot be converted throws
        ''' InvalidCastException, leaving the earlier properties already set.
        ''' </summary>
        Public Sub FillTypeThrift(pTRELDEPARStruct As Object)
            fldId = CLng(pTRELDEPARStruct.fldId)
            fldStateCd = CStr(pTRELDEPARStruct.fldStateCd)
            fldLanguageCd = CStr(pTRELDEPARStruct.fldLanguageCd)
            fldName = CStr(pTRELDEPARStruct.fldName)
            fldDescription = CStr(pTRELDEPARStruct.fldDescription)
            fldComment = CStr(pTRELDEPARStruct.fldComment)
            fldCountryIsoCd = CStr(pTRELDEPARStruct.fldCountryIsoCd)
            fldState = CStr(pTRELDEPARStruct.fldState)
            fldPostalCode = CStr(pTRELDEPARStruct.fldPostalCode)
            fldCityName = CStr(pTRELDEPARStruct.fldCityName)
            fldPostBox = CStr(pTRELDEPARStruct.fldPostBox)
            fldAddressLine1 = CStr(pTRELDEPARStruct.fldAddressLine1)
            fldAddressLine2 = CStr(pTRELDEPARStruct.fldAddressLine2)
            fldAddressLine3 = CStr(pTRELDEPARStruct.fldAddressLine3)
            fldCostCentre = CStr(pTRELDEPARStruct.fldCostCentre)
            fldDummy200 = CStr(pTRELDEPARStruct.fldDummy200)
        End Sub

    End Class

    ''' <summary>
    ''' List of records with whole-list cloning and a text form where item texts from
    ''' TRELDeparExt.Serialize are joined by "|#|". The methods create or cast to TRELDeparCollExt.
    ''' </summary>
    <Serializable()>
    Public Class TRELDEPARCollBase
        Inherits Collection(Of TRELDeparExt)

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The clone is a new collection holding the same items: adding or removing through either
        ''' does not show in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TRELDeparExt)
            Dim lvRetval As New TRELDeparCollExt
            For Each lvItem As TRELDeparExt In Me
                lvRetval.Add(lvItem)
            Next
            Return lvRetval
        End Function

        ''' <summary>
        ''' Each item is replaced by its own DeepClone, so editing a property on a cloned item does
        ''' not change the original item. Inherited state of each item is not copied, as explained
        ''' on TRELDEPARBase.DeepClone.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TRELDeparExt)
            Dim lvRetval As TRELDeparCollExt
            lvRetval = New TRELDeparCollExt

            For Each lvItem As TRELDeparExt In Me
                Dim lvClone As New TRELDeparExt
                lvClone = lvItem.DeepClone()
                lvRetval.Add(lvClone)
            Next

            Return lvRetval
        End Function

        ''' <summary>
        ''' Concatenates each item's text followed by "|#|", in list order. Two items A and B give
        ''' "A|#|B". An item field that itself contains "|#|" would split that item into two parts
        ''' when the text is read back.
        ''' </summary>
        Public Function Serialize() As String
            Dim lvRetval As String = String.Empty
            Dim lvTmpVal As String = String.Empty
            For Each lvItem As TRELDeparExt In Me
                lvTmpVal = lvItem.Serialize()
                lvRetval &= lvTmpVal & "|#|"
            Next
            ' Removes the final separator. An empty list leaves the empty string, which the guard
            ' keeps from being cut. A single item's text is at least 46 characters (fifteen "|@|"
            ' plus the id digits), so any non-empty list always passes the check.
            If lvRetval.Length > 3 Then lvRetval = lvRetval.Remove(lvRetval.Length - 3)
            Return lvRetval
        End Function

        ''' <summary>
        ''' Adds to whatever is already in the collection; it does not clear first. An empty string,
        ''' an empty collection's text, adds no items.
        ''' </summary>
        Public Function Deserialize(pString As String) As TRELDeparCollExt
            ' Nothing is treated the same way as an empty string. Without this check, Split would
            ' return one empty part, and the item's Deserialize would then throw on CLng of that
            ' part.
            If String.IsNullOrEmpty(pString) Then Return CType(CObj(Me), TRELDeparCollExt)
            Dim lvTmpItems() As String = Split(pString, "|#|")
            Dim lvItem As TRELDeparExt
            ' Each "|#|" part becomes a new TRELDeparExt, which is filled and then appended. If
            ' one part is malformed, the exception stops the loop, and the items added before it
            ' stay in the list.
            For Each lvTmpItem As String In lvTmpItems
                lvItem = New TRELDeparExt
                lvItem.Deserialize(lvTmpItem)
                Me.Add(lvItem)
            Next
            Return CType(CObj(Me), TRELDeparCollExt)
        End Function
    End Class

    ''' <summary>
    ''' The same members as TRELDEPARCollBase, but on an ObservableCollection. Every Add here raises
    ''' CollectionChanged, so adding n items raises n separate notifications.
    ''' </summary>
    <Serializable()>
    Public Class TRELDEPARCollObsBase
        Inherits ObservableCollection(Of TRELDeparExt)


        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' The clone is a new collection holding the same items, as in
        ''' TRELDEPARCollBase.ShallowClone, and it has none of this collection's handlers.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TRELDeparExt)
            Dim lvRetval As New TRELDeparCollObsExt
            For Each lvItem As TRELDeparExt In Me
                lvRetval.Add(lvItem)
            Next
            Return lvRetval
        End Function

        ''' <summary>
        ''' Fills the new collection before returning it. No handler can be attached to it yet, so
        ''' these Adds notify no one. Each item is a DeepClone and does not share its properties
        ''' with the original item.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TRELDeparExt)
            Dim lvRetval As TRELDeparCollObsExt
            lvRetval = New TRELDeparCollObsExt

            For Each lvItem As TRELDeparExt In Me
                Dim lvClone As New TRELDeparExt
                lvClone = lvItem.DeepClone()
                lvRetval.Add(lvClone)
            Next

            Return lvRetval
        End Function

        ''' <summary>
        ''' Produces the same text as TRELDEPARCollBase.Serialize, so text written by either list
        ''' type can be read back by the other.
        ''' </summary>
        Public Function Serialize() As String
            Dim lvRetval As String = String.Empty
            Dim lvTmpVal As String = String.Empty
            For Each lvItem As TRELDeparExt In Me
                lvTmpVal = lvItem.Serialize()
                lvRetval &= lvTmpVal & "|#|"
            Next
            If lvRetval.Length > 3 Then lvRetval = lvRetval.Remove(lvRetval.Length - 3)
            Return lvRetval
        End Function

        ''' <summary>
        ''' Appends to the existing items without clearing first. Nothing or an empty string adds no
        ''' items, and this instance is returned cast to TRELDeparCollObsExt.
        ''' </summary>
        Public Function Deserialize(pString As String) As TRELDeparCollObsExt
            If String.IsNullOrEmpty(pString) Then Return CType(CObj(Me), TRELDeparCollObsExt)
            Dim lvTmpItems() As String = Split(pString, "|#|")
            Dim lvItem As TRELDeparExt
            For Each lvTmpItem As String In lvTmpItems
                lvItem = New TRELDeparExt
                lvItem.Deserialize(lvTmpItem)
                ' Each Add raises CollectionChanged immediately, so handlers run once per item
                ' while the loop is still in progress and may see a partly loaded list.
                Me.Add(lvItem)
            Next
            Return CType(CObj(Me), TRELDeparCollObsExt)
        End Function
    End Class

End Namespace
