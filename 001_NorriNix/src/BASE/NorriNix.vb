' Holds one record of twenty-three typed values, and each value sits behind an overridable
' property whose setter stores it and then raises NotifyPropertyChanged. Values can be copied into
' a new EXT.TINVInvdtExt, into a STRUCT.TINVINVDTStruct, into any object with members of the same
' names, or into a "|@|"-delimited string and back. The collection class gathers EXT.TINVInvdtExt
' items and joins their strings with "|#|". Serialize and Deserialize work by position, so the
' order of fields in both must change together.
Imports System
Imports WellaVan
Imports System.Collections.ObjectModel
Imports System.Object

Namespace BASE
    ''' <summary>
    ''' Clear, ShallowClone, DeepClone and Deserialize all return or build EXT.TINVInvdtExt, so they
    ''' work as written only when this instance really is that type or derives from it.
    ''' </summary>
    <Serializable()> Public Class TINVINVDTBase
        Inherits GLBTypeBase

#Region "Declarations"
        'Fields
        Private pvInvoiceId As Long
        Private pvLineId As Long
        Private pvARTPointerTable As String
        Private pvARTPointerCd As String
        Private pvARTPointerId As Long
        Private pvARTDescription As String
        Private pvSOURCEPointerTable As String
        Private pvSOURCEPointerCd As String
        Private pvSOURCEPointerId As Long
        ''' <summary>
        ''' No field here is worked out from another. Setting quantity, unit price or discount
        ''' leaves VAT and total as they were, and any caller must set those fields itself.
        ''' </summary>
        Private pvQuant As Decimal
        Private pvUnitPriceExclVat As Decimal
        Private pvUnitPriceVat As Decimal
        Private pvVat As Decimal
        Private pvTotalPriceInclVat As Decimal
        Private pvTBL_INVVatCodes As Long
        Private pvDimension As String
        Private pvDiscount As Decimal
        Private pvDiscountPerc As Decimal
        Private pvCreditnoteId As String
        Private pvComment As String
        Private pvTBL_CURCD00 As String
        Private pvSOURCEPointerLine As Integer
        Private pvDummy_193 As String
#End Region 'Declarations

