Option Explicit On
Option Strict On

Imports WellaVan.TYP00X
Imports WellaVan.TYP_00X

Namespace BASE

    ''' <summary>
    ''' Holds one purchase-order line as private fields behind Overridable properties, with copy,
    ''' text and binary round-trip helpers. ShallowClone and Deserialize cast Me to
    ''' BrinoDex.EXT.TORDPURCHExt, so they only work when the instance is that subtype or one
    ''' derived from it. The Serializable attribute lets BinaryFormatter write every field except
    ''' the one marked NonSerialized.
    ''' </summary>
    <Serializable> Public Class TORDPURCHBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' The text format does not follow this declaration order but the order written in
        ''' Serialize. Deserialize reads positions 0 to 28 in that same sequence, so a new field
        ''' must be appended to both methods at the same index, and to Clear and DeepClone as well.
        ''' </summary>
        Private pvState As Short
        Private pvBrand As String
        Private pvPurchOrderCategoryId As Long
        Private pvPurchOrderId As Long
        Private pvPurchOrderLine As Integer
        Private pvOrigPurchOrderId As Long
        Private pvOrigPurchOrderLine As Integer
        Private pvPurchUniqueId As Integer
        Private pvPurchOrderDateTime As Date
        Private pvArticleNameOrder As String
        Private pvArticleNameSupplier As String
        Private pvSupplPointerTable As String
        Private pvSupplPointerCd As String
        Private pvSupplPointerId As Long
        Private pvQuantityOrdered As Decimal
        Private pvQuantityDelivered As Decimal
        Private pvNetPrice As Decimal
        Private pvCostPrice As Decimal
        Private pvCurrencyCd As String
        Private pvETA As Date
        Private pvQuantityToCancel As Decimal
        Private pvQuantityCancelled As Decimal
        Private pvFlagSet1 As Long
        Private pvQuantityToKeep As Decimal
        Private pvFirstArrivalDateTime As Date
        Private pvQuantityInvoiced As Decimal
        Private pvComment As String
        Private pvDistributionCode As String
        ''' <summary>
        ''' BinaryFormatter skips this field, so an object read back by FromByteArray would hold
        ''' Nothing here until OnDeserializedMethod sets it to String.Empty. The text Serialize
        ''' still writes it, as the last of the 29 pieces.
        ''' </summary>
        <NonSerialized>
        Private pvDUMMY_59 As String

        ''' <summary>
        ''' Every setter in this class follows the same pattern: it stores the value, then calls
        ''' NotifyPropertyChanged with the property's name as a literal string. Nothing compares the
        ''' new value with the old one, so assigning an unchanged value still notifies. Renaming a
        ''' property means changing that literal too.
        ''' </summary>
        Public Overridable Property fldState As Short
            Get
                Return Me.pvState
            End Get
            Set
                Me.pvState = Value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Overridable Property fldBrand As String
            Get
                Return Me.pvBrand
            End Get
            Set
                Me.pvBrand = Value
                NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Public Overridable Property fldPurchOrderCategoryId As Long
            Get
                Return Me.pvPurchOrderCategoryId
            End Get
            Set
                Me.pvPurchOrderCategoryId = Value
                NotifyPropertyChanged("fldPurchOrderCategoryId")
            End Set
        End Property

        Public Overridable Property fldPurchOrderId As Long
            Get
                Return Me.pvPurchOrderId
            End Get
            Set
                Me.pvPurchOrderId = Value
                NotifyPropertyChanged("fldPurchOrderId")
            End Set
        End Property

        Public Overridable Property fldPurchOrderLine As Integer
            Get
                Return Me.pvPurchOrderLine
            End Get
            Set
                Me.pvPurchOrderLine = Value
                NotifyPropertyChanged("fldPurchOrderLine")
            End Set
        End Property

        Public Overridable Property fldOrigPurchOrderId As Long
            Get
                Return Me.pvOrigPurchOrderId
            End Get
            Set
                Me.pvOrigPurchOrderId = Value
                NotifyPropertyChanged("fldOrigPurchOrderId")
            End Set
        End Property

        Public Overridable Property fldOrigPurchOrderLine As Integer
            Get
                Return Me.pvOrigPurchOrderLine
            End Get
            Set
                Me.pvOrigPurchOrderLine = Value
                NotifyPropertyChanged("fldOrigPurchOrderLine")
            End Set
        End Property

        Public Overridable Property fldPurchUniqueId As Integer
            Get
                Return Me.pvPurchUniqueId
            End Get
            Set
                Me.pvPurchUniqueId = Value
                NotifyPropertyChanged("fldPurchUniqueId")
            End Set
        End Property

        Public Overridable Property fldPurchOrderDateTime As Date
            Get
                Return Me.pvPurchOrderDateTime
            End Get
            Set
                Me.pvPurchOrderDateTime = Value
                NotifyPropertyChanged("fldPurchOrderDateTime")
            End Set
        End Property

        Public Overridable Property fldArticleNameOrder As String
            Get
                Return Me.pvArticleNameOrder
            End Get
            Set
                Me.pvArticleNameOrder = Value
                NotifyPropertyChanged("fldArticleNameOrder")
            End Set
        End Property

        Public Overridable Property fldArticleNameSupplier As String
            Get
                Return Me.pvArticleNameSupplier
            End Get
            Set
                Me.pvArticleNameSupplier = Value
                NotifyPropertyChanged("fldArticleNameSupplier")
            End Set
        End Property

        Public Overridable Property fldSupplPointerTable As String
            Get
                Return Me.pvSupplPointerTable
            End Get
            Set
                Me.pvSupplPointerTable = Value
                NotifyPropertyChanged("fldSupplPointerTable")
            End Set
        End Property

        Public Overridable Property fldSupplPointerCd As String
            Get
                Return Me.pvSupplPointerCd
            End Get
            Set
                Me.pvSupplPointerCd = Value
                NotifyPropertyChanged("fldSupplPointerCd")
            End Set
        End Property

        Public Overridable Property fldSupplPointerId As Long
            Get
                Return Me.pvSupplPointerId
            End Get
            Set
                Me.pvSupplPointerId = Value
                NotifyPropertyChanged("fldSupplPointerId")
            End Set
        End Property

        Public Overridable Property fldQuantityOrdered As Decimal
            Get
                Return Me.pvQuantityOrdered
            End Get
            Set
                Me.pvQuantityOrdered = Value
                NotifyPropertyChanged("fldQuantityOrdered")
            End Set
        End Property

        Public Overridable Property fldQuantityDelivered As Decimal
            Get
                Return Me.pvQuantityDelivered
            End Get
            Set
                Me.pvQuantityDelivered = Value
                NotifyPropertyChanged("fldQuantityDelivered")
            End Set
        End Property

        Public Overridable Property fldNetPrice As Decimal
            Get
                Return Me.pvNetPrice
            End Get
            Set
                Me.pvNetPrice = Value
                NotifyPropertyChanged("fldNetPrice")
            End Set
        End Property

        Public Overridable Property fldCostPrice As Decimal
            Get
                Return Me.pvCostPrice
            End Get
            Set
                Me.pvCostPrice = Value
                NotifyPropertyChanged("fldCostPrice")
            End Set
        End Property

        Public Overridable Property fldCurrencyCd As String
            Get
                Return Me.pvCurrencyCd
            End Get
            Set
                Me.pvCurrencyCd = Value
                NotifyPropertyChanged("fldCurrencyCd")
            End Set
        End Property

        Public Overridable Property fldETA As Date
            Get
                Return Me.pvETA
            End Get
            Set
                Me.pvETA = Value
                NotifyPropertyChanged("fldETA")
            End Set
        End Property

        Public Overridable Property fldQuantityToCancel As Decimal
            Get
                Return Me.pvQuantityToCancel
            End Get
            Set
                Me.pvQuantityToCancel = Value
                NotifyPropertyChanged("fldQuantityToCancel")
            End Set
        End Property

        Public Overridable Property fldQuantityCancelled As Decimal
            Get
                Return Me.pvQuantityCancelled
            End Get
            Set
                Me.pvQuantityCancelled = Value
                NotifyPropertyChanged("fldQuantityCancelled")
            End Set
        End Property

        Public Overridable Property fldFlagSet1 As Long
            Get
                Return Me.pvFlagSet1
            End Get
            Set
                Me.pvFlagSet1 = Value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property

        Public Overridable Property fldQuantityToKeep As Decimal
            Get
                Return Me.pvQuantityToKeep
            End Get
            Set
                Me.pvQuantityToKeep = Value
                NotifyPropertyChanged("fldQuantityToKeep")
            End Set
        End Property

        Public Overridable Property fldFirstArrivalDateTime As Date
            Get
                Return Me.pvFirstArrivalDateTime
            End Get
            Set
                Me.pvFirstArrivalDateTime = Value
                NotifyPropertyChanged("fldFirstArrivalDateTime")
            End Set
        End Property

        Public Overridable Property fldQuantityInvoiced As Decimal
            Get
                Return Me.pvQuantityInvoiced
            End Get
            Set
                Me.pvQuantityInvoiced = Value
                NotifyPropertyChanged("fldQuantityInvoiced")
            End Set
        End Property

        Public Overridable Property fldComment As String
            Get
                Return Me.pvComment
            End Get
            Set
                Me.pvComment = Value
                NotifyPropertyChanged("fldComment")
            End Set
        End Property

        Public Overridable Property fldDistributionCode As String
            Get
                Return Me.pvDistributionCode
            End Get
            Set
                Me.pvDistributionCode = Value
                NotifyPropertyChanged("fldDistributionCode")
            End Set
        End Property

        Public Overridable Property fldDUMMY_59 As String
            Get
                Return Me.pvDUMMY_59
            End Get
            Set
                Me.pvDUMMY_59 = Value
                NotifyPropertyChanged("fldDUMMY_59")
            End Set
        End Property

        ''' <summary>
        ''' The reset goes through the properties, so each field raises its own notification.
        ''' Assigning Nothing to a value type gives its default: 0 for the numeric fields and
        ''' Date.MinValue (1/1/0001 00:00:00) for the three Date fields. The strings are set to
        ''' String.Empty rather than Nothing, which matches what a text round trip produces.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldState = Nothing
            Me.fldBrand = String.Empty
            Me.fldPurchOrderCategoryId = Nothing
            Me.fldPurchOrderId = Nothing
            Me.fldPurchOrderLine = Nothing
            Me.fldOrigPurchOrderId = Nothing
            Me.fldOrigPurchOrderLine = Nothing
            Me.fldPurchUniqueId = Nothing
            Me.fldPurchOrderDateTime = Nothing
            Me.fldArticleNameOrder = String.Empty
            Me.fldArticleNameSupplier = String.Empty
            Me.fldSupplPointerTable = String.Empty
            Me.fldSupplPointerCd = String.Empty
            Me.fldSupplPointerId = Nothing
            Me.fldQuantityOrdered = Nothing
            Me.fldQuantityDelivered = Nothing
            Me.fldNetPrice = Nothing
            Me.fldCostPrice = Nothing
            Me.fldCurrencyCd = String.Empty
            Me.fldETA = Nothing
            Me.fldQuantityToCancel = Nothing
            Me.fldQuantityCancelled = Nothing
            Me.fldFlagSet1 = Nothing
            Me.fldQuantityToKeep = Nothing
            Me.fldFirstArrivalDateTime = Nothing
            Me.fldQuantityInvoiced = Nothing
            Me.fldComment = String.Empty
            Me.fldDistributionCode = String.Empty
            Me.fldDUMMY_59 = String.Empty
        End Sub

        ''' <summary>
        ''' Create a shallow copy of current TORDPURCHExt
        ''' </summary>
        Public Overridable Function ShallowClone() As BrinoDex.EXT.TORDPURCHExt
            ' MemberwiseClone copies every field of the runtime object, including those declared
            ' in the Ext subtype and GLBTypeBase, into a new instance of the same type. String
            ' fields end up referring to the same immutable strings. The cast throws
            ' InvalidCastException unless Me is a TORDPURCHExt or derives from it.
            Return CType(Me.MemberwiseClone, BrinoDex.EXT.TORDPURCHExt)
        End Function

        ''' <summary>
        ''' Create a deep copy of current TORDPURCHExt
        ''' </summary>
        Public Overridable Function DeepClone() As BrinoDex.EXT.TORDPURCHExt
            ' Copying goes through the properties of a fresh TORDPURCHExt, so only the 29 values
            ' declared in this class are carried over. Anything added by the Ext type or kept in
            ' GLBTypeBase is whatever a new TORDPURCHExt starts with. Each assignment also raises
            ' a notification on the new object, not on this one.
            Dim NewTTYP_00X As New BrinoDex.EXT.TORDPURCHExt

            NewTTYP_00X.fldState = Me.fldState
            NewTTYP_00X.fldBrand = Me.fldBrand
            NewTTYP_00X.fldPurchOrderCategoryId = Me.fldPurchOrderCategoryId
            NewTTYP_00X.fldPurchOrderId = Me.fldPurchOrderId
            NewTTYP_00X.fldPurchOrderLine = Me.fldPurchOrderLine
            NewTTYP_00X.fldOrigPurchOrderId = Me.fldOrigPurchOrderId
            NewTTYP_00X.fldOrigPurchOrderLine = Me.fldOrigPurchOrderLine
            NewTTYP_00X.fldPurchUniqueId = Me.fldPurchUniqueId
            NewTTYP_00X.fldPurchOrderDateTime = Me.fldPurchOrderDateTime
            NewTTYP_00X.fldArticleNameOrder = Me.fldArticleNameOrder
            NewTTYP_00X.fldArticleNameSupplier = Me.fldArticleNameSupplier
            NewTTYP_00X.fldSupplPointerTable = Me.fldSupplPointerTable
            NewTTYP_00X.fldSupplPointerCd = Me.fldSupplPointerCd
            NewTTYP_00X.fldSupplPointerId = Me.fldSupplPointerId
            NewTTYP_00X.fldQuantityOrdered = Me.fldQuantityOrdered
            NewTTYP_00X.fldQuantityDelivered = Me.fldQuantityDelivered
            NewTTYP_00X.fldNetPrice = Me.fldNetPrice
            NewTTYP_00X.fldCostPrice = Me.fldCostPrice
            NewTTYP_00X.fldCurrencyCd = Me.fldCurrencyCd
            NewTTYP_00X.fldETA = Me.fldETA
            NewTTYP_00X.fldQuantityToCancel = Me.fldQuantityToCancel
            NewTTYP_00X.fldQuantityCancelled = Me.fldQuantityCancelled
            NewTTYP_00X.fldFlagSet1 = Me.fldFlagSet1
            NewTTYP_00X.fldQuantityToKeep = Me.fldQuantityToKeep
            NewTTYP_00X.fldFirstArrivalDateTime = Me.fldFirstArrivalDateTime
            NewTTYP_00X.fldQuantityInvoiced = Me.fldQuantityInvoiced
            NewTTYP_00X.fldComment = Me.fldComment
            NewTTYP_00X.fldDistributionCode = Me.fldDistributionCode
            NewTTYP_00X.fldDUMMY_59 = Me.fldDUMMY_59

            Return NewTTYP_00X
        End Function

        ''' <summary>
        ''' Builds one string with the fields in a fixed order, each followed by "|@|". Numbers and
        ''' dates use the parameterless ToString, and the CType calls in Deserialize parse with the
        ''' current culture, so a string is read back reliably under the culture it was written in.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim pvSerializedString As String = String.Empty

            'serialize the result
            pvSerializedString = pvSerializedString & Me.fldState.ToString & "|@|"
            ' Text fields are appended unchanged, and & turns a Nothing string into an empty one.
            ' A value that itself contains "|@|" would yield extra pieces on Split and shift every
            ' later field in Deserialize.
            pvSerializedString = pvSerializedString & Me.fldBrand & "|@|"
            pvSerializedString = pvSerializedString & Me.fldPurchOrderCategoryId.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldPurchOrderId.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldPurchOrderLine.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldOrigPurchOrderId.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldOrigPurchOrderLine.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldPurchUniqueId.ToString & "|@|"
            ' Date.ToString with no format carries whole seconds only, so any fraction of a second
            ' in the three Date fields does not survive the text round trip.
            pvSerializedString = pvSerializedString & Me.fldPurchOrderDateTime.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldArticleNameOrder & "|@|"
            pvSerializedString = pvSerializedString & Me.fldArticleNameSupplier & "|@|"
            pvSerializedString = pvSerializedString & Me.fldSupplPointerTable & "|@|"
            pvSerializedString = pvSerializedString & Me.fldSupplPointerCd & "|@|"
            pvSerializedString = pvSerializedString & Me.fldSupplPointerId.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldQuantityOrdered.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldQuantityDelivered.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldNetPrice.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldCostPrice.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldCurrencyCd & "|@|"
            pvSerializedString = pvSerializedString & Me.fldETA.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldQuantityToCancel.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldQuantityCancelled.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldFlagSet1.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldQuantityToKeep.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldFirstArrivalDateTime.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldQuantityInvoiced.ToString & "|@|"
            pvSerializedString = pvSerializedString & Me.fldComment & "|@|"
            pvSerializedString = pvSerializedString & Me.fldDistributionCode & "|@|"
            ' Every field, the last one included, ends with the separator, so the string always
            ' has at least three characters and the Remove below is in range. For example, State
            ' 2, Brand "AB", category 5 … DUMMY_59 "x" become "2|@|AB|@|5|@|…|@|x|@|" and then
            ' "2|@|AB|@|5|@|…|@|x".
            pvSerializedString = pvSerializedString & Me.fldDUMMY_59 & "|@|"

            'Remove "|@|"-symbol at the end
            pvSerializedString = pvSerializedString.Remove(pvSerializedString.Length - 3)

            Return pvSerializedString

        End Function

        ''' <summary>
        ''' Overwrites this instance in place instead of building a new one. Split must yield at
        ''' least 29 pieces; a shorter string throws IndexOutOfRangeException at the first missing
        ''' index, and a piece CType cannot convert (an empty one for a number, for instance) throws
        ''' too. In either case, fields assigned before the failure keep their new values. Pieces
        ''' beyond index 28 are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As BrinoDex.EXT.TORDPURCHExt
            Dim pArray() As String

            'deserialize pString to the variable pArray
            pArray = Split(pString, "|@|")

            'deserialize pArray to this object
            Me.fldState = CType(pArray(0), Short)
            ' Text pieces are taken as they are, so a field that was Nothing when serialized comes
            ' back as String.Empty.
            Me.fldBrand = pArray(1)
            Me.fldPurchOrderCategoryId = CType(pArray(2), Long)
            Me.fldPurchOrderId = CType(pArray(3), Long)
            Me.fldPurchOrderLine = CType(pArray(4), Integer)
            Me.fldOrigPurchOrderId = CType(pArray(5), Long)
            Me.fldOrigPurchOrderLine = CType(pArray(6), Integer)
            Me.fldPurchUniqueId = CType(pArray(7), Integer)
            Me.fldPurchOrderDateTime = CType(pArray(8), Date)
            Me.fldArticleNameOrder = pArray(9)
            Me.fldArticleNameSupplier = pArray(10)
            Me.fldSupplPointerTable = pArray(11)
            Me.fldSupplPointerCd = pArray(12)
            Me.fldSupplPointerId = CType(pArray(13), Long)
            Me.fldQuantityOrdered = CType(pArray(14), Decimal)
            Me.fldQuantityDelivered = CType(pArray(15), Decimal)
            Me.fldNetPrice = CType(pArray(16), Decimal)
            Me.fldCostPrice = CType(pArray(17), Decimal)
            Me.fldCurrencyCd = pArray(18)
            Me.fldETA = CType(pArray(19), Date)
            Me.fldQuantityToCancel = CType(pArray(20), Decimal)
            Me.fldQuantityCancelled = CType(pArray(21), Decimal)
            Me.fldFlagSet1 = CType(pArray(22), Long)
            Me.fldQuantityToKeep = CType(pArray(23), Decimal)
            Me.fldFirstArrivalDateTime = CType(pArray(24), Date)
            Me.fldQuantityInvoiced = CType(pArray(25), Decimal)
            Me.fldComment = pArray(26)
            Me.fldDistributionCode = pArray(27)
            Me.fldDUMMY_59 = pArray(28)
            ' Returns this same object rather than a copy, so the caller's result and the original
            ' share all state.
            Return CType(Me, BrinoDex.EXT.TORDPURCHExt)

        End Function

        ''' <summary>
        ''' BinaryFormatter calls this after it rebuilds an object. It replaces the Nothing left in
        ''' the NonSerialized field with String.Empty, so binary-read rows match the state Clear and
        ''' the text path leave behind. The assignment goes through the property and therefore
        ''' notifies.
        ''' </summary>
        <System.Runtime.Serialization.OnDeserialized>
        Public Sub OnDeserializedMethod(context As System.Runtime.Serialization.StreamingContext)
            If fldDUMMY_59 Is Nothing Then
                Me.fldDUMMY_59 = String.Empty
            End If
        End Sub

        ''' <summary>
        ''' Leaves Me untouched and returns a separate object rebuilt from bytes such as those
        ''' produced by ToByteArray, so it is called on any instance as a factory. If the bytes hold
        ''' a different type, the cast throws InvalidCastException. Malformed bytes make
        ''' BinaryFormatter.Deserialize throw.
        ''' </summary>
        Public Overridable Function FromByteArray(pByteArray As Byte()) As BrinoDex.EXT.TORDPURCHExt
            Dim BinaryRead As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim pTYPE_00X As BrinoDex.EXT.TORDPURCHExt = Nothing
            Using ms = New System.IO.MemoryStream(pByteArray)
                ' A MemoryStream built over an array already starts at 0; setting the position
                ' keeps the read anchored at the first byte.
                ms.Position = 0
                pTYPE_00X = CType(BinaryRead.Deserialize(ms), BrinoDex.EXT.TORDPURCHExt)
            End Using

            Return pTYPE_00X
        End Function

        ''' <summary>
        ''' Writes Me and every serializable object it references, except the NonSerialized field.
        ''' ToArray copies the buffer out before the Using block disposes the stream. Unlike the
        ''' other methods here, this one is not Overridable.
        ''' </summary>
        Public Function ToByteArray() As Byte()
            Dim bytes As Byte()
            Dim BinaryWrite As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Using ms = New System.IO.MemoryStream()
                BinaryWrite.Serialize(ms, Me)
                bytes = ms.ToArray()
            End Using
            Return bytes
        End Function

    End Class

    ''' <summary>
    ''' A plain collection of TORDPURCHExt rows whose methods apply the row methods to each item in
    ''' turn. The text form joins row strings with "|#|", a separator distinct from the "|@|" used
    ''' between fields. Deserialize casts Me to TORDPURCHCollExt, so it needs an instance of that
    ''' type.
    ''' </summary>
    <Serializable> Public Class TORDPURCHCollBase
        Inherits System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDPURCHExt)

        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDPURCHExt)
            ' The new collection holds the same row objects. Editing a row through either
            ' collection shows in both, while adding or removing rows affects only one of them.
            Dim NewCollection As New BrinoDex.EXT.TORDPURCHCollExt
            For Each _item As BrinoDex.EXT.TORDPURCHExt In Me
                NewCollection.Add(_item)
            Next
            Return NewCollection
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of BrinoDex.EXT.TORDPURCHExt)
            Dim NewCollection As New BrinoDex.EXT.TORDPURCHCollExt

            ' Each row is replaced by its own DeepClone, so the two collections share no row
            ' objects. A Nothing entry, which Collection allows, would throw
            ' NullReferenceException at _item.DeepClone.
            For Each _item As BrinoDex.EXT.TORDPURCHExt In Me
                Dim newItem As New BrinoDex.EXT.TORDPURCHExt
                newItem = _item.DeepClone
                NewCollection.Add(newItem)
            Next

            Return NewCollection
        End Function

        ''' <summary>
        ''' For example, rows serializing to "A" and "B" give "A|#|B|#|", which is trimmed to
        ''' "A|#|B". An empty collection gives "". Any row string already contains 28 "|@|"
        ''' separators, so with at least one row the length exceeds 3 and the trim always happens.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim pvSerializedString As String = String.Empty
            Dim pvTemp As String = String.Empty

            For Each _item As BrinoDex.EXT.TORDPURCHExt In Me
                pvSerializedString = _item.Serialize
                ' A text field containing "|#|" would split into an extra, malformed row on the
                ' way back.
                pvTemp = pvTemp & pvSerializedString & "|#|"
            Next

            'Remove "|#|" symbol at the end
            If pvTemp.Length > 3 Then pvTemp = pvTemp.Remove(pvTemp.Length - 3)

            Return pvTemp
        End Function

        ''' <summary>
        ''' Appends to whatever the collection already holds; it never clears first, so
        ''' deserializing the same string twice doubles the rows. Null or empty input returns Me
        ''' unchanged. Every piece goes through TORDPURCHExt.Deserialize, so a malformed piece
        ''' throws with the earlier rows already added.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As BrinoDex.EXT.TORDPURCHCollExt
            If String.IsNullOrEmpty(pString) Then Return CType(Me, BrinoDex.EXT.TORDPURCHCollExt)
            Dim pArray() As String

            'deserialize pString to the variable pArray
            pArray = Split(pString, "|#|")

            'deserialize pArray to this collection
            Dim pTTYP_00X As BrinoDex.EXT.TORDPURCHExt
            For Each _item As String In pArray
                pTTYP_00X = New BrinoDex.EXT.TORDPURCHExt
                pTTYP_00X.Deserialize(_item)
                Me.Add(pTTYP_00X)
            Next

            Return CType(Me, BrinoDex.EXT.TORDPURCHCollExt)

        End Function

        ''' <summary>
        ''' Returns a new collection rebuilt from the bytes and leaves Me as it is. The cast throws
        ''' if the bytes hold a different type.
        ''' </summary>
        Public Overridable Function FromByteArray(pByteArray As Byte()) As BrinoDex.EXT.TORDPURCHCollExt
            Dim BinaryRead As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim pTYPE_00X As BrinoDex.EXT.TORDPURCHCollExt

            Using ms = New System.IO.MemoryStream(pByteArray)
                ms.Position = 0
                pTYPE_00X = CType(BinaryRead.Deserialize(ms), BrinoDex.EXT.TORDPURCHCollExt)
            End Using

            Return pTYPE_00X
        End Function

        Public Overridable Function ToByteArray() As Byte()
            Dim bytes As Byte()
            Dim BinaryWrite As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

            Using ms = New System.IO.MemoryStream()
                ' The whole collection is written together with every row it contains, each row
                ' without its NonSerialized field.
                BinaryWrite.Serialize(ms, Me)
                bytes = ms.ToArray()
            End Using

            Return bytes
        End Function

    End Class

    ''' <summary>
    ''' Same text format, cloning and binary handling as TORDPURCHCollBase, but built on
    ''' ObservableCollection, so each Add raises CollectionChanged. Deserialize casts Me to
    ''' TORDPURCHCollObsExt.
    ''' </summary>
    <Serializable> Public Class TORDPURCHCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDPURCHExt)

        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDPURCHExt)
            Dim NewCollection As New BrinoDex.EXT.TORDPURCHCollObsExt
            For Each _item As BrinoDex.EXT.TORDPURCHExt In Me
                ' The rows are added before the new collection is returned, so no outside handler
                ' sees these notifications.
                NewCollection.Add(_item)
            Next
            Return NewCollection
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BrinoDex.EXT.TORDPURCHExt)
            Dim NewCollection As New BrinoDex.EXT.TORDPURCHCollObsExt

            For Each _item As BrinoDex.EXT.TORDPURCHExt In Me
                ' Each row is replaced by its own DeepClone, so the two collections share no row
                ' objects.
                Dim newItem As New BrinoDex.EXT.TORDPURCHExt
                newItem = _item.DeepClone
                NewCollection.Add(newItem)
            Next

            Return NewCollection
        End Function

        Public Overridable Function Serialize() As String
            Dim pvSerializedString As String = String.Empty
            Dim pvTemp As String = String.Empty

            For Each _item As BrinoDex.EXT.TORDPURCHExt In Me
                pvSerializedString = _item.Serialize
                pvTemp = pvTemp & pvSerializedString & "|#|"
            Next

            'Remove "|#|" symbol at the end
            If pvTemp.Length > 3 Then pvTemp = pvTemp.Remove(pvTemp.Length - 3)

            Return pvTemp
        End Function

        ''' <summary>
        ''' Appends without clearing. Deserializing n rows raises n separate CollectionChanged
        ''' notifications, and a malformed piece throws after the earlier rows have been added and
        ''' announced.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As BrinoDex.EXT.TORDPURCHCollObsExt
            If String.IsNullOrEmpty(pString) Then Return CType(Me, BrinoDex.EXT.TORDPURCHCollObsExt)
            Dim pArray() As String

            'deserialize pString to the variable pArray
            pArray = Split(pString, "|#|")

            'deserialize pArray to this collection
            Dim pTTYP_00X As BrinoDex.EXT.TORDPURCHExt
            For Each _item As String In pArray
                pTTYP_00X = New BrinoDex.EXT.TORDPURCHExt
                pTTYP_00X.Deserialize(_item)
                Me.Add(pTTYP_00X)
            Next

            Return CType(Me, BrinoDex.EXT.TORDPURCHCollObsExt)

        End Function

        ''' <summary>
        ''' Returns a new observable collection from the bytes; Me is not changed.
        ''' </summary>
        Public Overridable Function FromByteArray(pByteArray As Byte()) As BrinoDex.EXT.TORDPURCHCollObsExt
            Dim BinaryRead As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
            Dim pTYPE_00X As BrinoDex.EXT.TORDPURCHCollObsExt

            Using ms = New System.IO.MemoryStream(pByteArray)
                ms.Position = 0
                pTYPE_00X = CType(BinaryRead.Deserialize(ms), BrinoDex.EXT.TORDPURCHCollObsExt)
            End Using

            Return pTYPE_00X
        End Function

        Public Overridable Function ToByteArray() As Byte()
            Dim bytes As Byte()
            Dim BinaryWrite As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

            Using ms = New System.IO.MemoryStream()
                ' Serializes the collection with all its rows, so everything the rows and the
                ' collection reference must be serializable for this call to succeed.
                BinaryWrite.Serialize(ms, Me)
                bytes = ms.ToArray()
            End Using

            Return bytes
        End Function

    End Class

End Namespace
