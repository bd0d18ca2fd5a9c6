Imports System.Windows
Imports WellaVan
Namespace BASE
    ''' <summary>
    ''' Holds nine values for one order-line change. Every property setter stores the value and then
    ''' calls NotifyPropertyChanged with the property's own name, even when the value has not
    ''' changed. Clear, DeepClone, Serialize, Deserialize and the four Fill methods all handle the
    ''' same nine fields in the same order, so a new field has to be added to each of them in that
    ''' order.
    ''' </summary>
    <Serializable()>
    Public Class TORDCHANGBase
        Inherits GLBTypeBase
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDCHANG
        '-------------------------------------------------------------------------------------
        Private pvCategoryId As Int64
        Private pvOrderId As Int64
        Private pvOrderLine As Int32
        Private pvOldQuantityOrdered As Decimal
        Private pvNewQuantityOrdered As Decimal
        Private pvDateTimeReg As DateTime
        Private pvReason As String
        Private pvUserId As Int64
        Private pvDummy92 As String
        '=========================
        Public Overridable Property fldCategoryId() As Int64
            Get
                Return pvCategoryId
            End Get
            Set(value As Int64)
                pvCategoryId = value
                NotifyPropertyChanged("fldCategoryId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldOrderId() As Int64
            Get
                Return pvOrderId
            End Get
            Set(value As Int64)
                pvOrderId = value
                NotifyPropertyChanged("fldOrderId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldOrderLine() As Int32
            Get
                Return pvOrderLine
            End Get
            Set(value As Int32)
                pvOrderLine = value
                NotifyPropertyChanged("fldOrderLine")
            End Set
        End Property
        '=========================
        Public Overridable Property fldOldQuantityOrdered() As Decimal
            Get
                Return pvOldQuantityOrdered
            End Get
            Set(value As Decimal)
                pvOldQuantityOrdered = value
                NotifyPropertyChanged("fldOldQuantityOrdered")
            End Set
        End Property
        '=========================
        Public Overridable Property fldNewQuantityOrdered() As Decimal
            Get
                Return pvNewQuantityOrdered
            End Get
            Set(value As Decimal)
                pvNewQuantityOrdered = value
                NotifyPropertyChanged("fldNewQuantityOrdered")
            End Set
        End Property
        '=========================
        Public Overridable Property fldDateTimeReg() As DateTime
            Get
                Return pvDateTimeReg
            End Get
            Set(value As DateTime)
                pvDateTimeReg = value
                NotifyPropertyChanged("fldDateTimeReg")
            End Set
        End Property
        '=========================
        Public Overridable Property fldReason() As String
            Get
                Return pvReason
            End Get
            Set(value As String)
                pvReason = value
                NotifyPropertyChanged("fldReason")
            End Set
        End Property
        '=========================
        Public Overridable Property fldUserId() As Int64
            Get
                Return pvUserId
            End Get
            Set(value As Int64)
                pvUserId = value
                NotifyPropertyChanged("fldUserId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldDummy92() As String
            Get
                Return pvDummy92
            End Get
            Set(value As String)
                pvDummy92 = value
                NotifyPropertyChanged("fldDummy92")
            End Set
        End Property
        '=========================
        Public Overrides Sub Clear()
            ' Clear resets through the properties rather than the backing fields, so it raises
            ' nine change notifications. Numbers go to zero and strings go to String.Empty rather
            ' than Nothing.
            fldCategoryId = 0
            fldOrderId = 0
            fldOrderLine = 0
            fldOldQuantityOrdered = 0
            fldNewQuantityOrdered = 0
            ' Assigning Nothing to a DateTime gives DateTime.MinValue, so a cleared record
            ' serializes that value in the date position.
            fldDateTimeReg = Nothing
            fldReason = String.Empty
            fldUserId = 0
            fldDummy92 = String.Empty
        End Sub
        '=========================
        Public Overridable Function ShallowClone() As EXT.TORDCHANGExt
            ' MemberwiseClone copies every instance field, base-class fields included, and keeps
            ' the runtime type. The nine values are value types or immutable strings, so changing
            ' a field on the copy leaves the original alone. The cast throws InvalidCastException
            ' unless this object is an EXT.TORDCHANGExt or derives from it.
            Return DirectCast(MemberwiseClone(), EXT.TORDCHANGExt)
        End Function
        '=========================
        Public Overridable Function DeepClone() As EXT.TORDCHANGExt
            ' Builds a fresh EXT.TORDCHANGExt and copies the nine values through its setters, so
            ' only those nine carry over. Any other state comes from the new object's constructor.
            ' Unlike ShallowClone, the result is exactly EXT.TORDCHANGExt even when this object is
            ' a further subclass.
            Dim tExtType As New EXT.TORDCHANGExt
            '-------------------------
            tExtType.fldCategoryId = fldCategoryId
            tExtType.fldOrderId = fldOrderId
            tExtType.fldOrderLine = fldOrderLine
            tExtType.fldOldQuantityOrdered = fldOldQuantityOrdered
            tExtType.fldNewQuantityOrdered = fldNewQuantityOrdered
            tExtType.fldDateTimeReg = fldDateTimeReg
            tExtType.fldReason = fldReason
            tExtType.fldUserId = fldUserId
            tExtType.fldDummy92 = fldDummy92
            '-------------------------
            Return tExtType
        End Function
        '=========================
        Public Overridable Function Serialize() As String
            ' Writes the nine values in declaration order, each followed by "|@|", then trims the
            ' last separator. For example, CategoryId 5, OrderId 10 and OrderLine 2 make the text
            ' begin "5|@|10|@|2|@|". Empty Reason and Dummy92 values leave "|@||@|" runs.
            Dim OutputString As String = String.Empty
            '-------------------------
            OutputString &= fldCategoryId.ToString() & "|@|"
            OutputString &= fldOrderId.ToString() & "|@|"
            OutputString &= fldOrderLine.ToString() & "|@|"
            OutputString &= fldOldQuantityOrdered.ToString() & "|@|"
            OutputString &= fldNewQuantityOrdered.ToString() & "|@|"
            ' DateTime.ToString and Decimal.ToString follow the current culture, so Deserialize
            ' reads this text back correctly only under a culture that parses the same format.
            OutputString &= fldDateTimeReg.ToString() & "|@|"
            ' Strings are appended as they are: a Nothing value becomes an empty piece. A value
            ' that contains "|@|" adds pieces and shifts every later field when the text is split
            ' again.
            OutputString &= fldReason & "|@|"
            OutputString &= fldUserId.ToString() & "|@|"
            OutputString &= fldDummy92 & "|@|"
            '-------------------------
            OutputString = OutputString.Remove(OutputString.Length - 3)
            Return OutputString
        End Function
        '=========================
        Public Overridable Function Deserialize(pString As String) As EXT.TORDCHANGExt
            ' Split must yield at least nine pieces, or the indexing below throws
            ' IndexOutOfRangeException; pieces after the ninth are ignored.
            Dim MyStringArray As String() = Split(pString, "|@|")
            ' Each piece is converted to the property type by Visual Basic implicit conversion.
            ' Text that is not a valid number or date throws InvalidCastException, and a number
            ' outside the type's range throws OverflowException.
            fldCategoryId = MyStringArray(0)
            fldOrderId = MyStringArray(1)
            fldOrderLine = MyStringArray(2)
            fldOldQuantityOrdered = MyStringArray(3)
            fldNewQuantityOrdered = MyStringArray(4)
            fldDateTimeReg = MyStringArray(5)
            ' An empty piece stays an empty string, so a Reason that was Nothing before Serialize
            ' comes back as String.Empty.
            fldReason = MyStringArray(6)
            fldUserId = MyStringArray(7)
            fldDummy92 = MyStringArray(8)
            ' Fills this instance in place and returns it. The call therefore has to be made on an
            ' object whose runtime type is EXT.TORDCHANGExt or a subclass.
            Return DirectCast(Me, EXT.TORDCHANGExt)
        End Function
        '=========================
        Public Function FillStruct() As STRUCT.TORDCHANGStruct
            ' Copies the nine values into a new STRUCT.TORDCHANGStruct; FillType is the reverse,
            ' and together they carry every field both ways.
            Dim tTORDCHANGStruct As New STRUCT.TORDCHANGStruct
            '-------------------------
            tTORDCHANGStruct.fldCategoryId = fldCategoryId
            tTORDCHANGStruct.fldOrderId = fldOrderId
            tTORDCHANGStruct.fldOrderLine = fldOrderLine
            tTORDCHANGStruct.fldOldQuantityOrdered = fldOldQuantityOrdered
            tTORDCHANGStruct.fldNewQuantityOrdered = fldNewQuantityOrdered
            tTORDCHANGStruct.fldDateTimeReg = fldDateTimeReg
            tTORDCHANGStruct.fldReason = fldReason
            tTORDCHANGStruct.fldUserId = fldUserId
            tTORDCHANGStruct.fldDummy92 = fldDummy92
            '-------------------------
            Return tTORDCHANGStruct
        End Function
        '=========================
        Public Sub FillType(pTORDCHANGStruct As STRUCT.TORDCHANGStruct)
            ' Assigns through the setters, so loading from a struct raises one notification per
            ' field.
            fldCategoryId = pTORDCHANGStruct.fldCategoryId
            fldOrderId = pTORDCHANGStruct.fldOrderId
            fldOrderLine = pTORDCHANGStruct.fldOrderLine
            fldOldQuantityOrdered = pTORDCHANGStruct.fldOldQuantityOrdered
            fldNewQuantityOrdered = pTORDCHANGStruct.fldNewQuantityOrdered
            fldDateTimeReg = pTORDCHANGStruct.fldDateTimeReg
            fldReason = pTORDCHANGStruct.fldReason
            fldUserId = pTORDCHANGStruct.fldUserId
            fldDummy92 = pTORDCHANGStruct.fldDummy92
        End Sub
        '=========================
        Public Sub FillStructThrift(ByRef pTORDCHANGStruct As Object)
            ' The parameter is typed Object, so the member names are resolved at run time. A
            ' target lacking one of them throws MissingMemberException partway through, after the
            ' earlier fields are already written.
            pTORDCHANGStruct.fldCategoryId = fldCategoryId
            pTORDCHANGStruct.fldOrderId = fldOrderId
            pTORDCHANGStruct.fldOrderLine = fldOrderLine
            pTORDCHANGStruct.fldOldQuantityOrdered = fldOldQuantityOrdered
            pTORDCHANGStruct.fldNewQuantityOrdered = fldNewQuantityOrdered
            pTORDCHANGStruct.fldDateTimeReg = fldDateTimeReg
            pTORDCHANGStruct.fldReason = fldReason
            pTORDCHANGStruct.fldUserId = fldUserId
            pTORDCHANGStruct.fldDummy92 = fldDummy92
        End Sub
        '=========================
        Public Sub FillTypeThrift(pTORDCHANGStruct As Object)
            ' Same late binding in the other direction, with each incoming value implicitly
            ' converted to the property type. A missing member or an unconvertible value fails at
            ' run time, with the earlier fields already assigned.
            fldCategoryId = pTORDCHANGStruct.fldCategoryId
            fldOrderId = pTORDCHANGStruct.fldOrderId
            fldOrderLine = pTORDCHANGStruct.fldOrderLine
            fldOldQuantityOrdered = pTORDCHANGStruct.fldOldQuantityOrdered
            fldNewQuantityOrdered = pTORDCHANGStruct.fldNewQuantityOrdered
            fldDateTimeReg = pTORDCHANGStruct.fldDateTimeReg
            fldReason = pTORDCHANGStruct.fldReason
            fldUserId = pTORDCHANGStruct.fldUserId
            fldDummy92 = pTORDCHANGStruct.fldDummy92
        End Sub
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDCHANGCollBase :
        Inherits ObjectModel.Collection(Of EXT.TORDCHANGExt)
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDCHANG
        '-------------------------------------------------------------------------------------
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TORDCHANGExt)
            ' The new collection holds the same element references, so a field changed on an
            ' element shows through both collections; only membership is independent.
            Dim tCollExt As New EXT.TORDCHANGCollExt
            For Each tExtType As EXT.TORDCHANGExt In Me
                tCollExt.Add(tExtType)
            Next
            Return tCollExt
        End Function
        '=========================
        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TORDCHANGExt)
            Dim tCollExt As New EXT.TORDCHANGCollExt
            Dim tExtType As EXT.TORDCHANGExt
            '-------------------------
            For Each tExtType In Me
                Dim tElement As New EXT.TORDCHANGExt
                ' Each element is copied with its own DeepClone, in the same order, so the
                ' returned collection and its elements can be edited without touching this one.
                tElement = tExtType.DeepClone()
                tCollExt.Add(tElement)
            Next
            '-------------------------
            Return tCollExt
        End Function
        '=========================
        Public Function Serialize() As String
            Dim tReturnString As String = String.Empty
            Dim tTotalString As String = String.Empty
            '-------------------------
            Dim tExtType As EXT.TORDCHANGExt
            For Each tExtType In Me
                ' Records are joined with "|#|", which differs from the "|@|" used between fields.
                ' The text splits first into records and then each record into fields; for
                ' example, two records give "rec1|#|rec2".
                tReturnString = tExtType.Serialize()
                ' After the loop the trailing "|#|" is cut only when the text is longer than three
                ' characters. An empty collection returns an empty string, and any record adds far
                ' more than three characters, so record text is never cut.
                tTotalString &= tReturnString & "|#|"
            Next
            '-------------------------
            If tTotalString.Length > 3 Then tTotalString = tTotalString.Remove(tTotalString.Length - 3)
            '-------------------------
            Return tTotalString
        End Function
        '=========================
        Public Function Deserialize(pString As String) As EXT.TORDCHANGCollExt
            ' A Nothing or empty string adds nothing, which matches the empty text Serialize gives
            ' for an empty collection. Records are appended to the items already held; the
            ' collection is not cleared first.
            If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TORDCHANGCollExt)
            ' A non-empty string always yields at least one piece, so text without "|#|" is read
            ' as a single record.
            Dim MyStringArray As String() = Split(pString, "|#|")
            Dim tTORDCHANGExt As EXT.TORDCHANGExt
            '-------------------------
            For Each OneString As String In MyStringArray
                tTORDCHANGExt = New EXT.TORDCHANGExt
                tTORDCHANGExt.Deserialize(OneString)
                ' Each record is parsed before it is added. A record that fails to parse throws
                ' without being added, while the records before it stay in the collection.
                Me.Add(tTORDCHANGExt)
            Next
            '-------------------------
            Return DirectCast(Me, EXT.TORDCHANGCollExt)
        End Function

    End Class
    '=========================================
    <Serializable()>
    Public Class TORDCHANGCollObsBase :
            Inherits ObjectModel.ObservableCollection(Of EXT.TORDCHANGExt)
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDCHANG
        '-------------------------------------------------------------------------------------
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TORDCHANGExt)
            Dim tCollExt As New EXT.TORDCHANGCollObsExt
            For Each tExtType As EXT.TORDCHANGExt In Me
                ' Same as the plain collection: the elements are shared, and only the
                ' ObservableCollection wrapper is new.
                tCollExt.Add(tExtType)
            Next
            Return tCollExt
        End Function
        '=========================
        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TORDCHANGExt)
            Dim tCollExt As New EXT.TORDCHANGCollObsExt
            Dim tExtType As EXT.TORDCHANGExt
            '-------------------------
            For Each tExtType In Me
                Dim tElement As New EXT.TORDCHANGExt
                ' Each element gets its own DeepClone, so edits to the clone's elements never
                ' reach this collection.
                tElement = tExtType.DeepClone()
                tCollExt.Add(tElement)
            Next
            '-------------------------
            Return tCollExt
        End Function
        '=========================
        Public Function Serialize() As String
            Dim tReturnString As String = String.Empty
            Dim tTotalString As String = String.Empty
            '-------------------------
            Dim tExtType As EXT.TORDCHANGExt
            For Each tExtType In Me
                tReturnString = tExtType.Serialize()
                ' Uses the same "|#|" record format as the plain collection, so text from either
                ' collection type can be read by the other's Deserialize.
                tTotalString &= tReturnString & "|#|"
            Next
            '-------------------------
            If tTotalString.Length > 3 Then tTotalString = tTotalString.Remove(tTotalString.Length - 3)
            '-------------------------
            Return tTotalString
        End Function
        '=========================
        Public Function Deserialize(pString As String) As EXT.TORDCHANGCollObsExt
            ' A Nothing or empty string returns this collection unchanged; otherwise records are
            ' appended to the existing items.
            If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TORDCHANGCollObsExt)
            Dim MyStringArray As String() = Split(pString, "|#|")
            Dim tTORDCHANGExt As EXT.TORDCHANGExt
            '-------------------------
            For Each OneString As String In MyStringArray
                tTORDCHANGExt = New EXT.TORDCHANGExt
                tTORDCHANGExt.Deserialize(OneString)
                ' Adding one record at a time makes the ObservableCollection raise a
                ' CollectionChanged event for each record.
                Me.Add(tTORDCHANGExt)
            Next
            '-------------------------
            Return DirectCast(Me, EXT.TORDCHANGCollObsExt)
        End Function
    End Class
End Namespace
