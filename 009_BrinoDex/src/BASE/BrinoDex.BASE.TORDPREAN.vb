' Holds a serializable record with eighteen properties and two collection types around it. It
' offers ways to clear and copy a record, and to move its values to and from text, a typed struct
' and a late-bound object. Every property setter stores its value and then calls
' NotifyPropertyChanged with the property's own name, so Clear, DeepClone, Deserialize and the
' Fill methods raise one such call for each field they assign. A single record becomes text with
' "|@|" between fields, and the collections join those texts with "|#|", so the two separators
' nest. Several methods cast Me to or create EXT types, so the base code runs as, or alongside,
' those derived types.
Namespace BASE

    ''' <summary>
    ''' The record class. Serialize, Deserialize, DeepClone and the Fill methods each name fields
    ''' one by one, so a new field has to be added to each of them, and to Serialize and Deserialize
    ''' at the same position, or it will not be carried.
    ''' </summary>
    <Serializable()> _
    Public Class TORDPREANBase
        Inherits WellaVan.GLBTypeBase

#Region "Variables"

        ''' <summary>
        ''' Code reaches these fields through the properties so that each change goes through
        ''' NotifyPropertyChanged; writing a pv field directly skips that call.
        ''' </summary>
        Private pvState As Int16
        Private pvBrand As String
        Private pvPurchOrderCategoryId As Int64
        Private pvPurchOrderId As Int64
        Private pvPurchOrderLine As Int32
        Private pvSupplPointerTable As String
        Private pvSupplPointerCd As String
        Private pvSupplPointerId As Int64
        Private pvQuantityConfirmed As Decimal
        Private pvQuantityDelivered As Decimal
        Private pvETADateTimeStart As DateTime
        Private pvETADateTimeEnd As DateTime
        Private pvPurchUniqueId As Int32
        Private pvArticleNameOrder As String
        Private pvArticleNameExpected As String
        Private pvFlagSet1 As Int16
        Private pvNetPriceSupplier As Decimal
        Private pvDUMMY_152 As String

#End Region

#Region "Properties"

        ''' <summary>
        ''' Every property follows this pattern: the getter returns its pv field, and the setter
        ''' stores the value and then passes the property name as a string literal, so renaming a
        ''' property also means changing its literal.
        ''' </summary>
        Public Overridable Property fldState() As Int16
            Get
                Return pvState
            End Get
            Set(ByVal value As Int16)
                pvState = value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Overridable Property fldBrand() As String
            Get
                Return pvBrand
            End Get
            Set(ByVal value As String)
                pvBrand = value
                NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Public Overridable Property fldPurchOrderCategoryId() As Int64
            Get
                Return pvPurchOrderCategoryId
            End Get
            Set(ByVal value As Int64)
                pvPurchOrderCategoryId = value
                NotifyPropertyChanged("fldPurchOrderCategoryId")
            End Set
        End Property

        Public Overridable Property fldPurchOrderId() As Int64
            Get
                Return pvPurchOrderId
            End Get
            Set(ByVal value As Int64)
                pvPurchOrderId = value
                NotifyPropertyChanged("fldPurchOrderId")
            End Set
        End Property

        Public Overridable Property fldPurchOrderLine() As Int32
            Get
                Return pvPurchOrderLine
            End Get
            Set(ByVal value As Int32)
                pvPurchOrderLine = value
                NotifyPropertyChanged("fldPurchOrderLine")
            End Set
        End Property

        Public Overridable Property fldSupplPointerTable() As String
            Get
                Return pvSupplPointerTable
            End Get
            Set(ByVal value As String)
                pvSupplPointerTable = value
                NotifyPropertyChanged("fldSupplPointerTable")
            End Set
        End Property

        Public Overridable Property fldSupplPointerCd() As String
            Get
                Return pvSupplPointerCd
            End Get
            Set(ByVal value As String)
                pvSupplPointerCd = value
                NotifyPropertyChanged("fldSupplPointerCd")
            End Set
        End Property

        Public Overridable Property fldSupplPointerId() As Int64
            Get
                Return pvSupplPointerId
            End Get
            Set(ByVal value As Int64)
                pvSupplPointerId = value
                NotifyPropertyChanged("fldSupplPointerId")
            End Set
        End Property

        Public Overridable Property fldQuantityConfirmed() As Decimal
            Get
                Return pvQuantityConfirmed
            End Get
            Set(ByVal value As Decimal)
                pvQuantityConfirmed = value
                NotifyPropertyChanged("fldQuantityConfirmed")
            End Set
        End Property

        Public Overridable Property fldQuantityDelivered() As Decimal
            Get
                Return pvQuantityDelivered
            End Get
            Set(ByVal value As Decimal)
                pvQuantityDelivered = value
                NotifyPropertyChanged("fldQuantityDelivered")
            End Set
        End Property

        Public Overridable Property fldETADateTimeStart() As DateTime
            Get
                Return pvETADateTimeStart
            End Get
            Set(ByVal value As DateTime)
                pvETADateTimeStart = value
                NotifyPropertyChanged("fldETADateTimeStart")
            End Set
        End Property

        Public Overridable Property fldETADateTimeEnd() As DateTime
            Get
                Return pvETADateTimeEnd
            End Get
            Set(ByVal value As DateTime)
                pvETADateTimeEnd = value
                NotifyPropertyChanged("fldETADateTimeEnd")
            End Set
        End Property

        Public Overridable Property fldPurchUniqueId() As Int32
            Get
                Return pvPurchUniqueId
            End Get
            Set(ByVal value As Int32)
                pvPurchUniqueId = value
                NotifyPropertyChanged("fldPurchUniqueId")
            End Set
        End Property

        Public Overridable Property fldArticleNameOrder() As String
            Get
                Return pvArticleNameOrder
            End Get
            Set(ByVal value As String)
                pvArticleNameOrder = value
                NotifyPropertyChanged("fldArticleNameOrder")
            End Set
        End Property

        Public Overridable Property fldArticleNameExpected() As String
            Get
                Return pvArticleNameExpected
            End Get
            Set(ByVal value As String)
                pvArticleNameExpected = value
                NotifyPropertyChanged("fldArticleNameExpected")
            End Set
        End Property

        Public Overridable Property fldFlagSet1() As Int16
            Get
                Return pvFlagSet1
            End Get
            Set(ByVal value As Int16)
                pvFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Public Overridable Property fldNetPriceSupplier() As Decimal
            Get
                Return pvNetPriceSupplier
            End Get
            Set(ByVal value As Decimal)
                pvNetPriceSupplier = value
                NotifyPropertyChanged("fldNetPriceSupplier")
            End Set
        End Property

        Public Overridable Property fldDUMMY_152() As String
            Get
                Return pvDUMMY_152
            End Get
            Set(ByVal value As String)
                pvDUMMY_152 = value
                NotifyPropertyChanged("fldDUMMY_152")
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Resets every field through its setter, so 18 notifications fire. Numbers become zero and
        ''' strings become String.Empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldState = 00
            fldBrand = String.Empty
            fldPurchOrderCategoryId = 00
            fldPurchOrderId = 00
            fldPurchOrderLine = 00
            fldSupplPointerTable = String.Empty
            fldSupplPointerCd = String.Empty
            fldSupplPointerId = 00
            fldQuantityConfirmed = 0.0
            fldQuantityDelivered = 0.0
            ' Assigning Nothing to a DateTime gives that type's default value, DateTime.MinValue,
            ' not a null.
            fldETADateTimeStart = Nothing
            fldETADateTimeEnd = Nothing
            fldPurchUniqueId = 00
            fldArticleNameOrder = String.Empty
            fldArticleNameExpected = String.Empty
            fldFlagSet1 = 00
            fldNetPriceSupplier = 0.0
            fldDUMMY_152 = String.Empty

        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field into a new object of the same run-time type without
        ''' running any setter, so no notifications fire. The CType succeeds only when that type is
        ''' TORDPREANExt or derives from it; otherwise it throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TORDPREANExt
            Return CType(Me.MemberwiseClone(), EXT.TORDPREANExt)
        End Function

        ''' <summary>
        ''' Builds a new TORDPREANExt and copies each of the 18 fields through its setter. The
        ''' copy's type is TORDPREANExt even when Me is a further subclass, and fields declared only
        ''' in a subclass are not copied.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TORDPREANExt

            Dim tRet As New EXT.TORDPREANExt

            ' Strings are shared by reference, but .NET strings are immutable, and every other
            ' field is a value type. A change to one object therefore never shows in the other.
            tRet.fldState = Me.fldState
            tRet.fldBrand = Me.fldBrand
            tRet.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
            tRet.fldPurchOrderId = Me.fldPurchOrderId
            tRet.fldPurchOrderLine = Me.fldPurchOrderLine
            tRet.fldSupplPointerTable = Me.fldSupplPointerTable
            tRet.fldSupplPointerCd = Me.fldSupplPointerCd
            tRet.fldSupplPointerId = Me.fldSupplPointerId
            tRet.fldQuantityConfirmed = Me.fldQuantityConfirmed
            tRet.fldQuantityDelivered = Me.fldQuantityDelivered
            tRet.fldETADateTimeStart = Me.fldETADateTimeStart
            tRet.fldETADateTimeEnd = Me.fldETADateTimeEnd
            tRet.fldPurchUniqueId = Me.fldPurchUniqueId
            tRet.fldArticleNameOrder = Me.fldArticleNameOrder
            tRet.fldArticleNameExpected = Me.fldArticleNameExpected
            tRet.fldFlagSet1 = Me.fldFlagSet1
            tRet.fldNetPriceSupplier = Me.fldNetPriceSupplier
            tRet.fldDUMMY_152 = Me.fldDUMMY_152

            Return tRet

        End Function

        ''' <summary>
        ''' Joins all 18 fields with "|@|" in a fixed order that Deserialize reads by position. A
        ''' field value containing "|@|" or "|#|" would shift every later field when read back.
        ''' A string field that is Nothing is written as empty text.
        ''' </summary>
        Public Overridable Function Serialize() As String

            ' Numbers and dates go through ToString, which uses the current culture, and
            ' Deserialize converts them back the same way. Text written under one culture may not
            ' read back under another; for example, a decimal 1.5 is written as "1,5" where the
            ' comma is the decimal mark.
            Dim tRet As String = String.Empty

            tRet = tRet & Me.fldState.ToString & "|@|"
            tRet = tRet & Me.fldBrand & "|@|"
            tRet = tRet & Me.fldPurchOrderCategoryId.ToString & "|@|"
            tRet = tRet & Me.fldPurchOrderId.ToString & "|@|"
            tRet = tRet & Me.fldPurchOrderLine.ToString & "|@|"
            tRet = tRet & Me.fldSupplPointerTable & "|@|"
            tRet = tRet & Me.fldSupplPointerCd & "|@|"
            tRet = tRet & Me.fldSupplPointerId.ToString & "|@|"
            tRet = tRet & Me.fldQuantityConfirmed.ToString & "|@|"
            tRet = tRet & Me.fldQuantityDelivered.ToString & "|@|"
            ' DateTime.ToString with no format gives the culture's general date and time, which
            ' stops at whole seconds, so any fraction of a second does not survive a round trip.
            tRet = tRet & Me.fldETADateTimeStart.ToString & "|@|"
            tRet = tRet & Me.fldETADateTimeEnd.ToString & "|@|"
            tRet = tRet & Me.fldPurchUniqueId.ToString & "|@|"
            tRet = tRet & Me.fldArticleNameOrder & "|@|"
            tRet = tRet & Me.fldArticleNameExpected & "|@|"
            tRet = tRet & Me.fldFlagSet1.ToString & "|@|"
            tRet = tRet & Me.fldNetPriceSupplier.ToString & "|@|"
            tRet = tRet & Me.fldDUMMY_152 & "|@|"

            ' Each of the 18 fields adds a trailing "|@|", so removing the last 3 characters
            ' leaves 17 separators, and Split in Deserialize then yields exactly 18 parts. A
            ' cleared record's text begins "0|@||@|0" because the empty brand sits between two
            ' separators.
            tRet = tRet.Remove(tRet.Length - 3)

            Return tRet

        End Function

        ''' <summary>
        ''' Overwrites the fields of Me in place and returns Me; it creates no new object. Each part
        ''' is assigned to a typed property by implicit conversion, which compiles only with Option
        ''' Strict Off. A part that cannot convert, such as empty text for a number, throws
        ''' InvalidCastException.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TORDPREANExt

            ' If there are fewer than 18 parts, an IndexOutOfRangeException is raised part way
            ' through, after the earlier fields have already changed. Any parts beyond the 18th
            ' are ignored.
            Dim tArray() As String = Split(pString, "|@|")

            fldState = tArray(00)
            fldBrand = tArray(01)
            fldPurchOrderCategoryId = tArray(02)
            fldPurchOrderId = tArray(03)
            fldPurchOrderLine = tArray(04)
            fldSupplPointerTable = tArray(05)
            fldSupplPointerCd = tArray(06)
            fldSupplPointerId = tArray(07)
            fldQuantityConfirmed = tArray(08)
            fldQuantityDelivered = tArray(09)
            fldETADateTimeStart = tArray(10)
            fldETADateTimeEnd = tArray(11)
            fldPurchUniqueId = tArray(12)
            fldArticleNameOrder = tArray(13)
            fldArticleNameExpected = tArray(14)
            fldFlagSet1 = tArray(15)
            fldNetPriceSupplier = tArray(16)
            fldDUMMY_152 = tArray(17)

            ' The cast fails unless Me is a TORDPREANExt. That holds when the collections call
            ' this, because they create only TORDPREANExt items.
            Return CType(Me, EXT.TORDPREANExt)

        End Function

        ''' <summary>
        ''' Copies fields into a new TORDPREANStruct. fldFlagSet1 and fldNetPriceSupplier are not
        ''' assigned here.
        ''' </summary>
        Public Function FillStruct() As Struct.TORDPREANStruct

            Dim tRet As New Struct.TORDPREANStruct

            tRet.fldState = fldState
            tRet.fldBrand = fldBrand
            tRet.fldPurchOrderCategoryId = fldPurchOrderCategoryId
            tRet.fldPurchOrderId = fldPurchOrderId
            tRet.fldPurchOrderLine = fldPurchOrderLine
            tRet.fldSupplPointerTable = fldSupplPointerTable
            tRet.fldSupplPointerCd = fldSupplPointerCd
            tRet.fldSupplPointerId = fldSupplPointerId
            tRet.fldQuantityConfirmed = fldQuantityConfirmed
            tRet.fldQuantityDelivered = fldQuantityDelivered
            tRet.fldETADateTimeStart = fldETADateTimeStart
            tRet.fldETADateTimeEnd = fldETADateTimeEnd
            tRet.fldPurchUniqueId = fldPurchUniqueId
            tRet.fldArticleNameOrder = fldArticleNameOrder
            tRet.fldArticleNameExpected = fldArticleNameExpected
            ' The record's fldDUMMY_152 is stored in the struct member named fldDUMMY_163, and
            ' FillType reads it back from that same member.
            tRet.fldDUMMY_163 = fldDUMMY_152

            Return tRet

        End Function

        ''' <summary>
        ''' Reverses FillStruct by setting 15 properties from the struct, each raising a
        ''' notification. fldFlagSet1 and fldNetPriceSupplier keep their current values.
        ''' </summary>
        Public Sub FillType(ByVal pTORDPREANStruct As Struct.TORDPREANStruct)

            fldState = pTORDPREANStruct.fldState
            fldBrand = pTORDPREANStruct.fldBrand
            fldPurchOrderCategoryId = pTORDPREANStruct.fldPurchOrderCategoryId
            fldPurchOrderId = pTORDPREANStruct.fldPurchOrderId
            fldPurchOrderLine = pTORDPREANStruct.fldPurchOrderLine
            fldSupplPointerTable = pTORDPREANStruct.fldSupplPointerTable
            fldSupplPointerCd = pTORDPREANStruct.fldSupplPointerCd
            fldSupplPointerId = pTORDPREANStruct.fldSupplPointerId
            fldQuantityConfirmed = pTORDPREANStruct.fldQuantityConfirmed
            fldQuantityDelivered = pTORDPREANStruct.fldQuantityDelivered
            fldETADateTimeStart = pTORDPREANStruct.fldETADateTimeStart
            fldETADateTimeEnd = pTORDPREANStruct.fldETADateTimeEnd
            fldPurchUniqueId = pTORDPREANStruct.fldPurchUniqueId
            fldArticleNameOrder = pTORDPREANStruct.fldArticleNameOrder
            fldArticleNameExpected = pTORDPREANStruct.fldArticleNameExpected
            fldDUMMY_152 = pTORDPREANStruct.fldDUMMY_163

        End Sub

        ''' <summary>
        ''' The target is typed Object, so each assignment is bound at run time by member name. The
        ''' object must expose members with these exact names, otherwise a MissingMemberException is
        ''' thrown after the earlier members have already been set. Unlike FillStruct, this copies
        ''' all 18 fields, and fldDUMMY_152 keeps its own name.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTORDPREANStruct As Object)


            pTORDPREANStruct.fldState = fldState
            pTORDPREANStruct.fldBrand = fldBrand
            pTORDPREANStruct.fldPurchOrderCategoryId = fldPurchOrderCategoryId
            pTORDPREANStruct.fldPurchOrderId = fldPurchOrderId
            pTORDPREANStruct.fldPurchOrderLine = fldPurchOrderLine
            pTORDPREANStruct.fldSupplPointerTable = fldSupplPointerTable
            pTORDPREANStruct.fldSupplPointerCd = fldSupplPointerCd
            pTORDPREANStruct.fldSupplPointerId = fldSupplPointerId
            pTORDPREANStruct.fldQuantityConfirmed = fldQuantityConfirmed
            pTORDPREANStruct.fldQuantityDelivered = fldQuantityDelivered
            pTORDPREANStruct.fldETADateTimeStart = fldETADateTimeStart
            pTORDPREANStruct.fldETADateTimeEnd = fldETADateTimeEnd
            pTORDPREANStruct.fldPurchUniqueId = fldPurchUniqueId
            pTORDPREANStruct.fldArticleNameOrder = fldArticleNameOrder
            pTORDPREANStruct.fldArticleNameExpected = fldArticleNameExpected
            pTORDPREANStruct.fldFlagSet1 = fldFlagSet1
            pTORDPREANStruct.fldNetPriceSupplier = fldNetPriceSupplier
            pTORDPREANStruct.fldDUMMY_152 = fldDUMMY_152

        End Sub

        ''' <summary>
        ''' Reads all 18 members by name at run time and converts each value to the property's type
        ''' on assignment. A member that is missing or cannot be converted throws, leaving the
        ''' fields assigned before it already changed.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTORDPREANStruct As Object)

            fldState = pTORDPREANStruct.fldState
            fldBrand = pTORDPREANStruct.fldBrand
            fldPurchOrderCategoryId = pTORDPREANStruct.fldPurchOrderCategoryId
            fldPurchOrderId = pTORDPREANStruct.fldPurchOrderId
            fldPurchOrderLine = pTORDPREANStruct.fldPurchOrderLine
            fldSupplPointerTable = pTORDPREANStruct.fldSupplPointerTable
            fldSupplPointerCd = pTORDPREANStruct.fldSupplPointerCd
            fldSupplPointerId = pTORDPREANStruct.fldSupplPointerId
            fldQuantityConfirmed = pTORDPREANStruct.fldQuantityConfirmed
            fldQuantityDelivered = pTORDPREANStruct.fldQuantityDelivered
            fldETADateTimeStart = pTORDPREANStruct.fldETADateTimeStart
            fldETADateTimeEnd = pTORDPREANStruct.fldETADateTimeEnd
            fldPurchUniqueId = pTORDPREANStruct.fldPurchUniqueId
            fldArticleNameOrder = pTORDPREANStruct.fldArticleNameOrder
            fldArticleNameExpected = pTORDPREANStruct.fldArticleNameExpected
            fldFlagSet1 = pTORDPREANStruct.fldFlagSet1
            fldNetPriceSupplier = pTORDPREANStruct.fldNetPriceSupplier
            fldDUMMY_152 = pTORDPREANStruct.fldDUMMY_152

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' A list of records based on Collection(Of T), with shallow and deep cloning and a text form
    ''' that joins the item texts with "|#|".
    ''' </summary>
    <Serializable()> _
    Public Class TORDPREANCollBase
        Inherits ObjectModel.Collection(Of EXT.TORDPREANExt)

        ''' <summary>
        ''' Returns a new TORDPREANCollExt that holds the same item objects, so a change made to an
        ''' item through either list shows in both; only the list itself is new.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TORDPREANExt)
            Dim tRet As New EXT.TORDPREANCollExt
            For Each qType In Me
                tRet.Add(qType)
            Next
            Return tRet
        End Function

        ''' <summary>
        ''' Each item is replaced by the result of its own DeepClone, so the new list shares no item
        ''' objects with this one.
        ''' </summary>
        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TORDPREANExt)

            Dim tRet As New EXT.TORDPREANCollExt
            Dim tType As EXT.TORDPREANExt

            For Each qType In Me
                tType = New EXT.TORDPREANExt
                tType = qType.DeepClone
                tRet.Add(tType)
            Next

            Return tRet

        End Function

        ''' <summary>
        ''' For example, items that serialize to A and B give "A|#|B|#|", which is trimmed to
        ''' "A|#|B". An empty collection returns empty text, which its Deserialize turns back into
        ''' no items.
        ''' </summary>
        Public Function Serialize() As String

            Dim tRet As String = String.Empty
            Dim tSer As String = String.Empty


            For Each tType As EXT.TORDPREANExt In Me
                tSer = tType.Serialize
                tRet = tRet & tSer & "|#|"
            Next

            ' An item's text is never empty, because its number fields always print something.
            ' Every non-empty collection therefore passes this check, and only an empty one skips
            ' the trim.
            If tRet.Length > 3 Then
                tRet = tRet.Remove(tRet.Length - 3)
            End If

            Return tRet

        End Function

        ''' <summary>
        ''' Appends to the existing items and does not empty the list first. An empty string adds
        ''' nothing.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDPREANCollExt
            If String.IsNullOrEmpty(pString) Then Return Me

            ' Each "|#|"-separated part becomes one new TORDPREANExt through that item's
            ' Deserialize. A part that fails to parse throws and stops the loop, and the items
            ' added before it stay in the list.
            Dim tArray() As String = Split(pString, "|#|")
            Dim tType As EXT.TORDPREANExt
            Dim tSplit As String

            For Each tSplit In tArray
                tType = New EXT.TORDPREANExt
                tType.Deserialize(tSplit)
                Me.Add(tType)
            Next

            ' Returns this same list cast to TORDPREANCollExt; the cast fails unless the run-time
            ' type is that class or derives from it.
            Return CType(Me, EXT.TORDPREANCollExt)

        End Function

    End Class

    ''' <summary>
    ''' Offers the same cloning and text form as TORDPREANCollBase, but on ObservableCollection(Of
    ''' T), so each Add raises CollectionChanged.
    ''' </summary>
    <Serializable()> _
    Public Class TORDPREANCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TORDPREANExt)

        ''' <summary>
        ''' Builds a new TORDPREANCollObsExt with the same item objects; the items are shared and
        ''' only the list is new.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TORDPREANExt)
            Dim tRet As New EXT.TORDPREANCollObsExt
            For Each qType In Me
                tRet.Add(qType)
            Next
            Return tRet
        End Function

        ''' <summary>
        ''' Fills the new list with each item's DeepClone, so no item object is shared with this
        ''' collection.
        ''' </summary>
        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TORDPREANExt)

            Dim tRet As New EXT.TORDPREANCollObsExt
            Dim tType As EXT.TORDPREANExt

            For Each qType In Me
                tType = New EXT.TORDPREANExt
                tType = qType.DeepClone
                tRet.Add(tType)
            Next

            Return tRet

        End Function

        ''' <summary>
        ''' The output has the same format as TORDPREANCollBase.Serialize, so text from either
        ''' collection type can be read by the other's Deserialize.
        ''' </summary>
        Public Function Serialize() As String

            Dim tRet As String = String.Empty
            Dim tSer As String = String.Empty


            For Each tType As EXT.TORDPREANExt In Me
                tSer = tType.Serialize
                tRet = tRet & tSer & "|#|"
            Next

            If tRet.Length > 3 Then
                tRet = tRet.Remove(tRet.Length - 3)
            End If

            Return tRet

        End Function

        ''' <summary>
        ''' Appends to the current items without clearing them, like TORDPREANCollBase.Deserialize,
        ''' and returns Me unchanged for null or empty text. Each record is added separately, so
        ''' listeners receive one CollectionChanged event per record.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TORDPREANCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me

            Dim tArray() As String = Split(pString, "|#|")
            Dim tType As EXT.TORDPREANExt
            Dim tSplit As String

            For Each tSplit In tArray
                tType = New EXT.TORDPREANExt
                tType.Deserialize(tSplit)
                Me.Add(tType)
            Next

            ' Returns this same list; the cast fails unless the run-time type is
            ' TORDPREANCollObsExt or derives from it.
            Return CType(Me, EXT.TORDPREANCollObsExt)

        End Function

    End Class

End Namespace
