' A TARTSTPUR record of thirteen change-notifying properties, plus plain and observable list types
' for it. The record moves between four forms: its own properties, a "|@|"-separated text line
' made by Serialize and read by Deserialize, a STRUCT.TARTSTPURStruct filled by FillStruct and
' read by FillType, and any late-bound object with matching member names through the Thrift pair.
' The lists join record lines with "|#|", so a whole list becomes one string of records and
' fields. Every method that writes a property goes through its setter, so each value written
' raises a notification through GLBTypeBase.
Imports WellaVan
Imports System.Collections.ObjectModel

Namespace BASE
    <Serializable()> Public Class TARTSTPURBase
        Inherits GLBTypeBase

        ''' <summary>
        ''' Backing fields for the properties below. Only the setters change them, apart from
        ''' ShallowClone's memberwise copy.
        ''' </summary>
        Private pvSupplierPointerTable As String
        Private pvSupplierPointerCd As String
        Private pvSupplierPointerId As Long
        Private pvArticleName As String
        Private pvSupplierArticleName As String
        Private pvPurchasePrice As Decimal
        Private pvOrderQuantity As Decimal
        Private pvStockQuantity As Decimal
        Private pvQuantityOrdered As Decimal
        Private pvStartDate As Date
        Private pvExpireDate As Date
        Private pvDeliveryTime As String
        Private pvDummy50 As String

        ''' <summary>
        ''' Each property below follows the same pattern: the setter stores the value and raises a
        ''' notification named after the property. There is no check for an unchanged value, so
        ''' assigning the same value twice notifies twice.
        ''' </summary>
        Public Overridable Property fldSupplierPointerTable As String
            Get
                Return pvSupplierPointerTable
            End Get
            Set(value As String)
                pvSupplierPointerTable = value
                NotifyPropertyChanged("fldSupplierPointerTable")
            End Set
        End Property

        Public Overridable Property fldSupplierPointerCd As String
            Get
                Return pvSupplierPointerCd
            End Get
            Set(value As String)
                pvSupplierPointerCd = value
                NotifyPropertyChanged("fldSupplierPointerCd")
            End Set
        End Property

        Public Overridable Property fldSupplierPointerId As Long
            Get
                Return pvSupplierPointerId
            End Get
            Set(value As Long)
                pvSupplierPointerId = value
                NotifyPropertyChanged("fldSupplierPointerId")
            End Set
        End Property

        Public Overridable Property fldArticleName As String
            Get
                Return pvArticleName
            End Get
            Set(value As String)
                pvArticleName = value
                NotifyPropertyChanged("fldArticleName")
            End Set
        End Property

        Public Overridable Property fldSupplierArticleName As String
            Get
                Return pvSupplierArticleName
            End Get
            Set(value As String)
                pvSupplierArticleName = value
                NotifyPropertyChanged("fldSupplierArticleName")
            End Set
        End Property

        Public Overridable Property fldPurchasePrice As Decimal
            Get
                Return pvPurchasePrice
            End Get
            Set(value As Decimal)
                pvPurchasePrice = value
                NotifyPropertyChanged("fldPurchasePrice")
            End Set
        End Property

        Public Overridable Property fldOrderQuantity As Decimal
            Get
                Return pvOrderQuantity
            End Get
            Set(value As Decimal)
                pvOrderQuantity = value
                NotifyPropertyChanged("fldOrderQuantity")
            End Set
        End Property

        Public Overridable Property fldStockQuantity As Decimal
            Get
                Return pvStockQuantity
            End Get
            Set(value As Decimal)
                pvStockQuantity = value
                NotifyPropertyChanged("fldStockQuantity")
            End Set
        End Property

        Public Overridable Property fldQuantityOrdered As Decimal
            Get
                Return pvQuantityOrdered
            End Get
            Set(value As Decimal)
                pvQuantityOrdered = value
                NotifyPropertyChanged("fldQuantityOrdered")
            End Set
        End Property

        Public Overridable Property fldStartDate As Date
            Get
                Return pvStartDate
            End Get
            Set(value As Date)
                pvStartDate = value
                NotifyPropertyChanged("fldStartDate")
            End Set
        End Property

        Public Overridable Property fldExpireDate As Date
            Get
                Return pvExpireDate
            End Get
            Set(value As Date)
                pvExpireDate = value
                NotifyPropertyChanged("fldExpireDate")
            End Set
        End Property

        Public Overridable Property fldDeliveryTime As String
            Get
                Return pvDeliveryTime
            End Get
            Set(value As String)
                pvDeliveryTime = value
                NotifyPropertyChanged("fldDeliveryTime")
            End Set
        End Property

        Public Overridable Property fldDummy50 As String
            Get
                Return pvDummy50
            End Get
            Set(value As String)
                pvDummy50 = value
                NotifyPropertyChanged("fldDummy50")
            End Set
        End Property

        ''' <summary>
        ''' Every setter raises its own change notification, so Clear raises thirteen. Text fields
        ''' become empty strings rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldSupplierPointerTable = String.Empty
            fldSupplierPointerCd = String.Empty
            fldSupplierPointerId = 0
            fldArticleName = String.Empty
            fldSupplierArticleName = String.Empty
            fldPurchasePrice = 0D
            fldOrderQuantity = 0D
            fldStockQuantity = 0D
            fldQuantityOrdered = 0D
            ' Dates reset to Date.MinValue rather than to the current date, and Serialize writes
            ' that value like any other date.
            fldStartDate = Date.MinValue
            fldExpireDate = Date.MinValue
            fldDeliveryTime = String.Empty
            fldDummy50 = String.Empty
        End Sub

        Public Overridable Function ShallowClone() As BriteVex.EXT.TARTSTPURExt
            ' MemberwiseClone keeps the runtime type and copies every field, including any
            ' declared in GLBTypeBase, without running setters, so no notifications fire.
            ' DirectCast throws InvalidCastException when the instance is a TARTSTPURBase that is
            ' not a TARTSTPURExt.
            Return DirectCast(Me.MemberwiseClone(), EXT.TARTSTPURExt)
        End Function

        Public Overridable Function DeepClone() As BriteVex.EXT.TARTSTPURExt
            ' The new record is built through its setters, so only these thirteen values are
            ' carried over and state held in GLBTypeBase starts fresh. Every field is a string,
            ' number or date, so the copy shares nothing mutable with the original.
            Dim lvReturn As EXT.TARTSTPURExt = New EXT.TARTSTPURExt
            lvReturn.fldSupplierPointerTable = Me.fldSupplierPointerTable
            lvReturn.fldSupplierPointerCd = Me.fldSupplierPointerCd
            lvReturn.fldSupplierPointerId = Me.fldSupplierPointerId
            lvReturn.fldArticleName = Me.fldArticleName
            lvReturn.fldSupplierArticleName = Me.fldSupplierArticleName
            lvReturn.fldPurchasePrice = Me.fldPurchasePrice
            lvReturn.fldOrderQuantity = Me.fldOrderQuantity
            lvReturn.fldStockQuantity = Me.fldStockQuantity
            lvReturn.fldQuantityOrdered = Me.fldQuantityOrdered
            lvReturn.fldStartDate = Me.fldStartDate
            lvReturn.fldExpireDate = Me.fldExpireDate
            lvReturn.fldDeliveryTime = Me.fldDeliveryTime
            lvReturn.fldDummy50 = Me.fldDummy50
            Return lvReturn
        End Function

        Public Overridable Function Serialize() As String
            ' Values are written in the fixed order that Deserialize reads by index, so adding,
            ' removing or reordering a field must change both methods together. Numbers and dates
            ' use ToString with the current culture: a price of 12.5 appears as "12.5" under one
            ' culture and "12,5" under another. The text parses back correctly only under a
            ' culture that reads it the same way. Text values are not escaped, so they must not
            ' contain "|@|" or "|#|".
            Dim vRecordString As String = String.Empty
            ' A text field that is Nothing is written as empty text.
            vRecordString += Me.fldSupplierPointerTable + "|@|"
            vRecordString += Me.fldSupplierPointerCd + "|@|"
            vRecordString += Me.fldSupplierPointerId.ToString() + "|@|"
            vRecordString += Me.fldArticleName + "|@|"
            vRecordString += Me.fldSupplierArticleName + "|@|"
            vRecordString += Me.fldPurchasePrice.ToString() + "|@|"
            vRecordString += Me.fldOrderQuantity.ToString() + "|@|"
            vRecordString += Me.fldStockQuantity.ToString() + "|@|"
            vRecordString += Me.fldQuantityOrdered.ToString() + "|@|"
            vRecordString += Me.fldStartDate.ToString() + "|@|"
            vRecordString += Me.fldExpireDate.ToString() + "|@|"
            vRecordString += Me.fldDeliveryTime + "|@|"
            vRecordString += Me.fldDummy50 + "|@|"

            ' Thirteen values plus thirteen markers are built here. Removing the last three
            ' characters leaves twelve markers, which Split later turns back into exactly thirteen
            ' parts.
            vRecordString = vRecordString.Remove(vRecordString.Length - 3)
            Return vRecordString
        End Function

        Public Overridable Function Deserialize(pString As String) As BriteVex.EXT.TARTSTPURExt
            Dim vDecode() As String
            ' With fewer than thirteen parts, the indexing below throws IndexOutOfRangeException
            ' after the earlier properties have already been overwritten. Extra parts are ignored.
            vDecode = Split(pString, "|@|")
            ' Empty parts set empty strings, so text fields that were Nothing come back as empty
            ' strings, not Nothing.
            Me.fldSupplierPointerTable = vDecode(0)
            Me.fldSupplierPointerCd = vDecode(1)
            ' Text is converted implicitly to Long, Decimal and Date here, which relies on Option
            ' Strict Off and the current culture. Empty or non-numeric text throws
            ' InvalidCastException.
            Me.fldSupplierPointerId = vDecode(2)
            Me.fldArticleName = vDecode(3)
            Me.fldSupplierArticleName = vDecode(4)
            Me.fldPurchasePrice = vDecode(5)
            Me.fldOrderQuantity = vDecode(6)
            Me.fldStockQuantity = vDecode(7)
            Me.fldQuantityOrdered = vDecode(8)
            Me.fldStartDate = vDecode(9)
            Me.fldExpireDate = vDecode(10)
            Me.fldDeliveryTime = vDecode(11)
            Me.fldDummy50 = vDecode(12)
            ' This same instance is filled in place and returned typed as the EXT class. As with
            ' ShallowClone, that conversion succeeds only when the instance really is a
            ' TARTSTPURExt.
            Return Me
        End Function

        Public Function FillStruct() As STRUCT.TARTSTPURStruct
            ' The thirteen values are copied in the same order as DeepClone. A property added to
            ' this class is not carried over until it is added here and in FillType as well.
            Dim lvStruct As New STRUCT.TARTSTPURStruct
            lvStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
            lvStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
            lvStruct.fldSupplierPointerId = Me.fldSupplierPointerId
            lvStruct.fldArticleName = Me.fldArticleName
            lvStruct.fldSupplierArticleName = Me.fldSupplierArticleName
            lvStruct.fldPurchasePrice = Me.fldPurchasePrice
            lvStruct.fldOrderQuantity = Me.fldOrderQuantity
            lvStruct.fldStockQuantity = Me.fldStockQuantity
            lvStruct.fldQuantityOrdered = Me.fldQuantityOrdered
            lvStruct.fldStartDate = Me.fldStartDate
            lvStruct.fldExpireDate = Me.fldExpireDate
            lvStruct.fldDeliveryTime = Me.fldDeliveryTime
            lvStruct.fldDummy50 = Me.fldDummy50
            Return lvStruct
        End Function

        Public Sub FillType(ByVal pTARTSTPURStruct As STRUCT.TARTSTPURStruct)
            ' Every property is overwritten from the given struct, raising one notification per
            ' property even when a value is unchanged.
            Me.fldSupplierPointerTable = pTARTSTPURStruct.fldSupplierPointerTable
            Me.fldSupplierPointerCd = pTARTSTPURStruct.fldSupplierPointerCd
            Me.fldSupplierPointerId = pTARTSTPURStruct.fldSupplierPointerId
            Me.fldArticleName = pTARTSTPURStruct.fldArticleName
            Me.fldSupplierArticleName = pTARTSTPURStruct.fldSupplierArticleName
            Me.fldPurchasePrice = pTARTSTPURStruct.fldPurchasePrice
            Me.fldOrderQuantity = pTARTSTPURStruct.fldOrderQuantity
            Me.fldStockQuantity = pTARTSTPURStruct.fldStockQuantity
            Me.fldQuantityOrdered = pTARTSTPURStruct.fldQuantityOrdered
            Me.fldStartDate = pTARTSTPURStruct.fldStartDate
            Me.fldExpireDate = pTARTSTPURStruct.fldExpireDate
            Me.fldDeliveryTime = pTARTSTPURStruct.fldDeliveryTime
            Me.fldDummy50 = pTARTSTPURStruct.fldDummy50
        End Sub

        Public Sub FillStructThrift(ByRef pTARTSTPURStruct As Object)
            ' The target is typed Object, so each assignment is resolved by member name at run
            ' time, and each value is converted to the target member's type during the call. A
            ' target lacking one of these names throws MissingMemberException after the earlier
            ' members have already been set.
            pTARTSTPURStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
            pTARTSTPURStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
            pTARTSTPURStruct.fldSupplierPointerId = Me.fldSupplierPointerId
            pTARTSTPURStruct.fldArticleName = Me.fldArticleName
            pTARTSTPURStruct.fldSupplierArticleName = Me.fldSupplierArticleName
            pTARTSTPURStruct.fldPurchasePrice = Me.fldPurchasePrice
            pTARTSTPURStruct.fldOrderQuantity = Me.fldOrderQuantity
            pTARTSTPURStruct.fldStockQuantity = Me.fldStockQuantity
            pTARTSTPURStruct.fldQuantityOrdered = Me.fldQuantityOrdered
            pTARTSTPURStruct.fldStartDate = Me.fldStartDate
            pTARTSTPURStruct.fldExpireDate = Me.fldExpireDate
            pTARTSTPURStruct.fldDeliveryTime = Me.fldDeliveryTime
            pTARTSTPURStruct.fldDummy50 = Me.fldDummy50
        End Sub

        Public Sub FillTypeThrift(ByVal pTARTSTPURStruct As Object)
            ' The same thirteen names are read from any object at run time, and each result is
            ' converted to this class's property type. A source member holding text that cannot
            ' convert, such as a non-numeric string for fldPurchasePrice, throws
            ' InvalidCastException.
            Me.fldSupplierPointerTable = pTARTSTPURStruct.fldSupplierPointerTable
            Me.fldSupplierPointerCd = pTARTSTPURStruct.fldSupplierPointerCd
            Me.fldSupplierPointerId = pTARTSTPURStruct.fldSupplierPointerId
            Me.fldArticleName = pTARTSTPURStruct.fldArticleName
            Me.fldSupplierArticleName = pTARTSTPURStruct.fldSupplierArticleName
            Me.fldPurchasePrice = pTARTSTPURStruct.fldPurchasePrice
            Me.fldOrderQuantity = pTARTSTPURStruct.fldOrderQuantity
            Me.fldStockQuantity = pTARTSTPURStruct.fldStockQuantity
            Me.fldQuantityOrdered = pTARTSTPURStruct.fldQuantityOrdered
            Me.fldStartDate = pTARTSTPURStruct.fldStartDate
            Me.fldExpireDate = pTARTSTPURStruct.fldExpireDate
            Me.fldDeliveryTime = pTARTSTPURStruct.fldDeliveryTime
            Me.fldDummy50 = pTARTSTPURStruct.fldDummy50
        End Sub
    End Class

    <Serializable()> Public Class TARTSTPURCollBase
        Inherits Collection(Of BriteVex.EXT.TARTSTPURExt)

        ''' <summary>
        ''' Has its own inner item list holding the same records, as in the statistics collection.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of BriteVex.EXT.TARTSTPURExt)
            Dim newCollection As New EXT.TARTSTPURCollExt
            For Each obj As BriteVex.EXT.TARTSTPURExt In Me
                newCollection.Add(obj)
            Next obj
            Return newCollection
        End Function

        Public Overridable Function DeepClone() As Collection(Of BriteVex.EXT.TARTSTPURExt)
            ' Each record is copied through its own DeepClone, so the new list shares no records
            ' with this one.
            Dim newCollection As New EXT.TARTSTPURCollExt
            For Each obj As BriteVex.EXT.TARTSTPURExt In Me
                Dim newObj As BriteVex.EXT.TARTSTPURExt = New BriteVex.EXT.TARTSTPURExt
                newObj = obj.DeepClone()
                newCollection.Add(newObj)
            Next obj
            Return newCollection
        End Function

        Public Function Serialize() As String
            Dim lvString As String = String.Empty
            Dim lvReturn As String = String.Empty

            For Each lvObject As EXT.TARTSTPURExt In Me
                lvString = ""
                lvString = lvObject.Serialize()
                lvReturn += lvString + "|#|"
            Next
            ' A TARTSTPUR line always holds twelve "|@|" markers, so every item adds at least 39
            ' characters including its joining marker. The trim therefore removes exactly the last
            ' "|#|" whenever the list has any item, and an empty list gives empty text.
            If lvReturn.Length > 3 Then lvReturn = lvReturn.Remove(lvReturn.Length - 3)
            Return lvReturn
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTSTPURCollExt
            ' Each "|#|"-separated piece must be a full thirteen-part line, or that record's
            ' Deserialize throws and the items parsed before it stay in the list. Empty or Nothing
            ' input leaves the list unchanged, and parsed records are appended after existing
            ' ones.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvCommaList() As String = Split(pString, "|#|")
            Dim lvObject As EXT.TARTSTPURExt
            For Each record As String In lvCommaList
                lvObject = New EXT.TARTSTPURExt
                lvObject.Deserialize(record)
                Me.Add(lvObject)
            Next
            Return Me
        End Function
    End Class

    <Serializable()> Public Class TARTSTPURCollObsBase
        Inherits ObservableCollection(Of BriteVex.EXT.TARTSTPURExt)

        ''' <summary>
        ''' The copy has its own item list and none of the CollectionChanged handlers.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of BriteVex.EXT.TARTSTPURExt)
            Dim newCollection As New EXT.TARTSTPURCollObsExt
            For Each obj As BriteVex.EXT.TARTSTPURExt In Me
                newCollection.Add(obj)
            Next obj
            Return newCollection
        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of BriteVex.EXT.TARTSTPURExt)
            ' The copies go into a freshly created observable list, so these Adds reach none of
            ' this list's CollectionChanged handlers.
            Dim newCollection As New EXT.TARTSTPURCollObsExt
            For Each obj As BriteVex.EXT.TARTSTPURExt In Me
                Dim newObj As BriteVex.EXT.TARTSTPURExt = New BriteVex.EXT.TARTSTPURExt
                newObj = obj.DeepClone()
                newCollection.Add(newObj)
            Next obj
            Return newCollection
        End Function
        Public Function Serialize() As String
            Dim lvString As String = String.Empty
            Dim lvReturn As String = String.Empty

            For Each lvObject As EXT.TARTSTPURExt In Me
                lvString = ""
                lvString = lvObject.Serialize()
                lvReturn += lvString + "|#|"
            Next
            ' Produces the same text as the plain TARTSTPUR list, so either list type can read the
            ' other's output.
            If lvReturn.Length > 3 Then lvReturn = lvReturn.Remove(lvReturn.Length - 3)
            Return lvReturn
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTSTPURCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvCommaList() As String = Split(pString, "|#|")
            Dim lvObject As EXT.TARTSTPURExt
            For Each record As String In lvCommaList
                lvObject = New EXT.TARTSTPURExt
                lvObject.Deserialize(record)
                ' Each record is fully filled before Add, so a CollectionChanged handler sees
                ' complete values, and one event fires per record.
                Me.Add(lvObject)
            Next
            Return Me
        End Function
    End Class
End Namespace
