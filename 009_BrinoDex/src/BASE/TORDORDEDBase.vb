' Defines a record of 23 values that raises property-change notifications, a collection of such
' records, and routines that copy them and convert them to and from delimited text. Each setter
' stores into a private backing field and then calls the inherited NotifyPropertyChanged with its
' own property name. As a result, Clear, DeepClone, Deserialize and the Fill routines make one
' call per property they assign. ShallowClone and Deserialize hand back the current instance as
' TORDORDEDExt, so they expect the object to be one. A record's text separates fields with "|@|",
' and the collection joins records with "|#|", so collection text is split on "|#|" first and then
' each piece on "|@|".
Imports WellaVan
Imports BrinoDex.EXT
Imports BrinoDex.STRUCT

Namespace BASE

#Region " TORDORDED "
''' <summary>
''' Marked Serializable so .NET binary and SOAP formatters may process instances; all 23 values live
''' in the private pv fields below.
''' </summary>
<Global.System.SerializableAttribute()>
Public Class TORDORDEDBase : Inherits GLBTypeBase

#Region " Public properties "
    ''' <summary>
    ''' Every property in this region follows the same pattern: an Overridable accessor over a
    ''' private pv field. The setter has no equality check, so assigning an unchanged value still
    ''' calls NotifyPropertyChanged.
    ''' </summary>
    Private pvCategoryId As Long
    Public Overridable Property fldCategoryId() As Long
        Get
            Return pvCategoryId
        End Get
        Set(ByVal value As Long)
            pvCategoryId = value
            ' The name passed here must match the property name exactly; a typo would report a
            ' change to a property that does not exist.
            NotifyPropertyChanged("fldCategoryId")
        End Set
    End Property

    Private pvOrderId As Long
    Public Overridable Property fldOrderId() As Long
        Get
            Return pvOrderId
        End Get
        Set(ByVal value As Long)
            pvOrderId = value
            NotifyPropertyChanged("fldOrderId")
        End Set
    End Property

    Private pvOrderLine As Integer
    Public Overridable Property fldOrderLine() As Integer
        Get
            Return pvOrderLine
        End Get
        Set(ByVal value As Integer)
            pvOrderLine = value
            NotifyPropertyChanged("fldOrderLine")
        End Set
    End Property

    Private pvOriginalOrderId As Long
    Public Overridable Property fldOriginalOrderId() As Long
        Get
            Return pvOriginalOrderId
        End Get
        Set(ByVal value As Long)
            pvOriginalOrderId = value
            NotifyPropertyChanged("fldOriginalOrderId")
        End Set
    End Property

    Private pvOriginalOrderLine As Integer
    Public Overridable Property fldOriginalOrderLine() As Integer
        Get
            Return pvOriginalOrderLine
        End Get
        Set(ByVal value As Integer)
            pvOriginalOrderLine = value
            NotifyPropertyChanged("fldOriginalOrderLine")
        End Set
    End Property

    Private pvUniqueId As Long
    Public Overridable Property fldUniqueId() As Long
        Get
            Return pvUniqueId
        End Get
        Set(ByVal value As Long)
            pvUniqueId = value
            NotifyPropertyChanged("fldUniqueId")
        End Set
    End Property

    ''' <summary>
    ''' The name is kept as it stands; the code treats it as a plain Long with no range check.
    ''' </summary>
    Private pvTBL_ORDSTATE As Long
    Public Overridable Property fldTBL_ORDSTATE() As Long
        Get
            Return pvTBL_ORDSTATE
        End Get
        Set(ByVal value As Long)
            pvTBL_ORDSTATE = value
            NotifyPropertyChanged("fldTBL_ORDSTATE")
        End Set
    End Property

    Private pvArticleName As String
    Public Overridable Property fldArticleName() As String
        Get
            Return pvArticleName
        End Get
        Set(ByVal value As String)
            pvArticleName = value
            NotifyPropertyChanged("fldArticleName")
        End Set
    End Property

    Private pvArticleDescription As String
    Public Overridable Property fldArticleDescription() As String
        Get
            Return pvArticleDescription
        End Get
        Set(ByVal value As String)
            pvArticleDescription = value
            NotifyPropertyChanged("fldArticleDescription")
        End Set
    End Property

    Private pvQuantityOrdered As Decimal
    Public Overridable Property fldQuantityOrdered() As Decimal
        Get
            Return pvQuantityOrdered
        End Get
        Set(ByVal value As Decimal)
            pvQuantityOrdered = value
            NotifyPropertyChanged("fldQuantityOrdered")
        End Set
    End Property

    Private pvQuantityDelivered As Decimal
    Public Overridable Property fldQuantityDelivered() As Decimal
        Get
            Return pvQuantityDelivered
        End Get
        Set(ByVal value As Decimal)
            pvQuantityDelivered = value
            NotifyPropertyChanged("fldQuantityDelivered")
        End Set
    End Property

    Private pvQuantityInvoiced As Decimal
    Public Overridable Property fldQuantityInvoiced() As Decimal
        Get
            Return pvQuantityInvoiced
        End Get
        Set(ByVal value As Decimal)
            pvQuantityInvoiced = value
            NotifyPropertyChanged("fldQuantityInvoiced")
        End Set
    End Property

    Private pvNetPrice As Decimal
    Public Overridable Property fldNetPrice() As Decimal
        Get
            Return pvNetPrice
        End Get
        Set(ByVal value As Decimal)
            pvNetPrice = value
            NotifyPropertyChanged("fldNetPrice")
        End Set
    End Property

    Private pvGrossPrice As Decimal
    Public Overridable Property fldGrossPrice() As Decimal
        Get
            Return pvGrossPrice
        End Get
        Set(ByVal value As Decimal)
            pvGrossPrice = value
            NotifyPropertyChanged("fldGrossPrice")
        End Set
    End Property

    Private pvCalcPrice As Decimal
    Public Overridable Property fldCalcPrice() As Decimal
        Get
            Return pvCalcPrice
        End Get
        Set(ByVal value As Decimal)
            pvCalcPrice = value
            NotifyPropertyChanged("fldCalcPrice")
        End Set
    End Property

    Private pvCommittedPrice As Decimal
    Public Overridable Property fldCommittedPrice() As Decimal
        Get
            Return pvCommittedPrice
        End Get
        Set(ByVal value As Decimal)
            pvCommittedPrice = value
            NotifyPropertyChanged("fldCommittedPrice")
        End Set
    End Property

    Private pvDiscount As Decimal
    Public Overridable Property fldDiscount() As Decimal
        Get
            Return pvDiscount
        End Get
        Set(ByVal value As Decimal)
            pvDiscount = value
            NotifyPropertyChanged("fldDiscount")
        End Set
    End Property

    Private pvRestValue As Decimal
    Public Overridable Property fldRestValue() As Decimal
        Get
            Return pvRestValue
        End Get
        Set(ByVal value As Decimal)
            pvRestValue = value
            NotifyPropertyChanged("fldRestValue")
        End Set
    End Property

    Private pvVat As Decimal
    Public Overridable Property fldVat() As Decimal
        Get
            Return pvVat
        End Get
        Set(ByVal value As Decimal)
            pvVat = value
            NotifyPropertyChanged("fldVat")
        End Set
    End Property

    Private pvVatValue As Decimal
    Public Overridable Property fldVatValue() As Decimal
        Get
            Return pvVatValue
        End Get
        Set(ByVal value As Decimal)
            pvVatValue = value
            NotifyPropertyChanged("fldVatValue")
        End Set
    End Property

    ''' <summary>
    ''' Stored as a Short, so FillTypeThrift and Deserialize must supply text or values that convert
    ''' into the Short range, or the conversion throws OverflowException.
    ''' </summary>
    Private pvFlagSet1 As Short
    Public Overridable Property fldFlagSet1() As Short
        Get
            Return pvFlagSet1
        End Get
        Set(ByVal value As Short)
            pvFlagSet1 = value
            NotifyPropertyChanged("fldFlagSet1")
        End Set
    End Property

    Private pvComment As String
    Public Overridable Property fldComment() As String
        Get
            Return pvComment
        End Get
        Set(ByVal value As String)
            pvComment = value
            NotifyPropertyChanged("fldComment")
        End Set
    End Property

    Private pvDummy100 As String
    Public Overridable Property fldDummy100() As String
        Get
            Return pvDummy100
        End Get
        Set(ByVal value As String)
            pvDummy100 = value
            NotifyPropertyChanged("fldDummy100")
        End Set
    End Property

