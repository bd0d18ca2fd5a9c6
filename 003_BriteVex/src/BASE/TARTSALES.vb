' Holds one sales record of seven fields, plus the two collection types that carry lists of such
' records. Every setter stores its value and then calls NotifyPropertyChanged with its own
' property name, so Clear, DeepClone, Deserialize and FillType each raise one notification per
' field. Records and lists round-trip through a delimited text form: a record joins its fields
' with "|@|", a list joins record texts with "|#|", and each Deserialize splits them in the same
' order. The Fill methods copy the same seven fields to and from a TARTSALESStruct, either typed
' or late-bound through Object.
Imports WellaVan

Namespace BASE

#Region "TARTSALESBase"
''' <summary>
''' ShallowClone and Deserialize cast Me to EXT.TARTSALESExt, so on a plain TARTSALESBase instance
''' they throw InvalidCastException.
''' </summary>
<Serializable()>
Public Class TARTSALESBase
    Inherits GLBTypeBase

#Region "Fields"

    ''' <summary>
    ''' The backing fields are read and written only through the fld properties elsewhere in this
    ''' class, so every change made here raises a notification.
    ''' </summary>
    Private pvRegionCode As String
    Private pvArticleName As String
    Private pvSalesPrice As Decimal
    Private pvOrderQuantity As Decimal
    ''' <summary>
    ''' Left unset, this holds Date.MinValue, the same value Clear writes.
    ''' </summary>
    Private pvLastUpdatedDate As Date
    Private pvCurrencyCd As String
    Private pvDummy17 As String

#End Region

#Region "Properties"

    Public Overridable Property fldRegionCode() As String
        Get
            Return pvRegionCode
        End Get
        Set(ByVal value As String)
            pvRegionCode = value
            ' Notification follows the store, so a handler already reads the new value; with no
            ' equality check, assigning the same value still notifies.
            NotifyPropertyChanged("fldRegionCode")
        End Set
    End Property

    Public Overridable Property fldArticleName() As String
        Get
            Return pvArticleName
        End Get
        Set(ByVal value As String)
            pvArticleName = value
            NotifyPropertyChanged("fldArticleName")
        End Set
    End Property

    Public Overridable Property fldSalesPrice() As Decimal
        Get
            Return pvSalesPrice
        End Get
        Set(ByVal value As Decimal)
            pvSalesPrice = value
            NotifyPropertyChanged("fldSalesPrice")
        End Set
    End Property

    Public Overridable Property fldOrderQuantity() As Decimal
        Get
            Return pvOrderQuantity
        End Get
        Set(ByVal value As Decimal)
            pvOrderQuantity = value
            NotifyPropertyChanged("fldOrderQuantity")
        End Set
    End Property

    Public Overridable Property fldLastUpdatedDate() As Date
        Get
            Return pvLastUpdatedDate
        End Get
        Set(ByVal value As Date)
            pvLastUpdatedDate = value
            NotifyPropertyChanged("fldLastUpdatedDate")
        End Set
    End Property

    Public Overridable Property fldCurrencyCd() As String
        Get
            Return pvCurrencyCd
        End Get
        Set(ByVal value As String)
            pvCurrencyCd = value
            NotifyPropertyChanged("fldCurrencyCd")
        End Set
    End Property

    Public Overridable Property fldDummy17() As String
        Get
            Return pvDummy17
        End Get
        Set(ByVal value As String)
            pvDummy17 = value
            NotifyPropertyChanged("fldDummy17")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Resets through the setters rather than the fields, so seven notifications fire; strings
    ''' become empty rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        fldRegionCode = String.Empty
        fldArticleName = String.Empty
        fldSalesPrice = 0.0
        fldOrderQuantity = 0.0
        fldLastUpdatedDate = Date.MinValue
        fldCurrencyCd = String.Empty
        fldDummy17 = String.Empty
    End Sub

#Region "Clone Methods"
    ''' <summary>
    ''' MemberwiseClone copies the fields in one step without running any setter, so unlike
    ''' DeepClone the copy raises no notifications.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TARTSALESExt
        Return CType(Me.MemberwiseClone, EXT.TARTSALESExt)
    End Function

    ''' <summary>
    ''' Builds a fresh TARTSALESExt and copies the seven fields through its setters, so only these
    ''' fields carry over and each raises a notification on the new object.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TARTSALESExt
        Dim rTARTSALESExt As New EXT.TARTSALESExt
        With rTARTSALESExt
            .fldRegionCode = Me.fldRegionCode
            .fldArticleName = Me.fldArticleName
            .fldSalesPrice = Me.fldSalesPrice
            .fldOrderQuantity = Me.fldOrderQuantity
            .fldLastUpdatedDate = Me.fldLastUpdatedDate
            .fldCurrencyCd = Me.fldCurrencyCd
            .fldDummy17 = Me.fldDummy17
        End With
        Return rTARTSALESExt
    End Function
#End Region