#Region "Methods"
        'Methods
        Public Overridable Property fldInvoiceId() As Long
            Get
                Return pvInvoiceId
            End Get
            Set
                ' The value is stored before the notification, so a listener that reads the
                ' property back sees the new value. The notification fires even when the new value
                ' equals the old one.
                pvInvoiceId = Value
                NotifyPropertyChanged("fldInvoiceId")
            End Set
        End Property

        Public Overridable Property fldLineId() As Long
            Get
                Return pvLineId
            End Get
            Set
                pvLineId = Value
                NotifyPropertyChanged("fldLineId")
            End Set
        End Property

        Public Overridable Property fldARTPointerTable() As String
            Get
                Return pvARTPointerTable
            End Get
            Set
                pvARTPointerTable = Value
                NotifyPropertyChanged("fldARTPointerTable")
            End Set
        End Property

        Public Overridable Property fldARTPointerCd() As String
            Get
                Return pvARTPointerCd
            End Get
            Set
                pvARTPointerCd = Value
                NotifyPropertyChanged("fldARTPointerCd")
            End Set
        End Property

        Public Overridable Property fldARTPointerId() As Long
            Get
                Return pvARTPointerId
            End Get
            Set
                pvARTPointerId = Value
                NotifyPropertyChanged("fldARTPointerId")
            End Set
        End Property

        Public Overridable Property fldARTDescription() As String
            Get
                Return pvARTDescription
            End Get
            Set
                pvARTDescription = Value
                NotifyPropertyChanged("fldARTDescription")
            End Set
        End Property

        Public Overridable Property fldSOURCEPointerTable() As String
            Get
                Return pvSOURCEPointerTable
            End Get
            Set
                pvSOURCEPointerTable = Value
                NotifyPropertyChanged("fldSOURCEPointerTable")
            End Set
        End Property

        Public Overridable Property fldSOURCEPointerCd() As String
            Get
                Return pvSOURCEPointerCd
            End Get
            Set
                pvSOURCEPointerCd = Value
                NotifyPropertyChanged("fldSOURCEPointerCd")
            End Set
        End Property

        Public Overridable Property fldSOURCEPointerId() As Long
            Get
                Return pvSOURCEPointerId
            End Get
            Set
                pvSOURCEPointerId = Value
                NotifyPropertyChanged("fldSOURCEPointerId")
            End Set
        End Property

        Public Overridable Property fldQuant() As Decimal
            Get
                Return pvQuant
            End Get
            Set
                pvQuant = Value
                NotifyPropertyChanged("fldQuant")
            End Set
        End Property

        Public Overridable Property fldUnitPriceExclVat() As Decimal
            Get
                Return pvUnitPriceExclVat
            End Get
            Set
                pvUnitPriceExclVat = Value
                NotifyPropertyChanged("fldUnitPriceExclVat")
            End Set
        End Property

        Public Overridable Property fldUnitPriceVat() As Decimal
            Get
                Return pvUnitPriceVat
            End Get
            Set
                pvUnitPriceVat = Value
                NotifyPropertyChanged("fldUnitPriceVat")
            End Set
        End Property

        Public Overridable Property fldVat() As Decimal
            Get
                Return pvVat
            End Get
            Set
                pvVat = Value
                NotifyPropertyChanged("fldVat")
            End Set
        End Property

        Public Overridable Property fldTotalPriceInclVat() As Decimal
            Get
                Return pvTotalPriceInclVat
            End Get
            Set
                pvTotalPriceInclVat = Value
                NotifyPropertyChanged("fldTotalPriceInclVat")
            End Set
        End Property

        Public Overridable Property fldTBL_INVVatCodes() As Long
            Get
                Return pvTBL_INVVatCodes
            End Get
            Set
                pvTBL_INVVatCodes = Value
                NotifyPropertyChanged("fldTBL_INVVatCodes")
            End Set
        End Property

        Public Overridable Property fldDimension() As String
            Get
                Return pvDimension
            End Get
            Set
                pvDimension = Value
                NotifyPropertyChanged("fldDimension")
            End Set
        End Property

        Public Overridable Property fldDiscount() As Decimal
            Get
                Return pvDiscount
            End Get
            Set
                pvDiscount = Value
                NotifyPropertyChanged("fldDiscount")
            End Set
        End Property

        Public Overridable Property fldDiscountPerc() As Decimal
            Get
                Return pvDiscountPerc
            End Get
            Set
                pvDiscountPerc = Value
                NotifyPropertyChanged("fldDiscountPerc")
            End Set
        End Property

        Public Overridable Property fldCreditnoteId() As String
            Get
                Return pvCreditnoteId
            End Get
            Set
                pvCreditnoteId = Value
                NotifyPropertyChanged("fldCreditnoteId")
            End Set
        End Property

        Public Overridable Property fldComment() As String
            Get
                Return pvComment
            End Get
            Set
                pvComment = Value
                NotifyPropertyChanged("fldComment")
            End Set
        End Property

        Public Overridable Property fldTBL_CURCD00() As String
            Get
                Return pvTBL_CURCD00
            End Get
            Set
                pvTBL_CURCD00 = Value
                NotifyPropertyChanged("fldTBL_CURCD00")
            End Set
        End Property

        Public Overridable Property fldSOURCEPointerLine() As Integer
            Get
                Return pvSOURCEPointerLine
            End Get
            Set
                pvSOURCEPointerLine = Value
                NotifyPropertyChanged("fldSOURCEPointerLine")
            End Set
        End Property

        Public Overridable Property fldDummy_193() As String
            Get
                Return pvDummy_193
            End Get
            Set
                pvDummy_193 = Value
                NotifyPropertyChanged("fldDummy_193")
            End Set
        End Property

        ''' <summary>
        ''' In VB, Nothing on a Long, Integer or Decimal property means zero, so every numeric
        ''' field becomes 0. String fields become String.Empty rather than Nothing. Each
        ''' assignment goes through its setter, so Clear raises 23 notifications.
        ''' </summary>
        Public Overrides Sub Clear()
            ' After Clear, Serialize gives twenty-three parts: numeric ones read 0 and string ones
            ' are empty, so the text begins 0|@|0|@||@|.
            fldInvoiceId = Nothing
            fldLineId = Nothing
            fldARTPointerTable = String.Empty
            fldARTPointerCd = String.Empty
            fldARTPointerId = Nothing
            fldARTDescription = String.Empty
            fldSOURCEPointerTable = String.Empty
            fldSOURCEPointerCd = String.Empty
            fldSOURCEPointerId = Nothing
            fldQuant = Nothing
            fldUnitPriceExclVat = Nothing
            fldUnitPriceVat = Nothing
            fldVat = Nothing
            fldTotalPriceInclVat = Nothing
            fldTBL_INVVatCodes = Nothing
            fldDimension = String.Empty
            fldDiscount = Nothing
            fldDiscountPerc = Nothing
            fldCreditnoteId = String.Empty
            fldComment = String.Empty
            fldTBL_CURCD00 = String.Empty
            fldSOURCEPointerLine = Nothing
            fldDummy_193 = String.Empty
        End Sub

        Public Overridable Function ShallowClone() As EXT.TINVInvdtExt
            ' MemberwiseClone copies every field of the object, base-class fields included,
            ' without running any setter, so no notification is raised. The cast throws
            ' InvalidCastException if the runtime type is not EXT.TINVInvdtExt or derived from it.
            Return CType(MemberwiseClone(), EXT.TINVInvdtExt)
        End Function

        Public Overridable Function DeepClone() As EXT.TINVInvdtExt
            ' The copy is filled through the public setters, so the new object raises twenty-three
            ' notifications as it is built. Only these twenty-three properties are copied; other
            ' state keeps whatever the new instance's constructor set.
            Dim lvRet As New EXT.TINVInvdtExt
            With Me
                lvRet.fldInvoiceId = .fldInvoiceId
                lvRet.fldLineId = .fldLineId
                lvRet.fldARTPointerTable = .fldARTPointerTable
                lvRet.fldARTPointerCd = .fldARTPointerCd
                lvRet.fldARTPointerId = .fldARTPointerId
                lvRet.fldARTDescription = .fldARTDescription
                lvRet.fldSOURCEPointerTable = .fldSOURCEPointerTable
                lvRet.fldSOURCEPointerCd = .fldSOURCEPointerCd
                lvRet.fldSOURCEPointerId = .fldSOURCEPointerId
                lvRet.fldQuant = .fldQuant
                lvRet.fldUnitPriceExclVat = .fldUnitPriceExclVat
                lvRet.fldUnitPriceVat = .fldUnitPriceVat
                lvRet.fldVat = .fldVat
                lvRet.fldTotalPriceInclVat = .fldTotalPriceInclVat
                lvRet.fldTBL_INVVatCodes = .fldTBL_INVVatCodes
                lvRet.fldDimension = .fldDimension
                lvRet.fldDiscount = .fldDiscount
                lvRet.fldDiscountPerc = .fldDiscountPerc
                lvRet.fldCreditnoteId = .fldCreditnoteId
                lvRet.fldComment = .fldComment
                lvRet.fldTBL_CURCD00 = .fldTBL_CURCD00
                lvRet.fldSOURCEPointerLine = .fldSOURCEPointerLine
                lvRet.fldDummy_193 = .fldDummy_193
            End With
            Return lvRet
        End Function

        Public Overridable Function Serialize() As String
            ' Parts go out in a fixed order, index 0 through 22, and this is the same order
            ' Deserialize reads them back. Adding, removing or moving a field here without the
            ' same change there shifts every later value.
            Dim lvRet As String = String.Empty
            With Me
                ' Numbers use ToString under the current culture. A decimal such as 1.5 can come
                ' out as 1,5 under some cultures, so the text reads back correctly under the
                ' culture that wrote it.
                lvRet = lvRet & .fldInvoiceId.ToString & "|@|"
                lvRet = lvRet & .fldLineId.ToString & "|@|"
                ' In VB, joining a Nothing string with & adds nothing, so a string field that is
                ' Nothing is written as an empty part and comes back as an empty string.
                lvRet = lvRet & .fldARTPointerTable & "|@|"
                lvRet = lvRet & .fldARTPointerCd & "|@|"
                lvRet = lvRet & .fldARTPointerId.ToString & "|@|"
                ' Each string part must not contain "|@|" itself, or Deserialize splits it into
                ' extra parts and every later field is read one or more places too far along.
                lvRet = lvRet & .fldARTDescription & "|@|"
                lvRet = lvRet & .fldSOURCEPointerTable & "|@|"
                lvRet = lvRet & .fldSOURCEPointerCd & "|@|"
                lvRet = lvRet & .fldSOURCEPointerId.ToString & "|@|"
                lvRet = lvRet & .fldQuant.ToString & "|@|"
                lvRet = lvRet & .fldUnitPriceExclVat.ToString & "|@|"
                lvRet = lvRet & .fldUnitPriceVat.ToString & "|@|"
                lvRet = lvRet & .fldVat.ToString & "|@|"
                lvRet = lvRet & .fldTotalPriceInclVat.ToString & "|@|"
                lvRet = lvRet & .fldTBL_INVVatCodes.ToString & "|@|"
                lvRet = lvRet & .fldDimension & "|@|"
                lvRet = lvRet & .fldDiscount.ToString & "|@|"
                lvRet = lvRet & .fldDiscountPerc.ToString & "|@|"
                lvRet = lvRet & .fldCreditnoteId & "|@|"
                lvRet = lvRet & .fldComment & "|@|"
                lvRet = lvRet & .fldTBL_CURCD00 & "|@|"
                lvRet = lvRet & .fldSOURCEPointerLine.ToString & "|@|"
                lvRet = lvRet & .fldDummy_193 & "|@|"
                ' Each of the twenty-three parts carried a trailing three-character separator.
                ' Taking off the last three characters leaves twenty-two separators. With
                ' InvoiceId 5 and LineId 2, for example, the text starts 5|@|2|@| and ends with
                ' the last field's value and no separator after it.
                lvRet = lvRet.Remove(lvRet.Length - 3)
            End With
            Return lvRet
        End Function

        Public Overridable Function Deserialize(pString As String) As EXT.TINVInvdtExt
            ' VB Split returns one empty element for an empty input. CType of "" to Long then
            ' throws InvalidCastException on the very first field.
            Dim lvString() As String = Split(pString, "|@|")
            With Me
                ' Fields are set one by one in index order, so a failed conversion or a string
                ' with fewer than twenty-three parts throws partway through. The fields before it
                ' stay changed, and the rest keep their old values.
                .fldInvoiceId = CType(lvString(0), Long)
                .fldLineId = CType(lvString(1), Long)
                .fldARTPointerTable = CType(lvString(2), String)
                .fldARTPointerCd = CType(lvString(3), String)
                .fldARTPointerId = CType(lvString(4), Long)
                .fldARTDescription = CType(lvString(5), String)
                .fldSOURCEPointerTable = CType(lvString(6), String)
                .fldSOURCEPointerCd = CType(lvString(7), String)
                .fldSOURCEPointerId = CType(lvString(8), Long)
                ' CType from text to Decimal follows the current culture, so text written under
                ' another culture's decimal separator can throw or give a different value.
                .fldQuant = CType(lvString(9), Decimal)
                .fldUnitPriceExclVat = CType(lvString(10), Decimal)
                .fldUnitPriceVat = CType(lvString(11), Decimal)
                .fldVat = CType(lvString(12), Decimal)
                .fldTotalPriceInclVat = CType(lvString(13), Decimal)
                .fldTBL_INVVatCodes = CType(lvString(14), Long)
                .fldDimension = CType(lvString(15), String)
                .fldDiscount = CType(lvString(16), Decimal)
                .fldDiscountPerc = CType(lvString(17), Decimal)
                .fldCreditnoteId = CType(lvString(18), String)
                .fldComment = CType(lvString(19), String)
                .fldTBL_CURCD00 = CType(lvString(20), String)
                .fldSOURCEPointerLine = CType(lvString(21), Integer)
                ' Parts past index 22 are never read, so extra trailing parts are ignored.
                .fldDummy_193 = CType(lvString(22), String)
            End With
            ' The instance itself is filled and returned, not a new one, so callers that chain on
            ' the result change the original object.
            Return Me
        End Function

        Public Function FillStruct() As STRUCT.TINVINVDTStruct
            ' Values are copied member by member into a new struct instance. String values are
            ' passed as references, and .NET strings cannot be changed in place.
            Dim lvStruct As New STRUCT.TINVINVDTStruct
            With lvStruct
                .fldInvoiceId = Me.fldInvoiceId
                .fldLineId = Me.fldLineId
                .fldARTPointerTable = Me.fldARTPointerTable
                .fldARTPointerCd = Me.fldARTPointerCd
                .fldARTPointerId = Me.fldARTPointerId
                .fldARTDescription = Me.fldARTDescription
                .fldSOURCEPointerTable = Me.fldSOURCEPointerTable
                .fldSOURCEPointerCd = Me.fldSOURCEPointerCd
                .fldSOURCEPointerId = Me.fldSOURCEPointerId
                .fldQuant = Me.fldQuant
                .fldUnitPriceExclVat = Me.fldUnitPriceExclVat
                .fldUnitPriceVat = Me.fldUnitPriceVat
                .fldVat = Me.fldVat
                .fldTotalPriceInclVat = Me.fldTotalPriceInclVat
                .fldTBL_INVVatCodes = Me.fldTBL_INVVatCodes
                .fldDimension = Me.fldDimension
                .fldDiscount = Me.fldDiscount
                .fldDiscountPerc = Me.fldDiscountPerc
                .fldCreditnoteId = Me.fldCreditnoteId
                .fldComment = Me.fldComment
                .fldTBL_CURCD00 = Me.fldTBL_CURCD00
                .fldSOURCEPointerLine = Me.fldSOURCEPointerLine
                .fldDummy_193 = Me.fldDummy_193
            End With
            Return lvStruct
        End Function

        Public Sub FillType(pTINVINVDTStruct As STRUCT.TINVINVDTStruct)
            With pTINVINVDTStruct
                ' Each assignment goes through a setter, so filling from a struct raises one
                ' notification for each of the twenty-three properties, even where the value does
                ' not change.
                Me.fldInvoiceId = .fldInvoiceId
                Me.fldLineId = .fldLineId
                Me.fldARTPointerTable = .fldARTPointerTable
                Me.fldARTPointerCd = .fldARTPointerCd
                Me.fldARTPointerId = .fldARTPointerId
                Me.fldARTDescription = .fldARTDescription
                Me.fldSOURCEPointerTable = .fldSOURCEPointerTable
                Me.fldSOURCEPointerCd = .fldSOURCEPointerCd
                Me.fldSOURCEPointerId = .fldSOURCEPointerId
                Me.fldQuant = .fldQuant
                Me.fldUnitPriceExclVat = .fldUnitPriceExclVat
                Me.fldUnitPriceVat = .fldUnitPriceVat
                Me.fldVat = .fldVat
                Me.fldTotalPriceInclVat = .fldTotalPriceInclVat
                Me.fldTBL_INVVatCodes = .fldTBL_INVVatCodes
                Me.fldDimension = .fldDimension
                Me.fldDiscount = .fldDiscount
                Me.fldDiscountPerc = .fldDiscountPerc
                Me.fldCreditnoteId = .fldCreditnoteId
                Me.fldComment = .fldComment
                Me.fldTBL_CURCD00 = .fldTBL_CURCD00
                Me.fldSOURCEPointerLine = .fldSOURCEPointerLine
                Me.fldDummy_193 = .fldDummy_193
            End With
        End Sub

        Public Sub FillStructThrift(ByRef pTINVINVDTStruct As Object)
            ' The parameter is Object, so each member is looked up by name at run time. The target
            ' must expose settable members with these exact names and compatible types, or a
            ' run-time exception stops the copy after the earlier members are set.
            pTINVINVDTStruct.fldInvoiceId = Me.fldInvoiceId
            pTINVINVDTStruct.fldLineId = Me.fldLineId
            pTINVINVDTStruct.fldARTPointerTable = Me.fldARTPointerTable
            pTINVINVDTStruct.fldARTPointerCd = Me.fldARTPointerCd
            pTINVINVDTStruct.fldARTPointerId = Me.fldARTPointerId
            pTINVINVDTStruct.fldARTDescription = Me.fldARTDescription
            pTINVINVDTStruct.fldSOURCEPointerTable = Me.fldSOURCEPointerTable
            pTINVINVDTStruct.fldSOURCEPointerCd = Me.fldSOURCEPointerCd
            pTINVINVDTStruct.fldSOURCEPointerId = Me.fldSOURCEPointerId
            pTINVINVDTStruct.fldQuant = Me.fldQuant
            pTINVINVDTStruct.fldUnitPriceExclVat = Me.fldUnitPriceExclVat
            pTINVINVDTStruct.fldUnitPriceVat = Me.fldUnitPriceVat
            pTINVINVDTStruct.fldVat = Me.fldVat
            pTINVINVDTStruct.fldTotalPriceInclVat = Me.fldTotalPriceInclVat
            pTINVINVDTStruct.fldTBL_INVVatCodes = Me.fldTBL_INVVatCodes
            pTINVINVDTStruct.fldDimension = Me.fldDimension
            pTINVINVDTStruct.fldDiscount = Me.fldDiscount
            pTINVINVDTStruct.fldDiscountPerc = Me.fldDiscountPerc
            pTINVINVDTStruct.fldCreditnoteId = Me.fldCreditnoteId
            pTINVINVDTStruct.fldComment = Me.fldComment
            pTINVINVDTStruct.fldTBL_CURCD00 = Me.fldTBL_CURCD00
            pTINVINVDTStruct.fldSOURCEPointerLine = Me.fldSOURCEPointerLine
            pTINVINVDTStruct.fldDummy_193 = Me.fldDummy_193
        End Sub

        Public Sub FillTypeThrift(pTINVINVDTStruct As Object)
            ' Each member is read late-bound and converted to the property's type at run time. A
            ' missing member or a value that cannot be converted throws, and the properties set
            ' before it keep their new values.
            Me.fldInvoiceId = pTINVINVDTStruct.fldInvoiceId
            Me.fldLineId = pTINVINVDTStruct.fldLineId
            Me.fldARTPointerTable = pTINVINVDTStruct.fldARTPointerTable
            Me.fldARTPointerCd = pTINVINVDTStruct.fldARTPointerCd
            Me.fldARTPointerId = pTINVINVDTStruct.fldARTPointerId
            Me.fldARTDescription = pTINVINVDTStruct.fldARTDescription
            Me.fldSOURCEPointerTable = pTINVINVDTStruct.fldSOURCEPointerTable
            Me.fldSOURCEPointerCd = pTINVINVDTStruct.fldSOURCEPointerCd
            Me.fldSOURCEPointerId = pTINVINVDTStruct.fldSOURCEPointerId
            Me.fldQuant = pTINVINVDTStruct.fldQuant
            Me.fldUnitPriceExclVat = pTINVINVDTStruct.fldUnitPriceExclVat
            Me.fldUnitPriceVat = pTINVINVDTStruct.fldUnitPriceVat
            Me.fldVat = pTINVINVDTStruct.fldVat
            Me.fldTotalPriceInclVat = pTINVINVDTStruct.fldTotalPriceInclVat
            Me.fldTBL_INVVatCodes = pTINVINVDTStruct.fldTBL_INVVatCodes
            Me.fldDimension = pTINVINVDTStruct.fldDimension
            Me.fldDiscount = pTINVINVDTStruct.fldDiscount
            Me.fldDiscountPerc = pTINVINVDTStruct.fldDiscountPerc
            Me.fldCreditnoteId = pTINVINVDTStruct.fldCreditnoteId
            Me.fldComment = pTINVINVDTStruct.fldComment
            Me.fldTBL_CURCD00 = pTINVINVDTStruct.fldTBL_CURCD00
            Me.fldSOURCEPointerLine = pTINVINVDTStruct.fldSOURCEPointerLine
            Me.fldDummy_193 = pTINVINVDTStruct.fldDummy_193
        End Sub
#End Region 'Methods

    End Class

    ''' <summary>
    ''' An ordered list of EXT.TINVInvdtExt lines. Its cloning and text conversion build on the
    ''' matching methods of each item.
    ''' </summary>
    <Serializable()> Public Class TINVINVDTCollBase
        Inherits Collection(Of EXT.TINVInvdtExt)

#Region "Methods"
        'Methods
        Public Overridable Function ShallowClone() As Collection(Of EXT.TINVInvdtExt)
            ' The clone is a new list holding the same lines, so adding or removing through
            ' one does not change the other.
            Dim lvRet As New EXT.TINVInvdtCollExt
            For Each loopItem As EXT.TINVInvdtExt In Me
                lvRet.Add(loopItem)
            Next
            Return lvRet
        End Function

        Public Overridable Function DeepClone() As Collection(Of EXT.TINVInvdtExt)
            ' Every item gets its own copy through the item's DeepClone, so changes to a cloned
            ' line do not reach the original. A Nothing item, which Collection(Of T) allows,
            ' raises NullReferenceException here.
            Dim lvRet As New EXT.TINVInvdtCollExt
            Dim lvItem As EXT.TINVInvdtExt
            For Each loopItem As EXT.TINVInvdtExt In Me
                lvItem = New EXT.TINVInvdtExt
                ' The object made on the line above is replaced at once by the clone, and only the
                ' clone is added.
                lvItem = loopItem.DeepClone
                lvRet.Add(lvItem)
            Next
            Return lvRet
        End Function

        Public Function Serialize() As String
            ' Items are joined in list order with "|#|" between them. For two lines A and B, the
            ' loop builds A|#|B|#| and the trim below leaves A|#|B.
            Dim lvString As String = String.Empty
            Dim lvRet As String = String.Empty
            For Each loopItem As EXT.TINVInvdtExt In Me
                lvString = loopItem.Serialize
                lvRet = lvRet & lvString & "|#|"
            Next
            ' An empty collection leaves the text empty, and Remove with a negative start would
            ' throw, so the guard skips it. Any real item gives far more than three characters,
            ' since it holds twenty-two "|@|" separators.
            If lvRet.Length > 3 Then
                lvRet = lvRet.Remove(lvRet.Length - 3)
            End If
            Return lvRet
        End Function

        Public Function Deserialize(pString As String) As EXT.TINVInvdtCollExt
            ' New lines are appended to those already present, since the collection is not
            ' cleared first. Deserializing into a filled collection keeps the old lines ahead
            ' of the new ones. An empty string, as Serialize gives for no lines, adds none.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Item texts must not contain "|#|", or one line splits into two parts that each fail
            ' or misread in the item's Deserialize.
            Dim lvString() As String = Split(pString, "|#|")
            Dim lvItem As EXT.TINVInvdtExt
            For Each loopItem As String In lvString
                lvItem = New EXT.TINVInvdtExt
                ' If an item's text cannot be parsed, the exception leaves the loop. Lines added
                ' before it stay in the collection.
                lvItem.Deserialize(loopItem)
                ' MyBase.Add goes through Collection(Of T).Add, which calls the overridable
                ' InsertItem, so any InsertItem override in a derived class still runs for each
                ' line.
                MyBase.Add(lvItem)
            Next
            Return Me
        End Function
#End Region 'Methods

    End Class
End Namespace