#End Region

#Region " Helper routines "

    ''' <summary>
    ''' Overrides the base Clear. It resets numbers to 0 and strings to String.Empty rather than
    ''' Nothing, so after Clear, Serialize writes empty text for the strings and FillStruct copies
    ''' empty strings. Each assignment goes through a setter, so 23 notifications are raised.
    ''' </summary>
    Public Overrides Sub Clear()
        fldCategoryId = 0
        fldOrderId = 0
        fldOrderLine = 0
        fldOriginalOrderId = 0
        fldOriginalOrderLine = 0
        fldUniqueId = 0
        fldTBL_ORDSTATE = 0
        fldArticleName = String.Empty
        fldArticleDescription = String.Empty
        fldQuantityOrdered = 0
        fldQuantityDelivered = 0
        fldQuantityInvoiced = 0
        fldNetPrice = 0
        fldGrossPrice = 0
        fldCalcPrice = 0
        fldCommittedPrice = 0
        fldDiscount = 0
        fldRestValue = 0
        fldVat = 0
        fldVatValue = 0
        fldFlagSet1 = 0
        fldComment = String.Empty
        fldDummy100 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field, including those declared in GLBTypeBase, and shares
    ''' string references with the source. DirectCast throws InvalidCastException if this instance
    ''' is only a TORDORDEDBase and not a TORDORDEDExt.
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDORDEDExt
        Return DirectCast(MemberwiseClone(), TORDORDEDExt)
    End Function

    ''' <summary>
    ''' Builds a new TORDORDEDExt through its public setters rather than copying fields. Only these
    ''' 23 properties are carried over; state held by GLBTypeBase is left at the new object's
    ''' defaults. Any override of a property in TORDORDEDExt runs on both the get and the set.
    ''' </summary>
    Public Overridable Function DeepClone() As TORDORDEDExt
        Dim lvReturn As New TORDORDEDExt
        lvReturn.fldCategoryId = Me.fldCategoryId
        lvReturn.fldOrderId = Me.fldOrderId
        lvReturn.fldOrderLine = Me.fldOrderLine
        lvReturn.fldOriginalOrderId = Me.fldOriginalOrderId
        lvReturn.fldOriginalOrderLine = Me.fldOriginalOrderLine
        lvReturn.fldUniqueId = Me.fldUniqueId
        lvReturn.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
        lvReturn.fldArticleName = Me.fldArticleName
        lvReturn.fldArticleDescription = Me.fldArticleDescription
        lvReturn.fldQuantityOrdered = Me.fldQuantityOrdered
        lvReturn.fldQuantityDelivered = Me.fldQuantityDelivered
        lvReturn.fldQuantityInvoiced = Me.fldQuantityInvoiced
        lvReturn.fldNetPrice = Me.fldNetPrice
        lvReturn.fldGrossPrice = Me.fldGrossPrice
        lvReturn.fldCalcPrice = Me.fldCalcPrice
        lvReturn.fldCommittedPrice = Me.fldCommittedPrice
        lvReturn.fldDiscount = Me.fldDiscount
        lvReturn.fldRestValue = Me.fldRestValue
        lvReturn.fldVat = Me.fldVat
        lvReturn.fldVatValue = Me.fldVatValue
        lvReturn.fldFlagSet1 = Me.fldFlagSet1
        lvReturn.fldComment = Me.fldComment
        lvReturn.fldDummy100 = Me.fldDummy100
        Return lvReturn
    End Function

    Public Overridable Function Serialize() As String
        ' Starts empty and appends 23 "value|@|" pieces, so the finished text always has 22
        ' separators between 23 fields.
        Dim lvString As String = String.Empty
        ' Fields are written in a fixed order, each followed by "|@|". Numeric ToString uses the
        ' current culture. A string field that is Nothing is written as empty text.
        lvString &= Me.fldCategoryId.ToString & "|@|"
        lvString &= Me.fldOrderId.ToString & "|@|"
        lvString &= Me.fldOrderLine.ToString & "|@|"
        lvString &= Me.fldOriginalOrderId.ToString & "|@|"
        lvString &= Me.fldOriginalOrderLine.ToString & "|@|"
        lvString &= Me.fldUniqueId.ToString & "|@|"
        lvString &= Me.fldTBL_ORDSTATE.ToString & "|@|"
        lvString &= Me.fldArticleName & "|@|"
        lvString &= Me.fldArticleDescription & "|@|"
        lvString &= Me.fldQuantityOrdered.ToString & "|@|"
        lvString &= Me.fldQuantityDelivered.ToString & "|@|"
        lvString &= Me.fldQuantityInvoiced.ToString & "|@|"
        lvString &= Me.fldNetPrice.ToString & "|@|"
        lvString &= Me.fldGrossPrice.ToString & "|@|"
        lvString &= Me.fldCalcPrice.ToString & "|@|"
        lvString &= Me.fldCommittedPrice.ToString & "|@|"
        lvString &= Me.fldDiscount.ToString & "|@|"
        lvString &= Me.fldRestValue.ToString & "|@|"
        lvString &= Me.fldVat.ToString & "|@|"
        lvString &= Me.fldVatValue.ToString & "|@|"
        lvString &= Me.fldFlagSet1.ToString & "|@|"
        lvString &= Me.fldComment & "|@|"
        lvString &= Me.fldDummy100 & "|@|"
        ' Removes the trailing "|@|". The string always ends with one, so there are always at
        ' least 3 characters to remove. For example, "5|@|7|@|" would become "5|@|7".
        lvString = lvString.Remove(lvString.Length - 3)
        Return lvString
    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As TORDORDEDExt
        ' VB Split keeps empty pieces, so an empty string field such as ArticleName still occupies
        ' its own slot and the indices below stay aligned with the write order in Serialize.
        Dim lvStringSplit() As String = Split(pString, "|@|")
        ' Each numeric property receives a String, which Visual Basic converts at run time using
        ' the current culture. Text that is not numeric throws InvalidCastException. Input with
        ' fewer than 23 pieces throws IndexOutOfRangeException, and pieces beyond index 22 are
        ' ignored.
        Me.fldCategoryId = lvStringSplit(0)
        Me.fldOrderId = lvStringSplit(1)
        Me.fldOrderLine = lvStringSplit(2)
        Me.fldOriginalOrderId = lvStringSplit(3)
        Me.fldOriginalOrderLine = lvStringSplit(4)
        Me.fldUniqueId = lvStringSplit(5)
        Me.fldTBL_ORDSTATE = lvStringSplit(6)
        Me.fldArticleName = lvStringSplit(7)
        Me.fldArticleDescription = lvStringSplit(8)
        Me.fldQuantityOrdered = lvStringSplit(9)
        Me.fldQuantityDelivered = lvStringSplit(10)
        Me.fldQuantityInvoiced = lvStringSplit(11)
        Me.fldNetPrice = lvStringSplit(12)
        Me.fldGrossPrice = lvStringSplit(13)
        Me.fldCalcPrice = lvStringSplit(14)
        Me.fldCommittedPrice = lvStringSplit(15)
        Me.fldDiscount = lvStringSplit(16)
        Me.fldRestValue = lvStringSplit(17)
        Me.fldVat = lvStringSplit(18)
        Me.fldVatValue = lvStringSplit(19)
        Me.fldFlagSet1 = lvStringSplit(20)
        Me.fldComment = lvStringSplit(21)
        Me.fldDummy100 = lvStringSplit(22)
        ' Returns this same instance, narrowed to TORDORDEDExt, so the call can be chained after
        ' New TORDORDEDExt. The narrowing fails at run time if the object is only a TORDORDEDBase.
        Return Me
    End Function

    ''' <summary>
    ''' Copies the 23 properties, in the same order as Serialize, into a new TORDORDEDStruct.
    ''' FillType does the reverse, so a record can pass through the struct and back with the same
    ''' values.
    ''' </summary>
    Public Function FillStruct() As TORDORDEDStruct
        Dim lvReturn As New TORDORDEDStruct
        lvReturn.fldCategoryId = Me.fldCategoryId
        lvReturn.fldOrderId = Me.fldOrderId
        lvReturn.fldOrderLine = Me.fldOrderLine
        lvReturn.fldOriginalOrderId = Me.fldOriginalOrderId
        lvReturn.fldOriginalOrderLine = Me.fldOriginalOrderLine
        lvReturn.fldUniqueId = Me.fldUniqueId
        lvReturn.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
        lvReturn.fldArticleName = Me.fldArticleName
        lvReturn.fldArticleDescription = Me.fldArticleDescription
        lvReturn.fldQuantityOrdered = Me.fldQuantityOrdered
        lvReturn.fldQuantityDelivered = Me.fldQuantityDelivered
        lvReturn.fldQuantityInvoiced = Me.fldQuantityInvoiced
        lvReturn.fldNetPrice = Me.fldNetPrice
        lvReturn.fldGrossPrice = Me.fldGrossPrice
        lvReturn.fldCalcPrice = Me.fldCalcPrice
        lvReturn.fldCommittedPrice = Me.fldCommittedPrice
        lvReturn.fldDiscount = Me.fldDiscount
        lvReturn.fldRestValue = Me.fldRestValue
        lvReturn.fldVat = Me.fldVat
        lvReturn.fldVatValue = Me.fldVatValue
        lvReturn.fldFlagSet1 = Me.fldFlagSet1
        lvReturn.fldComment = Me.fldComment
        lvReturn.fldDummy100 = Me.fldDummy100
        Return lvReturn
    End Function

    ''' <summary>
    ''' Overwrites every property of this instance from the struct. Each assignment goes through a
    ''' setter and raises its own notification, even where the value is unchanged.
    ''' </summary>
    Public Sub FillType(pTORDORDEDStruct As TORDORDEDStruct)
        Me.fldCategoryId = pTORDORDEDStruct.fldCategoryId
        Me.fldOrderId = pTORDORDEDStruct.fldOrderId
        Me.fldOrderLine = pTORDORDEDStruct.fldOrderLine
        Me.fldOriginalOrderId = pTORDORDEDStruct.fldOriginalOrderId
        Me.fldOriginalOrderLine = pTORDORDEDStruct.fldOriginalOrderLine
        Me.fldUniqueId = pTORDORDEDStruct.fldUniqueId
        Me.fldTBL_ORDSTATE = pTORDORDEDStruct.fldTBL_ORDSTATE
        Me.fldArticleName = pTORDORDEDStruct.fldArticleName
        Me.fldArticleDescription = pTORDORDEDStruct.fldArticleDescription
        Me.fldQuantityOrdered = pTORDORDEDStruct.fldQuantityOrdered
        Me.fldQuantityDelivered = pTORDORDEDStruct.fldQuantityDelivered
        Me.fldQuantityInvoiced = pTORDORDEDStruct.fldQuantityInvoiced
        Me.fldNetPrice = pTORDORDEDStruct.fldNetPrice
        Me.fldGrossPrice = pTORDORDEDStruct.fldGrossPrice
        Me.fldCalcPrice = pTORDORDEDStruct.fldCalcPrice
        Me.fldCommittedPrice = pTORDORDEDStruct.fldCommittedPrice
        Me.fldDiscount = pTORDORDEDStruct.fldDiscount
        Me.fldRestValue = pTORDORDEDStruct.fldRestValue
        Me.fldVat = pTORDORDEDStruct.fldVat
        Me.fldVatValue = pTORDORDEDStruct.fldVatValue
        Me.fldFlagSet1 = pTORDORDEDStruct.fldFlagSet1
        Me.fldComment = pTORDORDEDStruct.fldComment
        Me.fldDummy100 = pTORDORDEDStruct.fldDummy100
    End Sub

    ''' <summary>
    ''' The parameter is typed Object, so every member access here is late-bound. Property names are
    ''' resolved at run time, and a target missing any of them throws MissingMemberException after
    ''' the earlier properties have already been written.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTORDORDEDStruct As Object)
        pTORDORDEDStruct.fldCategoryId = Me.fldCategoryId
        pTORDORDEDStruct.fldOrderId = Me.fldOrderId
        pTORDORDEDStruct.fldOrderLine = Me.fldOrderLine
        pTORDORDEDStruct.fldOriginalOrderId = Me.fldOriginalOrderId
        pTORDORDEDStruct.fldOriginalOrderLine = Me.fldOriginalOrderLine
        pTORDORDEDStruct.fldUniqueId = Me.fldUniqueId
        pTORDORDEDStruct.fldTBL_ORDSTATE = Me.fldTBL_ORDSTATE
        pTORDORDEDStruct.fldArticleName = Me.fldArticleName
        pTORDORDEDStruct.fldArticleDescription = Me.fldArticleDescription
        pTORDORDEDStruct.fldQuantityOrdered = Me.fldQuantityOrdered
        pTORDORDEDStruct.fldQuantityDelivered = Me.fldQuantityDelivered
        pTORDORDEDStruct.fldQuantityInvoiced = Me.fldQuantityInvoiced
        pTORDORDEDStruct.fldNetPrice = Me.fldNetPrice
        pTORDORDEDStruct.fldGrossPrice = Me.fldGrossPrice
        pTORDORDEDStruct.fldCalcPrice = Me.fldCalcPrice
        pTORDORDEDStruct.fldCommittedPrice = Me.fldCommittedPrice
        pTORDORDEDStruct.fldDiscount = Me.fldDiscount
        pTORDORDEDStruct.fldRestValue = Me.fldRestValue
        pTORDORDEDStruct.fldVat = Me.fldVat
        pTORDORDEDStruct.fldVatValue = Me.fldVatValue
        pTORDORDEDStruct.fldFlagSet1 = Me.fldFlagSet1
        pTORDORDEDStruct.fldComment = Me.fldComment
        pTORDORDEDStruct.fldDummy100 = Me.fldDummy100
    End Sub

    ''' <summary>
    ''' The reverse of FillStructThrift. Each source value is read late-bound and converted at run
    ''' time to this class's property type, so a source member with an incompatible type or
    ''' out-of-range value throws partway through, leaving the earlier properties already changed.
    ''' </summary>
    Public Sub FillTypeThrift(pTORDORDEDStruct As Object)
        Me.fldCategoryId = pTORDORDEDStruct.fldCategoryId
        Me.fldOrderId = pTORDORDEDStruct.fldOrderId
        Me.fldOrderLine = pTORDORDEDStruct.fldOrderLine
        Me.fldOriginalOrderId = pTORDORDEDStruct.fldOriginalOrderId
        Me.fldOriginalOrderLine = pTORDORDEDStruct.fldOriginalOrderLine
        Me.fldUniqueId = pTORDORDEDStruct.fldUniqueId
        Me.fldTBL_ORDSTATE = pTORDORDEDStruct.fldTBL_ORDSTATE
        Me.fldArticleName = pTORDORDEDStruct.fldArticleName
        Me.fldArticleDescription = pTORDORDEDStruct.fldArticleDescription
        Me.fldQuantityOrdered = pTORDORDEDStruct.fldQuantityOrdered
        Me.fldQuantityDelivered = pTORDORDEDStruct.fldQuantityDelivered
        Me.fldQuantityInvoiced = pTORDORDEDStruct.fldQuantityInvoiced
        Me.fldNetPrice = pTORDORDEDStruct.fldNetPrice
        Me.fldGrossPrice = pTORDORDEDStruct.fldGrossPrice
        Me.fldCalcPrice = pTORDORDEDStruct.fldCalcPrice
        Me.fldCommittedPrice = pTORDORDEDStruct.fldCommittedPrice
        Me.fldDiscount = pTORDORDEDStruct.fldDiscount
        Me.fldRestValue = pTORDORDEDStruct.fldRestValue
        Me.fldVat = pTORDORDEDStruct.fldVat
        Me.fldVatValue = pTORDORDEDStruct.fldVatValue
        Me.fldFlagSet1 = pTORDORDEDStruct.fldFlagSet1
        Me.fldComment = pTORDORDEDStruct.fldComment
        Me.fldDummy100 = pTORDORDEDStruct.fldDummy100
    End Sub