#Region "Serialize Methods"
    ''' <summary>
    ''' Decimal and Date are written with ToString under the current culture, so Deserialize must
    ''' run under the same culture to read them back. For "EU", "Tart", price 1.5 and quantity 2
    ''' (with "." as the decimal mark), a date, "EUR" and an empty fldDummy17, the result is
    ''' "EU|@|Tart|@|1.5|@|2|@|&lt;date&gt;|@|EUR|@|", where the trailing delimiter marks the empty
    ''' last field.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim rString As String = String.Empty
        ' A string field that is Nothing is written as empty text.
        rString += Me.fldRegionCode & "|@|"
        rString += Me.fldArticleName & "|@|"
        rString += Me.fldSalesPrice.ToString & "|@|"
        rString += Me.fldOrderQuantity.ToString & "|@|"
        rString += Me.fldLastUpdatedDate.ToString & "|@|"
        rString += Me.fldCurrencyCd & "|@|"
        rString += Me.fldDummy17 & "|@|"
        ' Cuts only the final "|@|"; six delimiters stay, so the text always splits back into
        ' seven parts.
        rString = rString.Remove(rString.Length - 3)
        Return rString
    End Function

    ''' <summary>
    ''' Fills this instance in place and returns it. Fewer than seven parts throws
    ''' IndexOutOfRangeException after the earlier fields are already set, and field text containing
    ''' "|@|" shifts every later field.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTSALESExt
        Dim rParts() As String = Split(pString, "|@|")
        Me.fldRegionCode = rParts(0)
        Me.fldArticleName = rParts(1)
        ' Converts the text implicitly under the current culture; an empty or non-numeric part
        ' throws InvalidCastException.
        Me.fldSalesPrice = rParts(2)
        Me.fldOrderQuantity = rParts(3)
        ' A date string that the current culture cannot parse throws InvalidCastException at this
        ' field.
        Me.fldLastUpdatedDate = rParts(4)
        Me.fldCurrencyCd = rParts(5)
        Me.fldDummy17 = rParts(6)
        Return CType(Me, EXT.TARTSALESExt)
    End Function
#End Region

    ''' <summary>
    ''' Copies the seven fields into a new struct; FillType is the reverse and runs through the
    ''' setters.
    ''' </summary>
    Public Function FillStruct() As BriteVex.STRUCT.TARTSALESStruct
        Dim mSTRUCT As New BriteVex.STRUCT.TARTSALESStruct
        mSTRUCT.fldRegionCode = Me.fldRegionCode
        mSTRUCT.fldArticleName = Me.fldArticleName
        mSTRUCT.fldSalesPrice = Me.fldSalesPrice
        mSTRUCT.fldOrderQuantity = Me.fldOrderQuantity
        mSTRUCT.fldLastUpdatedDate = Me.fldLastUpdatedDate
        mSTRUCT.fldCurrencyCd = Me.fldCurrencyCd
        mSTRUCT.fldDummy17 = Me.fldDummy17
        Return mSTRUCT
    End Function

    Public Sub FillType(ByVal pTARTSALESStruct As BriteVex.STRUCT.TARTSALESStruct)
        Me.fldRegionCode = pTARTSALESStruct.fldRegionCode
        Me.fldArticleName = pTARTSALESStruct.fldArticleName
        Me.fldSalesPrice = pTARTSALESStruct.fldSalesPrice
        Me.fldOrderQuantity = pTARTSALESStruct.fldOrderQuantity
        Me.fldLastUpdatedDate = pTARTSALESStruct.fldLastUpdatedDate
        Me.fldCurrencyCd = pTARTSALESStruct.fldCurrencyCd
        Me.fldDummy17 = pTARTSALESStruct.fldDummy17
    End Sub

    ''' <summary>
    ''' Late-bound, so each member is looked up by name at run time; a missing member throws
    ''' MissingMemberException after the earlier members are already written.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTSALESStruct As Object)
        pTARTSALESStruct.fldRegionCode = Me.fldRegionCode
        pTARTSALESStruct.fldArticleName = Me.fldArticleName
        pTARTSALESStruct.fldSalesPrice = Me.fldSalesPrice
        pTARTSALESStruct.fldOrderQuantity = Me.fldOrderQuantity
        pTARTSALESStruct.fldLastUpdatedDate = Me.fldLastUpdatedDate
        pTARTSALESStruct.fldCurrencyCd = Me.fldCurrencyCd
        pTARTSALESStruct.fldDummy17 = Me.fldDummy17
    End Sub

    ''' <summary>
    ''' Values are read by name and converted to each property's type by Visual Basic's run-time
    ''' conversion rules, so a value that cannot convert throws at that field.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTSALESStruct As Object)
        Me.fldRegionCode = pTARTSALESStruct.fldRegionCode
        Me.fldArticleName = pTARTSALESStruct.fldArticleName
        Me.fldSalesPrice = pTARTSALESStruct.fldSalesPrice
        Me.fldOrderQuantity = pTARTSALESStruct.fldOrderQuantity
        Me.fldLastUpdatedDate = pTARTSALESStruct.fldLastUpdatedDate
        Me.fldCurrencyCd = pTARTSALESStruct.fldCurrencyCd
        Me.fldDummy17 = pTARTSALESStruct.fldDummy17
    End Sub