#End Region

End Class

''' <summary>
''' Typed collection of TORDORDEDExt records; its clone and deserialize routines produce or fill
''' TORDORDEDCollExt instances.
''' </summary>
<Global.System.SerializableAttribute()>
Public Class TORDORDEDCollBase : Inherits ObjectModel.Collection(Of TORDORDEDExt)

#Region " Helper routines "

    ''' <summary>
    ''' The new collection holds the same item references as this one, so editing an item through
    ''' either collection changes it in both; only adding or removing items is independent.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of TORDORDEDExt)
        Dim lvReturn As New TORDORDEDCollExt
        For Each iItem As TORDORDEDExt In Me
            lvReturn.Add(iItem)
        Next
        Return lvReturn
    End Function

    ''' <summary>
    ''' Each item is copied through its own DeepClone, so items in the result can be edited without
    ''' affecting this collection's items.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of TORDORDEDExt)
        Dim lvReturn As New TORDORDEDCollExt
        Dim lvItem As TORDORDEDExt
        For Each iItem As TORDORDEDExt In Me
            lvItem = New TORDORDEDExt
            lvItem = iItem.DeepClone
            lvReturn.Add(lvItem)
        Next
        Return lvReturn
    End Function

    ''' <summary>
    ''' Joins each item's text with "|#|". For two items serialized as "A" and "B", the loop builds
    ''' "A|#|B|#|" and the trim below leaves "A|#|B".
    ''' </summary>
    Public Function Serialize() As String
        Dim lvItemString As String = String.Empty
        Dim lvString As String = String.Empty
        For Each iItem As TORDORDEDExt In Me
            lvItemString = iItem.Serialize
            lvString &= lvItemString & "|#|"
        Next
        ' Skips the trim when the collection is empty and lvString is still "". Any item's text
        ' contains 22 "|@|" separators, so a non-empty result is always longer than 3 characters.
        If lvString.Length > 3 Then
            lvString = lvString.Remove(lvString.Length - 3)
        End If
        Return lvString
    End Function

    Public Function Deserialize(ByVal pString As String) As TORDORDEDCollExt
        ' Items are appended to whatever this collection already holds. An empty string, the
        ' result of Serialize on an empty collection, adds nothing.
        If String.IsNullOrEmpty(pString) Then Return Me
        ' Each piece is one record's text, which Deserialize then splits on "|@|". A malformed
        ' piece throws from that call, and the records added before it remain in the collection.
        Dim lvStringSplit() As String = Split(pString, "|#|")
        Dim lvItem As TORDORDEDExt
        For Each iString As String In lvStringSplit
            ' A fresh TORDORDEDExt is created for each piece so that no two entries share one
            ' instance; its Deserialize fills the new object in place.
            lvItem = New TORDORDEDExt
            lvItem.Deserialize(iString)
            Me.Add(lvItem)
        Next
        Return Me
    End Function

#End Region

End Class

#End Region

End Namespace