End Class
#End Region

#Region "TARTSALESCollBase"
<Serializable()>
Public Class TARTSALESCollBase
    Inherits ObjectModel.Collection(Of EXT.TARTSALESExt)

    ''' <summary>
    ''' The copy has its own inner item list holding the same items, so an add or remove through
    ''' either does not show in the other. Only DeepClone gives separate items.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TARTSALESExt)
        Dim rT7TARTSALESColl As New EXT.TARTSALESCollExt
        For Each xTARTSALES As EXT.TARTSALESExt In Me
            rT7TARTSALESColl.Add(xTARTSALES)
        Next
        Return rT7TARTSALESColl
    End Function

    ''' <summary>
    ''' Each item is copied by its own DeepClone, so edits to items in the copy leave the original's
    ''' items untouched; a Nothing item throws NullReferenceException.
    ''' </summary>
    Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TARTSALESExt)
        Dim rT7TARTSALESColl As New EXT.TARTSALESCollExt
        For Each xTARTSALES As EXT.TARTSALESExt In Me
            Dim nTARTSALES As New EXT.TARTSALESExt
            nTARTSALES = xTARTSALES.DeepClone()
            rT7TARTSALESColl.Add(nTARTSALES)
        Next
        Return rT7TARTSALESColl
    End Function

    ''' <summary>
    ''' Item texts are joined in collection order, so items A and B give "A|#|B". Only an empty
    ''' collection skips the trim, and it returns an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim rString As String = String.Empty
        Dim xString As String = String.Empty
        For Each xTARTSALES As EXT.TARTSALESExt In Me
            rString = xTARTSALES.Serialize
            xString += rString & "|#|"
        Next
        If xString.Length > 3 Then xString = xString.Remove(xString.Length - 3)
        Return xString
    End Function

    ''' <summary>
    ''' Appends to whatever the collection already holds rather than replacing it. Empty or Nothing
    ''' input returns the collection unchanged, which matches the text Serialize gives for an empty
    ''' collection.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTSALESCollExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TARTSALESCollExt)
        Dim rT7TARTSALES As EXT.TARTSALESExt
        Dim mStrings() As String = Split(pString, "|#|")
        For Each xString As String In mStrings
            rT7TARTSALES = New EXT.TARTSALESExt
            ' If one record fails to convert, the loop stops with the earlier records already
            ' added.
            rT7TARTSALES.Deserialize(xString)
            Me.Add(rT7TARTSALES)
        Next
        ' The cast succeeds only when this collection's runtime type is TARTSALESCollExt.
        Return CType(Me, EXT.TARTSALESCollExt)
    End Function

End Class

''' <summary>
''' Uses the same text form and cloning as TARTSALESCollBase, so text from either list type can be
''' read by the other's Deserialize.
''' </summary>
<Serializable()>
Public Class TARTSALESCollObsBase
    Inherits ObjectModel.ObservableCollection(Of EXT.TARTSALESExt)

    ''' <summary>
    ''' Has its own item list, as in the plain collection, and no CollectionChanged handlers, so
    ''' observers of the original are not notified of changes made through the copy.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TARTSALESExt)
        Dim rT7TARTSALESColl As New EXT.TARTSALESCollObsExt
        For Each xTARTSALES As EXT.TARTSALESExt In Me
            rT7TARTSALESColl.Add(xTARTSALES)
        Next
        Return rT7TARTSALESColl
    End Function

    ''' <summary>
    ''' Items are deep copies, and the new collection starts with no CollectionChanged handlers.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TARTSALESExt)
        Dim rT7TARTSALESColl As New EXT.TARTSALESCollObsExt
        For Each xTARTSALES As EXT.TARTSALESExt In Me
            Dim nTARTSALES As New EXT.TARTSALESExt
            nTARTSALES = xTARTSALES.DeepClone()
            rT7TARTSALESColl.Add(nTARTSALES)
        Next
        Return rT7TARTSALESColl
    End Function

    Public Function Serialize() As String
        Dim rString As String = String.Empty
        Dim xString As String = String.Empty
        For Each xTARTSALES As EXT.TARTSALESExt In Me
            rString = xTARTSALES.Serialize
            xString += rString & "|#|"
        Next
        If xString.Length > 3 Then xString = xString.Remove(xString.Length - 3)
        Return xString
    End Function

    ''' <summary>
    ''' Each Add raises CollectionChanged on this collection, once per record, and the records are
    ''' appended after any existing items.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTSALESCollObsExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TARTSALESCollObsExt)
        Dim rT7TARTSALES As EXT.TARTSALESExt
        Dim mStrings() As String = Split(pString, "|#|")
        For Each xString As String In mStrings
            rT7TARTSALES = New EXT.TARTSALESExt
            rT7TARTSALES.Deserialize(xString)
            Me.Add(rT7TARTSALES)
        Next
        Return CType(Me, EXT.TARTSALESCollObsExt)
    End Function

End Class
#End Region

End Namespace
